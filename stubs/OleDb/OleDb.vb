' Stand-in for System.Data.OleDb and its Access engine (Mono says "OleDb is not implemented"):
' the connection opens the SQLite file named by Data Source= in the connection string, and the
' command runs its SQL there, with its ? parameters, through Mono.Data.Sqlite. Errors are thrown,
' as OleDb does.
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

        Public ReadOnly Property Parameters As OleDbParameterCollection

        Public Sub New(strSql As String, objConnection As OleDbConnection)
            objCommand = New SqliteCommand(strSql, objConnection.objConnection)
            Parameters = New OleDbParameterCollection(objCommand.Parameters)
        End Sub

        Public Property CommandText As String
            Get
                Return objCommand.CommandText
            End Get
            Set(value As String)
                objCommand.CommandText = value
            End Set
        End Property

        Public Function ExecuteNonQuery() As Integer
            Return objCommand.ExecuteNonQuery()
        End Function
    End Class

    ' OleDb binds its parameters by position, to the ? marks in order; their names are not used.
    Public Class OleDbParameterCollection
        Private ReadOnly objParameters As SqliteParameterCollection

        Friend Sub New(objP As SqliteParameterCollection)
            objParameters = objP
        End Sub

        Public Sub AddWithValue(strName As String, objValue As Object)
            objParameters.Add(New SqliteParameter() With {.Value = objValue})
        End Sub
    End Class
End Namespace
