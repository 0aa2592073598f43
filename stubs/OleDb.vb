' Stand-in for the Jet OLE DB provider, which Mono does not have: the program's System.Data.OleDb
' calls are handed on, with their SQL unchanged, to SQLite through Mono.Data.Sqlite. Only the
' members that the program calls are here.
Namespace Global.System.Data.OleDb
    Public Class OleDbConnection
        Implements IDisposable
        Friend Sqlite As New SqliteConnection
        Private _connectionString As String = ""

        ' Only the Data Source of the Jet connection string is kept; its password is left aside,
        ' as the SQLite data file has none.
        Public Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(value As String)
                Dim b As New Common.DbConnectionStringBuilder With {.ConnectionString = value}
                _connectionString = value
                ' Backslashes in the Jet path become the platform's separator. FailIfMissing makes
                ' Open fail on a missing file, as Jet does, instead of letting SQLite create an
                ' empty one.
                Sqlite.ConnectionString = "Data Source=" & CStr(b("Data Source")).Replace("\"c, IO.Path.DirectorySeparatorChar) & ";FailIfMissing=True"
            End Set
        End Property
        Public Sub Open()
            Sqlite.Open()
        End Sub
        Public Sub Close()
            Sqlite.Close()
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            Sqlite.Dispose()
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable
        Public Property Connection As OleDbConnection
        Public Property CommandText As String
        Private cm As SqliteCommand

        Public Sub New()
        End Sub
        Public Sub New(sql As String, cnn As OleDbConnection)
            CommandText = sql
            Connection = cnn
        End Sub
        Private Function Prepared() As SqliteCommand
            If cm IsNot Nothing Then cm.Dispose()
            cm = New SqliteCommand(CommandText, Connection.Sqlite)
            Return cm
        End Function
        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Prepared().ExecuteReader())
        End Function
        Public Function ExecuteNonQuery() As Integer
            Return Prepared().ExecuteNonQuery()
        End Function
        Public Sub Dispose() Implements IDisposable.Dispose
            If cm IsNot Nothing Then cm.Dispose()
        End Sub
    End Class

    Public Class OleDbDataReader
        Private rd As SqliteDataReader

        Friend Sub New(reader As SqliteDataReader)
            rd = reader
        End Sub
        Public Function Read() As Boolean
            Return rd.Read()
        End Function
        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return rd(name)
            End Get
        End Property
        Public Sub Close()
            rd.Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable
        Private da As SqliteDataAdapter

        Public Sub New(sql As String, cnn As OleDbConnection)
            da = New SqliteDataAdapter(sql, cnn.Sqlite)
        End Sub
        Public Function Fill(dt As DataTable) As Integer
            Return da.Fill(dt)
        End Function
        Public Sub Dispose() Implements IDisposable.Dispose
            da.Dispose()
        End Sub
    End Class
End Namespace
