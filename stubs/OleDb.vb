' Stand-in for System.Data.OleDb, which Mono does not implement ("OleDb is not implemented") and
' whose Jet provider exists only on Windows. Compiled into the exe when not building on Windows.
' The SQL is handed on to SQLite (Mono.Data.Sqlite): the data named by the connection string's
' Data Source ships beside it as SQL text (db_cfg.mdb -> db_cfg.sql) and is loaded on Open.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb
    Public Class OleDbConnection
        Public Property ConnectionString As String
        Friend Sqlite As SqliteConnection

        Public ReadOnly Property State As ConnectionState
            Get
                If Sqlite Is Nothing Then Return ConnectionState.Closed
                Return Sqlite.State
            End Get
        End Property

        Public Sub Open()
            Dim dataSource As String = ""
            For Each part As String In ConnectionString.Split(";"c)
                Dim pair() As String = part.Split("="c)
                If pair(0).Trim().Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then dataSource = pair(1).Trim()
            Next
            Sqlite = New SqliteConnection("Data Source=:memory:")
            Sqlite.Open()
            Using load As New SqliteCommand(IO.File.ReadAllText(IO.Path.ChangeExtension(dataSource, ".sql")), Sqlite)
                load.ExecuteNonQuery()
            End Using
        End Sub

        Public Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Close()
            Sqlite = Nothing
        End Sub

        Public Function CreateCommand() As OleDbCommand
            Return New OleDbCommand("", Me)
        End Function
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Values As New List(Of Object)

        ' OleDb parameters are positional ("?"), so the name is not used.
        Public Sub AddWithValue(name As String, value As Object)
            Values.Add(value)
        End Sub
    End Class

    Public Class OleDbCommand
        Public Property CommandText As String
        Public ReadOnly Property Parameters As New OleDbParameterCollection
        Friend ReadOnly Connection As OleDbConnection

        Public Sub New(sql As String, connection As OleDbConnection)
            CommandText = sql
            Me.Connection = connection
        End Sub

        Friend Function ToSqlite() As SqliteCommand
            Dim command As New SqliteCommand(CommandText, Connection.Sqlite)
            For Each value As Object In Parameters.Values
                command.Parameters.Add(New SqliteParameter() With {.Value = value})
            Next
            Return command
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(ToSqlite().ExecuteReader())
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly Reader As SqliteDataReader

        Friend Sub New(reader As SqliteDataReader)
            Me.Reader = reader
        End Sub

        Public Function Read() As Boolean
            Return Reader.Read()
        End Function

        Public Function GetValue(ordinal As Integer) As Object
            Return Reader.GetValue(ordinal)
        End Function

        Public Function GetString(ordinal As Integer) As String
            Return Reader.GetString(ordinal)
        End Function

        Public Sub Close()
            Reader.Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable
        Public Property SelectCommand As OleDbCommand

        ' Like the real adapter, a closed connection is opened for the fill and closed again.
        Public Function Fill(dataSet As DataSet, srcTable As String) As Integer
            Dim connection As OleDbConnection = SelectCommand.Connection
            Dim wasClosed As Boolean = connection.State = ConnectionState.Closed
            If wasClosed Then connection.Open()
            Try
                Using adapter As New SqliteDataAdapter(SelectCommand.ToSqlite())
                    Return adapter.Fill(dataSet, srcTable)
                End Using
            Finally
                If wasClosed Then connection.Close()
            End Try
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace
