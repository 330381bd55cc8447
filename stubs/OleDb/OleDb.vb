' Stand-in for System.Data.OleDb and its Access engine (Mono says "OleDb is not implemented"):
' the connection opens the SQLite file named by Data Source= in the connection string, and the
' command runs its SQL there through Mono.Data.Sqlite. Errors are thrown, as OleDb does.
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb
    Public Class OleDbConnection
        Friend ReadOnly objConnection As SqliteConnection

        Public Sub New(strConnectionString As String)
            Dim objB As New Global.System.Data.Common.DbConnectionStringBuilder() With {.ConnectionString = strConnectionString}
            ' Like the Access engine, a database file that is not there is an error, not a new file.
            objConnection = New SqliteConnection("Data Source=" & CStr(objB("Data Source")) & ";FailIfMissing=True")
        End Sub

        Public Sub Open()
            objConnection.Open()
        End Sub

        Public Sub Close()
            objConnection.Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Private ReadOnly objCommand As SqliteCommand

        Public Sub New(strSql As String, objConnection As OleDbConnection)
            objCommand = New SqliteCommand(strSql, objConnection.objConnection)
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Return objCommand.ExecuteNonQuery()
        End Function
    End Class
End Namespace
