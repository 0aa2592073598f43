Module modCommon
    Public strCnn As String = ""

    ''' <summary>
    ''' The value as a number, or parDefault when it is Nothing, DBNull or not numeric.
    ''' </summary>
    Public Function Num(ByVal parValue As Object, ByVal parDefault As Double) As Double
        If IsNumeric(parValue) Then
            Num = CDbl(parValue)
        Else
            Num = parDefault
        End If
    End Function

    ''' <summary>
    ''' The text as an SQL string literal, single quotes doubled. Example: o'clock becomes 'o''clock'.
    ''' </summary>
    Public Function sqlString(ByVal parText As String) As String
        sqlString = "'" & Replace(parText & "", "'", "''") & "'"
    End Function

    ''' <summary>
    ''' True when the query returns at least one row.
    ''' </summary>
    Public Function isExists(ByVal parSql As String, ByVal parCnn As OleDbConnection) As Boolean
        Dim cm As New OleDbCommand(parSql, parCnn)
        Dim rd As OleDbDataReader

        rd = cm.ExecuteReader
        isExists = rd.Read
        rd.Close()
        cm.Dispose()
    End Function

    ''' <summary>
    ''' Switches the input language to an installed English one; where there is none it stays.
    ''' </summary>
    Public Sub EnglishKeyboard()
        Dim lang As InputLanguage

        For Each lang In InputLanguage.InstalledInputLanguages
            If lang.Culture.TwoLetterISOLanguageName = "en" Then
                InputLanguage.CurrentInputLanguage = lang
                Exit For
            End If
        Next
    End Sub
End Module
