' Stand-in for System.Data.OleDb and the Jet 4.0 provider, which exist only on Windows. Only the
' members clsADO calls are here; each hands its work to SQLite through Mono.Data.Sqlite, on the file
' that the connection string's Data Source names (its backslashes turned into slashes). The
' database password is not read.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection

        Friend Connection As SqliteConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Dim sPart As String
            For Each sPart In connectionString.Split(";"c)
                If sPart.Trim.StartsWith("Data Source=") Then
                    Connection = New SqliteConnection("Data Source=" & sPart.Trim.Substring(12).Replace("\", "/") & ";FailIfMissing=True")
                End If
            Next
        End Sub

        Public Sub Open()
            Connection.Open()
        End Sub

    End Class

    Public Class OleDbCommand

        Public Connection As OleDbConnection
        Public CommandText As String

        Private Function NewCommand() As SqliteCommand
            Return New SqliteCommand(CommandText, Connection.Connection)
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return NewCommand().ExecuteNonQuery()
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(NewCommand().ExecuteReader())
        End Function

    End Class

    Public Class OleDbDataReader

        Private Reader As SqliteDataReader

        Friend Sub New(ByVal dataReader As SqliteDataReader)
            Reader = dataReader
        End Sub

        Public Function Read() As Boolean
            Return Reader.Read()
        End Function

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return Reader(name)
            End Get
        End Property

        Public Sub Close()
            Reader.Close()
        End Sub

    End Class

End Namespace
