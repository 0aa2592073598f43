' The start, the menu and the feedback link.
Public Class StartTests
    <Fact>
    Sub Start_LoadsTheWordListInOrderAndShowsTheAboutPage()
        Dim f As frmDictionaryEngKh = StartForm()
        Dim words As New List(Of String)
        For Each r As DataGridViewRow In f.dgvWord.Rows
            words.Add(CStr(r.Cells("word").Value))
        Next
        ' GDP sorts between earnings and income, so the order ignores case.
        Assert.Equal({"asset", "bank", "bank account", "bank rate", "capital", "debt", "earnings", "GDP", "income", "owner's equity"}, words)
        Assert.False(f.dgvWord.Columns("id").Visible)
        ' The id column is hidden and the first row is current.
        Assert.Equal(0, f.dgvWord.CurrentCell.RowIndex)
        Assert.Contains(Global.ValraRix.My.Resources.aboutwg, Page(f))
        f.Close()
    End Sub

    <Fact>
    Sub Menu_OpensAndShowsAboutWithItsImagesAndTheAbbreviations()
        Dim f As frmDictionaryEngKh = StartForm()
        Dim cover As String = IO.Path.Combine(IO.Path.GetTempPath(), "tmpdictcover.jpeg")
        Dim logo As String = IO.Path.Combine(IO.Path.GetTempPath(), "tmpdictlogo.png")

        ' The menu opens on a mouse click, not on OnClick.
        Raise(f.picMenu, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Assert.True(f.popupMenu.Visible)
        f.popupMenuAbbr.PerformClick()
        Assert.Equal(Global.ValraRix.My.Resources.abbr, Page(f))

        ' Deleting the images first makes the assert prove that About writes them. InOrder puts
        ' the logo path before the about text and the cover path after it.
        IO.File.Delete(cover)
        IO.File.Delete(logo)
        f.popupMenuAboutUs.PerformClick()
        Assert.True(IO.File.Exists(cover) And IO.File.Exists(logo))
        InOrder(Page(f), logo, Global.ValraRix.My.Resources.aboutwg, cover)
        f.Close()
    End Sub

    <Fact>
    Sub Feedback_OpensANewMailToTheAddress()
        ' Without handing on, the fake only logs the mailto link, and no mail program opens.
        Dim log As String = FakeCommand("xdg-open", False)
        Dim f As frmDictionaryEngKh = StartForm()
        Raise(f.lblMail, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Nothing))
        Assert.Contains("mailto:feedback@app.example", WaitFor(log, "mailto:"))
        f.Close()
    End Sub
End Class
