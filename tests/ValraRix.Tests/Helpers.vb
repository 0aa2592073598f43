<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Starts the real form on a fresh data file and drives it as a user would.
Module Helpers
    Public ReadOnly DataPath As String = IO.Path.Combine(Application.StartupPath, "data")

    ' A fresh data file from the shipped data.sql, then the form, shown.
    Function StartForm() As frmDictionaryEngKh
        IO.File.Delete(DataPath)
        Exec(IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, "data.sql")))
        Dim f As New frmDictionaryEngKh
        Dim host As FieldInfo = GetType(WebBrowserBase).GetField("webHost", BindingFlags.NonPublic Or BindingFlags.Instance)
        host.SetValue(f.wbShowWord, New Engine(host.FieldType, New String() {""}).GetTransparentProxy())
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Function Exec(sql As String) As Object
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & DataPath)
            cn.Open()
            Return New Mono.Data.Sqlite.SqliteCommand(sql, cn).ExecuteScalar()
        End Using
    End Function

    ' Calls a control's protected On... method, which raises the event to the form's handlers.
    Sub Raise(ctl As Object, method As String, e As EventArgs)
        ctl.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, New Object() {e})
    End Sub

    ' Puts text in txtWord and raises the key-up of its last keystroke, then presses a key.
    Sub Type(f As frmDictionaryEngKh, text As String, Optional key As Keys = Keys.None)
        f.txtWord.Text = text
        Raise(f.txtWord, "OnKeyUp", New KeyEventArgs(Keys.A))
        If key <> Keys.None Then Press(f, key)
    End Sub

    Sub Press(f As frmDictionaryEngKh, key As Keys)
        Raise(f.txtWord, "OnKeyDown", New KeyEventArgs(key))
        Raise(f.txtWord, "OnKeyUp", New KeyEventArgs(key))
    End Sub

    Function Page(f As frmDictionaryEngKh) As String
        Return f.wbShowWord.DocumentText
    End Function

    ' Asserts that each part stands in the text after the one before it.
    Sub InOrder(text As String, ParamArray parts() As String)
        Dim at As Integer = 0
        For Each part As String In parts
            at = text.IndexOf(part, at)
            Assert.True(at >= 0, part & " missing or out of order in " & text)
        Next
    End Sub

    ' Opens the Khmer search from the search button and, while the dialog is up, types text and
    ' confirms it, or closes the dialog.
    Sub SearchKhmer(f As frmDictionaryEngKh, text As String, confirm As Boolean)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim dlg As frmSearchKh = Application.OpenForms.OfType(Of frmSearchKh)().FirstOrDefault()
                               If dlg Is Nothing Then Return
                               t.Stop()
                               dlg.txtSearchKh.Text = text
                               If confirm Then dlg.btnSearch.PerformClick() Else dlg.Close()
                           End Sub
        t.Start()
        Raise(f.picSearch, "OnClick", EventArgs.Empty)
        t.Dispose()
    End Sub

    ' Waits until the log holds text, and returns the log.
    Function WaitFor(log As String, text As String) As String
        For i As Integer = 1 To 50
            If IO.File.Exists(log) AndAlso IO.File.ReadAllText(log).Contains(text) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return If(IO.File.Exists(log), IO.File.ReadAllText(log), "")
    End Function

    ' A command on PATH in front of the real one, which logs its arguments to name.log, one call
    ' a line, and then, with handOn, hands on to the real command.
    Function FakeCommand(name As String, handOn As Boolean) As String
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "valrarix-bin")
        Dim log As String = IO.Path.Combine(dir, name & ".log")
        IO.Directory.CreateDirectory(dir)
        IO.File.WriteAllText(IO.Path.Combine(dir, name), "#!/bin/sh" & vbLf & "echo ""$*"" >> " & log & vbLf &
                             If(handOn, "exec /usr/bin/" & name & " ""$@""" & vbLf, ""))
        Process.Start("chmod", "+x " & IO.Path.Combine(dir, name)).WaitForExit()
        IO.File.Delete(log)
        If Not Environment.GetEnvironmentVariable("PATH").StartsWith(dir) Then
            Environment.SetEnvironmentVariable("PATH", dir & ":" & Environment.GetEnvironmentVariable("PATH"))
        End If
        Return log
    End Function

    ' Mono's WebBrowser has no engine here. This one keeps the HTML that the form hands to
    ' DocumentText, so that DocumentText reads it back.
    Private Class Engine
        Inherits System.Runtime.Remoting.Proxies.RealProxy
        Private ReadOnly html() As String

        Sub New(t As Type, box() As String)
            MyBase.New(t)
            html = box
        End Sub

        Public Overrides Function Invoke(msg As IMessage) As IMessage
            Dim c As IMethodCallMessage = DirectCast(msg, IMethodCallMessage)
            Dim m As MethodInfo = DirectCast(c.MethodBase, MethodInfo)
            Dim ret As Object = Nothing
            If m.Name = "set_OuterHTML" Then
                html(0) = CStr(c.InArgs(0))
            ElseIf m.Name = "get_OuterHTML" Then
                ret = html(0)
            ElseIf m.ReturnType.IsInterface Then
                ret = New Engine(m.ReturnType, html).GetTransparentProxy()
            ElseIf m.ReturnType.IsValueType AndAlso m.ReturnType IsNot GetType(Void) Then
                ret = Activator.CreateInstance(m.ReturnType)
            End If
            Return New ReturnMessage(ret, Nothing, 0, c.LogicalCallContext, c)
        End Function
    End Class
End Module
