' Recent words and favourites.
Public Class RecentFavoriteTests
    <Fact>
    Sub Recent_EachShownWordIsRecordedAndListedNewestFirst()
        Dim f As frmDictionaryEngKh = StartForm()
        Type(f, "owner's equity", Keys.Enter)
        ' The first word shown in a fresh data file gets ordernum 1.
        Assert.Equal(1L, Exec("SELECT ordernum FROM tbl_word_recent WHERE word='owner''s equity'"))
        Type(f, "bank", Keys.Enter)
        f.popupMenuWordRecent.PerformClick()
        ' bank was shown last, so it must be listed ahead of owner's equity.
        InOrder(Page(f), ">bank</a>", ">owner's equity</a>")
        f.Close()
    End Sub

    <Fact>
    Sub Recent_KeepsAHundredWordsAndRenumbersPast10000()
        Dim f As frmDictionaryEngKh = StartForm()
        ' This fills the list with 100 rows of asset, ordernum 1 to 100.
        Exec("WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i + 1 FROM n WHERE i < 100) INSERT INTO tbl_word_recent SELECT 'asset', i, 1 FROM n")
        Type(f, "bank", Keys.Enter)
        Assert.Equal(100L, Exec("SELECT COUNT(*) FROM tbl_word_recent"))
        ' The list stays at 100 rows and the lowest ordernum becomes 2, so showing bank drops the
        ' oldest row.
        Assert.Equal(2L, Exec("SELECT MIN(ordernum) FROM tbl_word_recent"))

        Exec("UPDATE tbl_word_recent SET ordernum = ordernum + 9900")
        Type(f, "debt", Keys.Enter)
        ' After the shift, bank sits at 10001. Showing debt must bring bank back to 101 and give
        ' debt 102, the numbers they had before the shift.
        Assert.Equal(102L, Exec("SELECT ordernum FROM tbl_word_recent WHERE word='debt'"))
        Assert.Equal(101L, Exec("SELECT ordernum FROM tbl_word_recent WHERE word='bank'"))
        f.Close()
    End Sub

    <Fact>
    Sub Favorites_TheStarAddsListsAndRemovesTheWord()
        Dim f As frmDictionaryEngKh = StartForm()
        Dim gold As Drawing.Color = Drawing.Color.FromArgb(255, 215, 0)
        ' The top-left pixel of the star image is gold only while the shown word is a favourite.
        Dim star = Function() CType(f.picFavorite.Image, Drawing.Bitmap).GetPixel(0, 0)

        Type(f, "debt", Keys.Enter)
        Assert.NotEqual(gold, star())
        Raise(f.picFavorite, "OnClick", EventArgs.Empty)
        Assert.Equal(gold, star())
        Type(f, "asset", Keys.Enter)
        Raise(f.picFavorite, "OnClick", EventArgs.Empty)
        f.popupMenuWordFavorite.PerformClick()
        ' asset was starred after debt and must be listed ahead of it.
        InOrder(Page(f), ">asset</a>", ">debt</a>")

        Type(f, "bank", Keys.Enter)
        Assert.NotEqual(gold, star())
        Type(f, "debt", Keys.Enter)
        ' Coming back to debt shows the gold star again, so the star follows the word shown.
        Assert.Equal(gold, star())
        Raise(f.picFavorite, "OnClick", EventArgs.Empty)
        Assert.NotEqual(gold, star())
        f.popupMenuWordFavorite.PerformClick()
        Assert.DoesNotContain("debt", Page(f))
        f.Close()
    End Sub
End Class
