' Stand-in for System.Speech, which Mono does not have: the voices and the speaking are handed on
' to espeak-ng. Only the members that the program calls are here.
Namespace Global.System.Speech.Synthesis
    Public Class SpeechSynthesizer
        Private voiceName As String

        ' The voices that espeak-ng lists for the culture's language, each named by the voice file
        ' that its -v takes. MBROLA voices are listed without being installed, and are left out.
        Public Function GetInstalledVoices(culture As Globalization.CultureInfo) As System.Collections.ObjectModel.ReadOnlyCollection(Of InstalledVoice)
            Dim voices As New List(Of InstalledVoice)
            Dim p As Process = Process.Start(New ProcessStartInfo("espeak-ng", "--voices=" & culture.TwoLetterISOLanguageName) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            For Each line As String In p.StandardOutput.ReadToEnd().Split(ControlChars.Lf).Skip(1)
                Dim cols() As String = line.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                If cols.Length > 4 AndAlso Not cols(4).StartsWith("mb/") Then voices.Add(New InstalledVoice(cols(4)))
            Next
            p.WaitForExit()
            Return voices.AsReadOnly()
        End Function
        Public Sub SelectVoice(name As String)
            voiceName = name
        End Sub
        Public Sub SpeakAsync(text As String)
            Process.Start(New ProcessStartInfo("espeak-ng") With {.UseShellExecute = False, .Arguments = "-v " & voiceName & " """ & text.Replace("""", "\""") & """"})
        End Sub
    End Class

    Public Class InstalledVoice
        Public ReadOnly Property VoiceInfo As VoiceInfo

        Friend Sub New(name As String)
            VoiceInfo = New VoiceInfo(name)
        End Sub
    End Class

    Public Class VoiceInfo
        Public ReadOnly Property Name As String

        Friend Sub New(voiceName As String)
            Name = voiceName
        End Sub
    End Class
End Namespace
