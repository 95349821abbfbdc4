' Wraps one OleDb connection and one command to a Jet database file beside the executable, running
' statements and reading rows forward one at a time. SetupDatabase must run first, since it opens
' the connection and attaches it to the shared command. ExSQL and GetDataSet then take either an
' explicit statement or the one stored by SetSQL. A read cycle is GetDataSet, then GetNextRecord
' until it returns False, then Field for each column, then CloseDataSet, which frees the single
' shared reader.
Imports System.Data.OleDb
Imports Microsoft.Win32
Public Class clsADO

    Private cr As OleDbDataReader
    Private cn As OleDbConnection = New OleDbConnection
    Private cmd As OleDbCommand = New OleDbCommand
    Private SQL As String

    Sub SetSQL(ByVal sSQL As String)
        SQL = sSQL
    End Sub
    Sub SetupDatabase()
        ' The loop repeats only after the data-access components dialog sets Downloaded; every
        ' other path leaves after one pass.
        Do
            Try
                cn = New OleDbConnection( _
                "Provider=Microsoft.Jet.OLEDB.4.0;  Data Source=" & _
                Application.StartupPath & "\GetItDone.MDB; Jet OLEDB:Database Password='" & "<database-password>" & "';")
                cn.Open()
                cmd.Connection = cn
            Catch ex As Exception
                ' This is matched by message text, so only this specific provider error offers the
                ' download dialog.
                If ex.Message.StartsWith("The .Net Data OLE DB Provider(System.Data.OleDb) requires Microsoft Data Access Components(MDAC) version 2.6 or later") Then
                    Dim FRM As New frmData
                    FRM.ShowDialog()
                    If Downloaded Then
                        MsgBox("Download complete! We will now resume Get It Done")
                        Continue Do
                    Else
                        Exit Do
                    End If
                Else
                    ThrowError("Fatal Error in: SetupDatabase" & vbCrLf & ex.Message & vbCrLf & vbCrLf & "Stack Info: " & vbCrLf & ex.StackTrace, True)
                End If
            End Try
            Exit Do
        Loop
    End Sub
    Sub ExSQL(Optional ByVal SequelStatement As String = "")
        Try
            ' An empty or omitted argument falls back to the statement last stored by SetSQL.
            If SequelStatement = "" Then SequelStatement = SQL
            cmd.CommandText = SequelStatement
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ThrowError("Error in: GetDataSet" & vbCrLf & ex.Message & vbCrLf & SequelStatement & vbCrLf & "Stack Info: " & vbCrLf & ex.StackTrace, False)
        End Try
    End Sub
    Sub GetDataSet(Optional ByVal SequelStatement As String = "")
        Try
            If SequelStatement = "" Then SequelStatement = SQL
            cmd.CommandText = SequelStatement
            ' The reader stays open until CloseDataSet. If the query fails, there is no reader, so
            ' reading fails instead of returning the previous query's rows.
            cr = cmd.ExecuteReader
        Catch ex As Exception
            cr = Nothing
            ThrowError("Error in: GetDataSet" & vbCrLf & ex.Message & vbCrLf & SequelStatement & vbCrLf & "Stack Info: " & vbCrLf & ex.StackTrace, False)
        End Try
    End Sub
    Function GetNextRecord() As Boolean
        Return cr.Read
    End Function

    Function Field(ByVal sField As String)
        Return cr.Item(sField)
    End Function

    Sub CloseDataSet()
        cr.Close()
    End Sub

End Class
