' The Khmer search and the voice button.
Public Class SearchSpeakTests
    <Fact>
    Sub KhmerSearch_ShowsEveryEnglishEntryWithThatMeaning()
        Dim f As frmDictionaryEngKh = StartForm()
        SearchKhmer(f, "ប្រាក់ចំណូល", True)
        ' earnings and income both have this meaning, so both are shown; debt does not.
        InOrder(Page(f), ">earnings</font>", "ប្រាក់ចំណូល", ">income</font>", "ប្រាក់ចំណូល")
        Assert.DoesNotContain(">debt</font>", Page(f))
        SearchKhmer(f, "ប្រាក់", True)
        ' This text is the start of the meaning searched for above and part of a meaning of bank.
        ' The not-found line shows that only a whole meaning matches.
        Assert.Contains("ពាក្យនេះមិនមានទេ", Page(f))
        f.Close()
    End Sub

    <Fact>
    Sub KhmerSearch_ClosedOrEmptyLeavesThePageAsItWas()
        Dim f As frmDictionaryEngKh = StartForm()
        Dim before As String = Page(f)
        ' Closing the dialog leaves frmSearchKh's Tag unset, unlike btnSearch, which sets it to 1.
        SearchKhmer(f, "ប្រាក់ចំណូល", False)
        Assert.Equal(before, Page(f))
        SearchKhmer(f, "", True)
        Assert.Equal(before, Page(f))
        f.Close()
    End Sub

    <Fact>
    Sub Speak_SaysTheTypedWordInAnInstalledVoiceOfTheCulture()
        ' The fake logs each call and then hands on to the real espeak-ng, so the --voices calls
        ' still return real voices.
        Dim log As String = FakeCommand("espeak-ng", True)
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Dim f As frmDictionaryEngKh = StartForm()
        Try
            ' txtWord is still empty here.
            Raise(f.picVoice, "OnClick", EventArgs.Empty)
            Type(f, "bank")
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("km-KH")
            ' Only one -v line may reach the log, so neither the click with an empty word nor this
            ' one under km-KH may speak.
            Raise(f.picVoice, "OnClick", EventArgs.Empty)
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
            Raise(f.picVoice, "OnClick", EventArgs.Empty)
            ' SpeakAsync does not wait for espeak-ng, so the log is polled until the spoken word
            ' appears.
            Dim lines() As String = WaitFor(log, " bank").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Dim spoken() As String = lines.Where(Function(l) l.StartsWith("-v ")).ToArray()
            Assert.Single(spoken)
            Dim voice As String = spoken(0).Split(" "c)(1)
            Assert.Equal("-v " & voice & " bank", spoken(0))
            ' The chosen voice must stand as a whole field in espeak-ng's own list for en.
            Assert.Matches("\s" & Text.RegularExpressions.Regex.Escape(voice) & "\s", Process.Start(New ProcessStartInfo("espeak-ng", "--voices=en") With {.UseShellExecute = False, .RedirectStandardOutput = True}).StandardOutput.ReadToEnd())
        Finally
            ' The culture is restored even on failure, so later tests on this thread do not run
            ' under a changed culture.
            Threading.Thread.CurrentThread.CurrentCulture = culture
            f.Close()
        End Try
    End Sub
End Class
