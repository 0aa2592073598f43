' Windows Forms English-to-Khmer dictionary over a Jet database, using one OleDb connection that
' is opened on load and closed when the form closes. A grid lists English words in word order, and
' typing in txtWord runs a binary search that selects the nearest grid row. ShowMeaning renders
' HTML into the WebBrowser only when the typed text equals the selected row; it also logs the word
' to a capped recent list and refreshes the favourite icon and the previous/next links. Arrow
' keys, grid clicks, the previous/next links and links in the recent and favourite lists set
' txtWord.Text and a grid row before ShowMeaning runs. The current word lives in _word and
' _wordID, and picFavorite.Tag and the link labels' Tag values carry state between handlers. The
' reverse Khmer lookup, the about pages and text-to-speech also write to the same browser or read
' the same text box.
Imports System.Data.OleDb

Public Class frmDictionaryEngKh
    ''' <summary>
    ''' When True, GetData lists only rows with parentid=0; it is set from chkParentWord.
    ''' </summary>
    Private isParentWordOnly As Boolean = False
    ''' <summary>
    ''' Single connection opened in frm_Load and shared by every query and command in the form until
    ''' FormClosing closes it.
    ''' </summary>
    Dim myCnn As OleDbConnection = New OleDbConnection
    ''' <summary>
    ''' _word and _wordID hold the word and id last matched by ShowMeaning, reset to "" and 0 when
    ''' the typed text doesn't match, and read by picFavorite_Click.
    ''' </summary>
    Private _word As String = ""
    Private _wordID As Long = 0
    ''' <summary>
    ''' One synthesizer is reused for every picVoice click, so a voice chosen by SelectVoice stays
    ''' selected until the next click.
    ''' </summary>
    Dim objVoice As New System.Speech.Synthesis.SpeechSynthesizer
    Private WithEvents htmlDoc As HtmlDocument

    ''' <summary>
    ''' Supplies the password that frm_Load appends to the Jet connection string.
    ''' </summary>
    Private Function GetPD() As String
        Return "DATABASE_PASSWORD_PLACEHOLDER"
    End Function
    Private Sub GetData()
        Dim sql As String = ""
        Dim da As OleDbDataAdapter
        Dim dt As New DataTable
        Dim wordCount As Integer = 0

        ' "WHERE 1=1" lets this optional clause be appended with AND whether or not it is set;
        ' parentid=0 keeps only top-level words.
        If isParentWordOnly = True Then sql = " AND parentid=0"
        da = New OleDbDataAdapter("SELECT COUNT(*) FROM tbl_word_english WHERE 1=1 " & sql, myCnn)
        da.Fill(dt)

        ' A NULL or empty COUNT result is read as 0.
        If dt.Rows.Count > 0 Then If (dt.Rows(0)(0) & "") = "" Then wordCount = 0 Else wordCount = CInt(dt.Rows(0)(0))

        dt.Dispose()
        da.Dispose()

        ' The ORDER BY here gives the word order that SearchWord's binary search depends on.
        da = New OleDbDataAdapter("SELECT [word], [id] FROM tbl_word_english WHERE 1=1 " & sql & " order by [word]", myCnn)
        dt = New DataTable
        da.Fill(dt)

        dgvWord.DataSource = dt
        With dgvWord
            ' id stays in the bound table so ShowMeaning can read it from the selected row.
            .Columns("id").Visible = False
        End With
        ' Selecting row 0 and calling ShowMeaning resets the previous/next links; with an empty
        ' text box nothing is rendered because the text and the row differ.
        If dgvWord.Rows.Count > 0 Then
            dgvWord.CurrentCell = dgvWord.Rows(0).Cells(0)
            ShowMeaning()
            wbShowWord.Refresh()
        End If

    End Sub

    'Event
    Private Sub frmDictionaryEngKh_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        myCnn.Close()
        myCnn.Dispose()
    End Sub
    Private Sub frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The database is the file named data in the application's startup folder.
        strCnn = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & Application.StartupPath & "\data;Jet OLEDB:Database Password=" & GetPD()
        myCnn.ConnectionString = strCnn
        myCnn.Open()

        ' The link labels and the picture boxes share the same handlers, so clicking either one
        ' moves to the neighbouring word.
        AddHandler llbNextWord.LinkClicked, AddressOf ShowNextWord
        AddHandler picNext.Click, AddressOf ShowNextWord
        AddHandler llbPreviousWord.LinkClicked, AddressOf ShowPreviousWord
        AddHandler picPrevious.Click, AddressOf ShowPreviousWord

        AddHandler popupMenuAboutUs.Click, AddressOf ShowAboutUs
        AddHandler popupMenuAbbr.Click, AddressOf ShowAbbr
        AddHandler popupMenuWordRecent.Click, AddressOf ShowWordRecent
        AddHandler popupMenuWordFavorite.Click, AddressOf ShowWordFavorite
        AddHandler picSearch.Click, AddressOf SearchKhmerWordClick
        AddHandler txtWord.Enter, AddressOf EnglishKeyboard

        With Me.dgvWord
            .ColumnHeadersVisible = False
            .RowHeadersVisible = False
        End With

        ' GetData runs first so the grid is filled; ShowAboutUs then replaces whatever GetData
        ' rendered.
        isParentWordOnly = False
        GetData()
        ShowAboutUs()
    End Sub
    'Functions
    Private Function SearchWord(ByVal str_Find As String, ByVal intStartInd As Integer, ByVal intEndInd As Integer) As Integer
        Dim intSearchLen As Integer = intEndInd - intStartInd + 1
        Dim intFoundInd As Integer = intStartInd
        Dim intMidInd As Integer

        ' A one-row range returns its start whether or not it matches.
        If intSearchLen = 1 Then
            intFoundInd = intStartInd
        Else
            intMidInd = Fix(intSearchLen / 2)

            If String.Compare(str_Find, dgvWord.Rows(intStartInd + intMidInd).Cells("word").Value.ToString, True) = 0 Then
                intFoundInd = intStartInd + intMidInd
            ElseIf String.Compare(str_Find, dgvWord.Rows(intStartInd + intMidInd).Cells("word").Value.ToString, True) = -1 Then
                ' The row just before the midpoint sorts below str_Find, so the midpoint is the
                ' insertion point.
                If String.Compare(str_Find, dgvWord.Rows(intStartInd + intMidInd - 1).Cells("word").Value.ToString, True) = 1 Then
                    intFoundInd = intStartInd + intMidInd
                Else
                    intFoundInd = SearchWord(str_Find, intStartInd, intStartInd + intMidInd - 1)
                End If
            Else
                If intStartInd + intMidInd + 1 <= intEndInd Then
                    If String.Compare(str_Find, dgvWord.Rows(intStartInd + intMidInd + 1).Cells("word").Value.ToString, True) = -1 Then
                        intFoundInd = intStartInd + intMidInd + 1
                    Else
                        ' Recursing into start+mid..end still shrinks the range, because mid is at
                        ' least 1 whenever the length is 2 or more.
                        intFoundInd = SearchWord(str_Find, intStartInd + intMidInd, intEndInd)
                    End If
                Else
                    ' The midpoint is the last row of the range and str_Find sorts after it.
                    intFoundInd = intEndInd
                End If
            End If
        End If

        Return intFoundInd
    End Function
    ''' <summary>
    ''' Appends a row to tbl_word_recent with the next order number and keeps about the newest 100
    ''' rows; the same word is added again each time it is shown.
    ''' </summary>
    Private Sub AddRecentWord(ByVal parWord As String, ByVal parWordID As Long)
        Dim cm As New OleDbCommand
        Dim rd As OleDbDataReader
        Dim maxNum As Integer = 0
        Dim minNum As Integer = 0

        cm.Connection = myCnn
        cm.CommandText = "SELECT MAX(ordernum) as ordernum, MIN(ordernum) As minOrderNum FROM tbl_word_recent"
        rd = cm.ExecuteReader()
        If rd.Read() = True Then
            ' MAX and MIN are NULL on an empty table; Num is given 0 for that case, so the first
            ' entry gets ordernum 1.
            maxNum = CInt(Num(rd("ordernum"), 0))
            minNum = CInt(Num(rd("minOrderNum"), 0))
        End If
        rd.Close()
        cm.CommandText = "INSERT INTO tbl_word_recent([word], ordernum, wordid)  VALUES(" & _
                          sqlString(parWord) & "," & CStr(maxNum + 1) & "," & parWordID & ")"
        cm.ExecuteNonQuery()

        ' Shifts all order numbers down once they pass 10000 so they stay small, and minNum
        ' follows the shift so the DELETE below targets the right row. Example: with max 10001 and
        ' min 9902, the new row is 10002; after the shift min is 2, and the row with ordernum 2 is
        ' deleted.
        If maxNum > 10000 Then
            cm.CommandText = "UPDATE tbl_word_recent SET ordernum=ordernum-9900"
            cm.ExecuteNonQuery()
            minNum = minNum - 9900
        End If

        ' Uses the values read before the insert. With min 1 and max 100 the new row is 101, and
        ' 100-1=99 > 98 removes row 1, leaving 2..101, which is 100 rows.
        If (maxNum - minNum) > (100 - 2) Then
            cm.CommandText = "DELETE FROM tbl_word_recent WHERE ordernum=" & minNum
            cm.ExecuteNonQuery()
        End If
    End Sub
    ''' <summary>
    ''' Inserts only when the id isn't already a favourite; Tag=1 tells picFavorite_Click that the
    ''' next click removes it.
    ''' </summary>
    Private Sub AddFavoriteWord(ByVal parWord As String, ByVal parWordID As Long)
        Dim cm As New OleDbCommand

        cm.Connection = myCnn
        If Not isExists("SELECT wordid FROM tbl_word_favorite WHERE wordid=" & parWordID, myCnn) Then
            cm.CommandText = "INSERT INTO tbl_word_favorite([word], wordid)  VALUES(" & _
                              sqlString(parWord) & "," & CStr(parWordID) & ")"
            cm.ExecuteNonQuery()

            picFavorite.Tag = 1
            picFavorite.Image = My.Resources.favorite_gold
        End If
    End Sub
    ''' <summary>
    ''' Tag 0 makes the next click on picFavorite add the word back.
    ''' </summary>
    Private Sub RemoveFavoriteWord(ByVal parWordID As Long)
        Dim cm As New OleDbCommand

        cm.Connection = myCnn
        cm.CommandText = "DELETE FROM tbl_word_favorite  WHERE wordid=" & parWordID
        cm.ExecuteNonQuery()
        picFavorite.Tag = 0
        picFavorite.Image = My.Resources.favorite_gray
    End Sub
    ''' <summary>
    ''' Builds the meaning HTML in two passes. The first lists the Khmer translations of the word
    ''' itself, grouped by type. The second lists translations of every word whose parentid is this
    ''' id, grouped by English word and type.
    ''' </summary>
    Private Function getMeaning(ByVal parWordID As Long, ByVal parWord As String) As String
        Dim cm As OleDbCommand
        Dim rd As OleDbDataReader
        Dim intCount As Integer
        ' The starting value stands for "no previous type", so the first row opens a group.
        Dim preType As String = "1"
        Dim preWord As String

        getMeaning = ""
        ' The right join keeps translation rows that have no Khmer word; those are shown as their
        ' detail text alone.
        cm = New OleDbCommand("SELECT a.[word], b.[type], b.[detail] FROM tbl_word_khmer a right join tbl_word_english_khmer b " & _
                              " ON a.[id]=b.word_kh_id " & _
                              " WHERE word_eng_id=" & parWordID & " ORDER BY [type], idek", myCnn)
        rd = cm.ExecuteReader
        intCount = 0

        getMeaning = "<font style=""font-family:'Khmer Kep'; font-size:12pt; color:#000000; font-weight:bold; font-style:normal;"">" & _
                     parWord & "</font>"
        getMeaning = getMeaning & "<hr size=""0.1"">"
        While rd.Read
            ' A new type gets a red type heading, with a blank line before every group but the
            ' first; the same type gets a comma. Example: rows (n, A), (n, B), (v, C) render as "n
            ' A, B", then "v C" after a blank line.
            If preType <> rd("type") Then
                If intCount > 0 Then
                    getMeaning = getMeaning & "<br>" & "&nbsp;" & "<br>"
                End If
                getMeaning = getMeaning & _
                             "<font style=""font-family:'Khmer Kep'; font-size:12pt; color:Red; font-weight:normal; font-style:normal;"">" & _
                             IIf(rd("type") & "" <> "", rd("type") & " ", "") & _
                             "</font>"
                intCount = intCount + 1
            Else
                getMeaning = getMeaning & "<font style=""font-family:'Khmer Kep'; font-size:12pt; color:Navy; font-weight:normal; font-style:normal;"">, </font>"
            End If
            getMeaning = getMeaning & "<font style=""font-family:'Khmer Kep'; font-size:12pt; color:Navy; font-weight:normal; font-style:normal;"">" & _
                         rd("word") & "</font>"
            ' With a Khmer word, the detail follows in italic parentheses; without one, the detail
            ' stands in the word's place.
            If rd("word") & "" <> "" Then
                getMeaning = getMeaning & "<font style=""font-family:'Khmer Kep'; font-size:12pt; color:#019122; font-weight:normal; font-style:Italic;"">" & _
                             IIf(rd("detail") & "" <> "", " (" & rd("detail") & ")", "") & _
                             "</font>"
            Else
                getMeaning = getMeaning & "<font style=""font-family:'Khmer Kep'; font-size:12pt; color:#019122; font-weight:normal; font-style:normal;"">" & _
                             rd("detail") & _
                             "</font>"
            End If
            preType = rd("type")
        End While
        rd.Close()
        cm.Dispose()

        getMeaning = getMeaning & "<br>" & "&nbsp;" & "<br>"
        ' Child words are rows of tbl_word_english whose parentid equals parWordID, ordered so
        ' each English word's types stay together.
        cm = New OleDbCommand("SELECT a.[word] as word_eng, b.[word] as word_kh, c.[type], c.[detail] FROM tbl_word_english a right join (tbl_word_khmer b right join tbl_word_english_khmer c  " & _
                              " ON b.[id]=c.word_kh_id) ON a.[id]=c.word_eng_id  " & _
                              " WHERE a.parentid=" & parWordID & " ORDER BY a.[word], c.[type], c.idek", myCnn)
        rd = cm.ExecuteReader
        intCount = 0
        preType = "1"
        While rd.Read
            ' A group restarts when either the type or the English word changes, so each child
            ' word starts a new line with its own type label.
            If preType <> rd("type") Or preWord <> rd("word_eng") Then
                If intCount > 0 Then
                    getMeaning = getMeaning & "<br>"
                End If
                getMeaning = getMeaning & _
                             "<font style=""font-family:'Khmer Kep'; font-size:10pt; color:Black; font-weight:normal; font-style:italic;"">" & _
                             rd("word_eng") & "  " & "</font>"
                getMeaning = getMeaning & _
                             "<font style=""font-family:'Khmer Kep'; font-size:10pt; color:Blue; font-weight:normal; font-style:italic;"">" & _
                             IIf(rd("type") & "" <> "", rd("type") & "  ", "") & _
                             "</font>"
                intCount = intCount + 1
            Else
                getMeaning = getMeaning & "<font style=""font-family:'Khmer Kep'; font-size:10pt; color:Green; font-weight:normal; font-style:italic;"">, </font>"
            End If
            getMeaning = getMeaning & "<font style=""font-family:'Khmer Kep'; font-size:10pt; color:Green; font-weight:normal; font-style:italic;"">" & _
                         rd("word_kh") & "</font>"
            If rd("word_kh") & "" <> "" Then
                getMeaning = getMeaning & "<font style=""font-family:'Khmer Kep'; font-size:10pt; color:Green; font-weight:normal; font-style:Italic;"">" & _
                             IIf(rd("detail") & "" <> "", " (" & rd("detail") & ")", "") & _
                             "</font>"
            Else
                getMeaning = getMeaning & "<font style=""font-family:'Khmer Kep'; font-size:10pt; color:Green; font-weight:normal; font-style:italic;"">" & _
                             rd("detail") & _
                             "</font>"
            End If
            preType = rd("type")
            preWord = rd("word_eng")
        End While
        rd.Close()
        cm.Dispose()
    End Function
    ''' <summary>
    ''' Renders the selected row only when txtWord equals it; otherwise it shows a fixed gray italic
    ''' notice for non-empty text and clears the current word.
    ''' </summary>
    Private Sub ShowMeaning()
        Dim meaning As String
        Dim wordID As Integer
        Dim preItem As Integer

        If dgvWord.SelectedRows.Count > 0 Then
            meaning = ""
            ' The grid row is picked by nearest match, so a mismatch here means the typed word is
            ' not in the list.
            If dgvWord.CurrentCell.Value & "" <> txtWord.Text Then
                If txtWord.Text & "" <> "" Then
                    meaning = "<span style=""font-family:'Khmer Kep'; font-size: 12pt; color:gray;""><i>ពាក្យនេះមិនមានទេ</i></span>"
                    wbShowWord.DocumentText = meaning
                End If

                _wordID = 0
                _word = ""
                ' Hidden so favourites can't be toggled while _wordID is 0.
                picFavorite.Visible = False
            Else
                wordID = CInt(dgvWord.SelectedRows(0).Cells("id").Value)
                picFavorite.Visible = True
                If isExists("SELECT wordid FROM tbl_word_favorite WHERE wordid=" & wordID, myCnn) Then
                    picFavorite.Image = My.Resources.favorite_gold
                    picFavorite.Tag = 1
                Else
                    picFavorite.Image = My.Resources.favorite_gray
                    picFavorite.Tag = 0
                End If
                _word = txtWord.Text
                _wordID = wordID
                ' Every successful display is logged to the recent list, including repeats.
                AddRecentWord(_word, wordID)

                preItem = dgvWord.CurrentCell.RowIndex
                If preItem > 0 Then
                    ' Text shows the neighbour in upper case; Tag keeps the stored spelling, which
                    ' ShowPreviousWord and ShowNextWord search for.
                    llbPreviousWord.Text = UCase(dgvWord.Rows(preItem - 1).Cells("word").Value)
                    llbPreviousWord.Tag = dgvWord.Rows(preItem - 1).Cells("word").Value
                    picPrevious.Visible = True
                Else
                    llbPreviousWord.Text = ""
                    picPrevious.Visible = False
                End If

                If preItem < dgvWord.Rows.Count - 1 Then
                    llbNextWord.Text = UCase(dgvWord.Rows(preItem + 1).Cells("word").Value)
                    picNext.Visible = True
                    llbNextWord.Tag = dgvWord.Rows(preItem + 1).Cells("word").Value
                Else
                    llbNextWord.Text = ""
                    picNext.Visible = False
                End If

                meaning = getMeaning(wordID, txtWord.Text)
                wbShowWord.DocumentText = meaning
            End If
        End If
    End Sub
    ''' <summary>
    ''' Searching the Tag value selects the exact neighbour row, so the equality check in
    ''' ShowMeaning passes.
    ''' </summary>
    Private Sub ShowNextWord()
        txtWord.Text = llbNextWord.Tag
        Search(txtWord.Text)
        ShowMeaning()
    End Sub
    Private Sub ShowPreviousWord()
        txtWord.Text = llbPreviousWord.Tag
        Search(txtWord.Text)
        ShowMeaning()
    End Sub
    Private Sub txtWord_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtWord.KeyDown
        ' Enter only renders the meaning; the row was already selected in txtWord_KeyUp as the
        ' user typed.
        If e.KeyCode = Keys.Enter Then
            ShowMeaning()
        End If
    End Sub
    Private Sub txtWord_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtWord.KeyUp
        Dim intIndex As Integer
        Dim intIndex1 As Integer

        ' Up and Down move one row, copy that word into txtWord and select all the text so further
        ' typing replaces it.
        If e.KeyCode = Keys.Down Then
            intIndex = dgvWord.CurrentCell.RowIndex
            If intIndex < dgvWord.Rows.Count - 1 Then
                dgvWord.CurrentCell = dgvWord.Rows(intIndex + 1).Cells("word")
                txtWord.Text = dgvWord.Rows(intIndex + 1).Cells("word").Value
                txtWord.Focus()
                txtWord.SelectionStart = 0
                txtWord.SelectionLength = Len(txtWord.Text)
                ShowMeaning()
            End If
        ElseIf e.KeyCode = Keys.Up Then
            intIndex1 = dgvWord.CurrentCell.RowIndex
            If intIndex1 > 0 Then
                dgvWord.CurrentCell = dgvWord.Rows(intIndex1 - 1).Cells("word")
                txtWord.Text = dgvWord.Rows(intIndex1 - 1).Cells("word").Value
                txtWord.Focus()
                txtWord.SelectionStart = 0
                txtWord.SelectionLength = Len(txtWord.Text)
                ShowMeaning()
            End If
        Else
            ' For any other key, empty text jumps to the first row; otherwise the nearest row is
            ' selected without rendering until Enter is pressed.
            If dgvWord.Rows.Count > 0 Then
                If txtWord.Text & "" = "" Then
                    dgvWord.CurrentCell = dgvWord.Rows(0).Cells(0)
                    dgvWord.Rows(0).Selected = True
                    ShowMeaning()
                Else
                    Search(txtWord.Text)
                End If
            End If
        End If
    End Sub
    Private Sub Search(ByVal parWord As String)
        Dim i As Integer

        i = SearchWord(parWord, 0, dgvWord.Rows.Count - 1)
        dgvWord.CurrentCell = dgvWord.Rows(i).Cells(0)
        dgvWord.Rows(i).Selected = True
    End Sub
    ''' <summary>
    ''' Each new document, such as the recent or favourite list, gets link_Click attached to every
    ''' anchor, and focus then returns to txtWord with the caret at the end.
    ''' </summary>
    Private Sub wbShowWord_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wbShowWord.DocumentCompleted
        Dim link As HtmlElement
        htmlDoc = wbShowWord.Document
        For Each link In htmlDoc.Links
            AddHandler link.Click, AddressOf link_Click
        Next

        txtWord.Focus()
        txtWord.SelectionStart = txtWord.Text.Length
        txtWord.SelectionLength = txtWord.Text.Length
    End Sub
    ''' <summary>
    ''' Takes the word from the clicked link's text and selects its nearest row, then sends Enter so
    ''' that txtWord_KeyDown calls ShowMeaning once txtWord has focus.
    ''' </summary>
    Private Sub link_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.HtmlElementEventArgs)
        Dim elem As HtmlElement = DirectCast(sender, HtmlElement)
        Dim i As Integer

        txtWord.Text = Trim(elem.OuterText)
        i = SearchWord(txtWord.Text, 0, dgvWord.Rows.Count - 1)
        dgvWord.CurrentCell = dgvWord.Rows(i).Cells(0)
        dgvWord.Rows(i).Selected = True

        SendKeys.Send("{ENTER}")
    End Sub

    Private Sub chkParentWord_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkParentWord.CheckedChanged
        ' Reloading resets the grid and the selection to the first row.
        isParentWordOnly = chkParentWord.Checked
        GetData()
    End Sub
    ''' <summary>
    ''' Writes the cover and logo resources to fixed temp files because the HTML refers to images by
    ''' file path. If an old file can't be deleted, nothing is shown and the browser keeps its
    ''' current content.
    ''' </summary>
    Private Sub ShowAboutUs()
        Dim txt As String = ""
        Dim coverFile As String = ""
        Dim logoFile As String = ""
        Dim blnIsDeletedFile As Boolean = True

        coverFile = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "tmpdictcover.jpeg")
        If System.IO.File.Exists(coverFile) = True Then
            Try
                System.IO.File.Delete(coverFile)
            Catch ex As Exception
                blnIsDeletedFile = False
            End Try
        End If

        logoFile = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "tmpdictlogo.png")
        If System.IO.File.Exists(logoFile) = True Then
            Try
                System.IO.File.Delete(logoFile)
            Catch ex As Exception
                blnIsDeletedFile = False
            End Try
        End If

        If blnIsDeletedFile = True Then
            My.Resources.cover.Save(coverFile)
            My.Resources.logo.Save(logoFile)

            ' Fixed Khmer title, credits and word-count text.
            txt = txt & "<div align=""center""><span style=""font-family:'Khmer OS Muol'; color:green; font-size: 16px;"">កម្មវិធីវចនានុក្រម" & _
                   "<br>បច្ចេកសព្ទ សេដ្ឋកិច្ច និង សង្គម</span><br>&nbsp;" & _
                  "<br><img src=""" & logoFile & """></img><br>&nbsp;" & _
                  "<br><span style=""font-family:'Khmer Kep'; color:black; font-size: 16px;"">ជំនាន់ទី ១.០</span>" & _
                  "<br><span style=""font-family:'Khmer Kep'; color:black; font-size: 16px;"">ចំនួនពាក្យ និងឃ្លាសរុប៖  ៣២១៩៨</span>" & _
                  "<br>&nbsp;<br><span style='font-family: Khmer Kep; font-size:12pt; color=black;'>សូមគោរពថ្លែង​អំណរគុណ​ឯកឧត្តម បណ្ឌិត ទេសរដ្ឋមន្ត្រី " & _
                                    " <span style='font-family: Khmer OS Muol; font-size:12pt; color=black;'> Sok Dara </span> រដ្ឋមន្ត្រី​Example Ministry​ដែល​បាន​ផ្ដល់​នូវ​ឧបការកិច្ច​ដល់​ការរៀបចំ​កម្មវិធី​នេះ​ឡើង។</span>" & _
                  "<br>&nbsp;<br><span style='font-family: Khmer Kep; font-size:12pt; color=black;'>រៀបរៀងដោយ</span></div>"
            txt = txt & "<table width=100%><tr><td width=50% align='center'>" & _
                        "<span style='font-family: Khmer OS Muol; font-size:18px; color=black;'>Chea Vanna</span>" & _
                        "<br><span style='font-family: Khmer Kep; font-size:16px; color=black;'>បណ្ឌិតវិទ្យាសាស្ត្រសេដ្ឋកិច្ច</span></td><td width=50% align='center'>" & _
                        "<span style='font-family: Khmer OS Muol; font-size:18px; color=black;'>Lim Bopha<br></span>" & _
                        "<span style='font-family: Khmer Kep; font-size:16px; color=black;'>បណ្ឌិតវិទ្យាសាស្ត្រសេដ្ឋកិច្ច</span></span></td></tr></table>"

            txt = txt & "<br>&nbsp;<br>" & My.Resources.aboutwg
            txt = txt & "<br>&nbsp;<br><hr><br>&nbsp;<br><img src=""" & coverFile & """ width=100%></img>"

            wbShowWord.DocumentText = txt
        End If
    End Sub
    Private Sub ShowAboutDeveloper()
        Dim txt As String = ""

        txt = My.Resources.aboutwg
        wbShowWord.DocumentText = txt
    End Sub
    Private Sub ShowAbbr()
        Dim txt As String = ""

        txt = My.Resources.abbr
        wbShowWord.DocumentText = txt
    End Sub
    Private Sub ShowWordRecent()
        Dim txt As String = ""
        Dim cm As OleDbCommand
        Dim rd As OleDbDataReader

        ' Newest first. The empty-href anchors let DocumentCompleted hook them to link_Click, and
        ' a word appears once for each time it was shown.
        cm = New OleDbCommand("SELECT wordid, [word] FROM tbl_word_recent ORDER BY ordernum DESC", myCnn)
        rd = cm.ExecuteReader
        While rd.Read
            txt = txt & "<a href='' style=""font-family:Khmer Kep; font-size:11pt; text-decoration:none; color:darkgray; cursor:default;"">" & rd("word") & "</a><br>"
        End While
        rd.Close()

        wbShowWord.DocumentText = txt
    End Sub
    Private Sub ShowWordFavorite()
        Dim txt As String = ""
        Dim cm As OleDbCommand
        Dim rd As OleDbDataReader

        ' Alphabetical, using the same anchor form as the recent list.
        cm = New OleDbCommand("SELECT wordid, [word] FROM tbl_word_favorite ORDER BY word", myCnn)
        rd = cm.ExecuteReader
        While rd.Read
            txt = txt & "<a href='' style=""font-family:Khmer Kep; font-size:11pt; text-decoration:none; color:navy; cursor:default;"">" & rd("word") & "</a><br>"
        End While
        rd.Close()

        wbShowWord.DocumentText = txt
    End Sub

    ''' <summary>
    ''' Concatenates the decimal code of each character with no separator; for example, "AB" gives
    ''' "6566". SearchKhmerWord matches this string against word_u.
    ''' </summary>
    Public Function UnicodeString(ByVal str As String) As String
        Dim strAsc As String = ""
        Dim ss As Integer

        For ss = 1 To Len(str)
            strAsc = Mid(str, ss, 1)
            UnicodeString = UnicodeString & AscW(strAsc)
        Next
    End Function
    ''' <summary>
    ''' Lists the full meaning of each English word that has a Khmer translation whose word_u equals
    ''' the coded text; with no wildcard in the pattern, the LIKE matches only the whole value.
    ''' </summary>
    Private Sub SearchKhmerWord(ByVal parText As String)
        Dim txt As String = ""
        Dim cm As OleDbCommand
        Dim rd As OleDbDataReader
        Dim isResult As Boolean = False

        cm = New OleDbCommand("SELECT DISTINCT b.word_eng_id, a.[word] FROM tbl_word_english a inner join tbl_word_english_khmer b  " & _
                              " ON a.[id]=b.word_eng_id WHERE b.word_kh_id IN " & _
                              " (SELECT [id] FROM tbl_word_khmer  " & _
                              " WHERE word_u LIKE " & sqlString(UnicodeString(parText)) & _
                              ") ORDER BY [word]", myCnn)
        rd = cm.ExecuteReader
        isResult = False
        While rd.Read
            ' Each hit adds both of getMeaning's passes, followed by a blank line.
            txt = txt & getMeaning(rd("word_eng_id"), rd("word")) & "<br>" & "&nbsp;" & "<br>"
            isResult = True
        End While
        rd.Close()
        ' No rows gives the same notice that ShowMeaning uses for a missing word.
        If isResult = True Then
        Else
            txt = "<span style=""font-family:'Khmer Kep'; font-size: 12pt; color:gray;""><i>ពាក្យនេះមិនមានទេ</i></span>"
        End If

        wbShowWord.DocumentText = txt
    End Sub
    Private Sub dgvWord_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvWord.CellClick
        ' Copying the cell value makes the text equal the row, so ShowMeaning renders it.
        txtWord.Text = dgvWord.CurrentCell.Value
        ShowMeaning()
        txtWord.Focus()
    End Sub
    Private Sub picMenu_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMenu.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Opens the menu on the right side of the form, just below panTop.
            popupMenu.Show(Me, Me.Width - popupMenu.Width - 16, panTop.Height)
        End If
    End Sub
    Private Sub picFavorite_Click(sender As System.Object, e As System.EventArgs) Handles picFavorite.Click
        ' Tag 0 adds the current word and any other value removes it; the word and id come from
        ' the last ShowMeaning match.
        If Num(picFavorite.Tag, 0) = 0 Then
            AddFavoriteWord(_word, _wordID)
        Else
            RemoveFavoriteWord(_wordID)
        End If
    End Sub
    Private Sub dgvWord_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvWord.GotFocus
        ' Keeps keyboard input in txtWord so typing always drives the search.
        txtWord.Focus()
    End Sub
    Private Sub SearchKhmerWordClick()
        Dim txt As String = ""

        ' The dialog is modal, and the lookup runs only when the dialog set its Tag to 1 and the
        ' text is non-empty. Dispose frees the default instance, and VB creates a fresh one on
        ' next use.
        frmSearchKh.ShowDialog()
        If Num(frmSearchKh.Tag, 0) = 1 And frmSearchKh.txtSearchKh.Text & "" <> "" Then
            txt = frmSearchKh.txtSearchKh.Text
            SearchKhmerWord(txt)
        End If
        frmSearchKh.Dispose()
    End Sub
    Private Sub picVoice_Click(sender As System.Object, e As System.EventArgs) Handles picVoice.Click
        Dim listVoice As System.Collections.ObjectModel.ReadOnlyCollection(Of System.Speech.Synthesis.InstalledVoice)
        ' Only voices for the current culture are candidates.
        listVoice = objVoice.GetInstalledVoices(Globalization.CultureInfo.CurrentCulture)

        Dim v As System.Speech.Synthesis.VoiceInfo = Nothing

        Dim rndNumber As Integer = 0
        Dim rndCount As Integer = 0
        Dim rndRange As Double = 0
        Dim voiceCount As Integer = 0
        Dim voiceName As String = ""

        voiceCount = listVoice.Count
        If txtWord.Text & "" <> "" Then
            Randomize()
            rndRange = New System.Random().NextDouble()
            ' rndNumber lies in 0..voiceCount and the loop counts from 1. A match picks that
            ' voice, while 0 or no match leaves the last voice. Example with 3 voices: 0.4 gives
            ' 1, the first voice; 0.1 gives 0, the last voice; 0.9 gives 3, the third voice.
            rndNumber = CInt(voiceCount * rndRange)
            For Each rSpeak As System.Speech.Synthesis.InstalledVoice In listVoice
                rndCount = rndCount + 1
                v = rSpeak.VoiceInfo
                voiceName = v.Name.ToString
                If rndNumber = rndCount Then
                    Exit For
                End If
            Next

            ' With no voices for the culture, voiceName stays empty and nothing is spoken;
            ' SpeakAsync returns without waiting for the speech to finish.
            If voiceName & "" <> "" Then
                objVoice.SelectVoice(voiceName)
                objVoice.SpeakAsync(txtWord.Text)
            End If
        End If
    End Sub
    Private Sub lblMail_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblMail.LinkClicked
        ' Opens the default mail client addressed to the label text. Mono hands no URL to the
        ' desktop, so xdg-open is asked by name.
        System.Diagnostics.Process.Start("xdg-open", "mailto:" & lblMail.Text)
    End Sub
End Class
