Public Class frmSearchKh
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' A Tag of 1 tells SearchKhmerWordClick that the search was confirmed.
        Me.Tag = 1
        Me.Close()
    End Sub
End Class
