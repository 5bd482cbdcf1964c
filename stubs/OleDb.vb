' Stand-in for System.Data.OleDb and the Access database, which Mono does not have: the members
' that the forms call, handing the work to SQLite (Debian's Mono.Data.Sqlite). The connection
' string's Data source names the SQLite file; a missing file fails to open, as with Access. It is
' compiled into the program off Windows only (see part.vbproj).
Imports System.Data.Common
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend ReadOnly Sqlite As SqliteConnection

        Public Sub New(connectionString As String)
            Dim builder As New DbConnectionStringBuilder With {.ConnectionString = connectionString}
            Dim dataSource As Object = ""
            builder.TryGetValue("Data source", dataSource)
            Sqlite = New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = dataSource, .FailIfMissing = True}.ToString)
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return Sqlite.State
            End Get
        End Property

        Public Sub Open()
            Sqlite.Open()
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Friend ReadOnly Sqlite As SqliteCommand

        Public Sub New(commandText As String, connection As OleDbConnection)
            ' Access takes "Delete * from"; SQLite takes "Delete from".
            Sqlite = New SqliteCommand(Regex.Replace(commandText, "^\s*Delete\s+\*\s+from", "Delete from", RegexOptions.IgnoreCase), connection.Sqlite)
        End Sub

        Public ReadOnly Property Parameters As New OleDbParameterCollection(Me)

        Public Function ExecuteNonQuery() As Integer
            Return Sqlite.ExecuteNonQuery()
        End Function
    End Class

    Public Class OleDbParameterCollection
        Private ReadOnly Command As OleDbCommand

        Friend Sub New(command As OleDbCommand)
            Me.Command = command
        End Sub

        ' OLE DB binds "?" by position and ignores the name; SQLite does so for unnamed parameters.
        Public Sub AddWithValue(parameterName As String, value As Object)
            Command.Sqlite.Parameters.Add(New SqliteParameter With {.Value = value})
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable

        Private ReadOnly Adapter As New SqliteDataAdapter

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Property SelectCommand As OleDbCommand

        ' Opens the connection when it is closed and closes it again, as OLE DB does.
        Public Function Fill(dataSet As DataSet, srcTable As String) As Integer
            Adapter.SelectCommand = SelectCommand.Sqlite
            Return Adapter.Fill(dataSet, srcTable)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Adapter.Dispose()
        End Sub
    End Class
End Namespace
