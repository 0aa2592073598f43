' Look-up, browse, next and previous word, and the parent-words-only list.
Public Class LookupTests
    ''' <summary>
    ''' The page must contain this text when a typed word has no entry. SearchSpeakTests expects the
    ''' same text when a Khmer search has no match.
    ''' </summary>
    Private Const NotFound As String = "ពាក្យនេះមិនមានទេ"

    <Fact>
    Sub LookUp_EnterShowsTheMeaningsGroupedByTypeThenThePhrases()
        Dim f As frmDictionaryEngKh = StartForm()
        Type(f, "bank", Keys.Enter)
        ' Enter shows the word, then each part-of-speech label followed by its meaning, then the
        ' phrases that start with the word, in list order.
        InOrder(Page(f), ">bank</font>", ">n. </font>", "ធនាគារ", ">v. </font>", "ដាក់ប្រាក់",
                ">bank account  </font>", "គណនីធនាគារ", ">bank rate  </font>", "អត្រាការប្រាក់ធនាគារ")
        f.Close()
    End Sub

    <Fact>
    Sub LookUp_ADetailStandsAloneWithoutAKhmerWordAndInBracketsAfterOne()
        Dim f As frmDictionaryEngKh = StartForm()
        Type(f, "capital", Keys.Enter)
        ' The meaning of capital is a detail with no Khmer word, so it stands alone. The detail of
        ' debt follows its Khmer word in brackets, after a leading space.
        Assert.Contains(">ទ្រព្យសម្បត្តិប្រើក្នុងផលិតកម្ម</font>", Page(f))
        Type(f, "debt", Keys.Enter)
        Assert.Contains(">បំណុល</font>", Page(f))
        Assert.Contains("> (ប្រាក់ដែលជំពាក់)</font>", Page(f))
        f.Close()
    End Sub

    <Fact>
    Sub LookUp_AWordNotInTheListShowsTheNotFoundLine()
        Dim f As frmDictionaryEngKh = StartForm()
        Type(f, "bankrupt", Keys.Enter)
        Assert.Contains(NotFound, Page(f))
        ' With no entry to show, the favourite star is hidden.
        Assert.False(f.picFavorite.Visible)
        f.Close()
    End Sub

    <Fact>
    Sub LookUp_TypingMovesToTheWordOrTheNextInOrderWithoutRegardToCase()
        Dim f As frmDictionaryEngKh = StartForm()
        ' Each pair is the typed text and the row expected to be current. "f" matches nothing and
        ' lands on the next word, GDP, which sorts after earnings. "zz" is past every word and
        ' stays on the last row.
        For Each c As String() In {({"a", "asset"}), ({"bank a", "bank account"}), ({"c", "capital"}), ({"gdp", "GDP"}),
                                   ({"f", "GDP"}), ({"Income", "income"}), ({"zz", "owner's equity"})}
            ' With no key given, only the key-up of A is raised, so the list moves but nothing is
            ' shown.
            Type(f, c(0))
            Assert.Equal(c(1), f.dgvWord.CurrentCell.Value)
        Next
        f.Close()
    End Sub

    <Fact>
    Sub Browse_UpAndDownStepThroughTheListAndARowClickShowsIt()
        Dim f As frmDictionaryEngKh = StartForm()
        Type(f, "bank", Keys.Enter)
        Press(f, Keys.Down)
        Assert.Equal("bank account", f.txtWord.Text)
        Assert.Contains("គណនីធនាគារ", Page(f))
        Press(f, Keys.Up)
        Press(f, Keys.Up)
        ' From bank in row 1, the Ups go to bank account, then bank, then asset. The third Up
        ' proves that row 0 stays put rather than wrapping.
        Press(f, Keys.Up)
        Assert.Equal("asset", f.txtWord.Text)
        Assert.Contains("ទ្រព្យសកម្ម", Page(f))

        ' Row 5 holds debt in the start order. The current cell is set as a real click would set
        ' it, before the click event is raised.
        f.dgvWord.CurrentCell = f.dgvWord.Rows(5).Cells(0)
        Raise(f.dgvWord, "OnCellClick", New DataGridViewCellEventArgs(0, 5))
        Assert.Equal("debt", f.txtWord.Text)
        Assert.Contains("បំណុល", Page(f))
        f.Close()
    End Sub

    <Fact>
    Sub NextAndPrevious_ShowTheNeighboursAndOpenThem()
        Dim f As frmDictionaryEngKh = StartForm()
        Type(f, "asset", Keys.Enter)
        Assert.Equal("", f.llbPreviousWord.Text)
        Assert.False(f.picPrevious.Visible)
        ' asset is the first row, so there is no previous word. The next word, bank, is shown
        ' upper-cased.
        Assert.Equal("BANK", f.llbNextWord.Text)
        Raise(f.llbNextWord, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Nothing))
        Assert.Equal("bank", f.txtWord.Text)
        Assert.Contains("ធនាគារ", Page(f))

        Type(f, "owner's equity", Keys.Enter)
        Assert.Equal("", f.llbNextWord.Text)
        Assert.False(f.picNext.Visible)
        Assert.Equal("INCOME", f.llbPreviousWord.Text)
        Raise(f.picPrevious, "OnClick", EventArgs.Empty)
        Assert.Equal("income", f.txtWord.Text)
        Assert.Contains("ប្រាក់ចំណូល", Page(f))
        f.Close()
    End Sub

    <Fact>
    Sub ParentWordsOnly_ReloadsTheListWithoutThePhrases()
        Dim f As frmDictionaryEngKh = StartForm()
        f.chkParentWord.Checked = True
        ' Leaving out the two phrases, bank account and bank rate, turns the 10 rows into 8. The
        ' space in "bank " keeps bank itself from failing the check.
        Assert.Equal(8, f.dgvWord.Rows.Count)
        For Each r As DataGridViewRow In f.dgvWord.Rows
            Assert.DoesNotContain("bank ", CStr(r.Cells("word").Value))
        Next
        f.chkParentWord.Checked = False
        Assert.Equal(10, f.dgvWord.Rows.Count)
        f.Close()
    End Sub
End Class
