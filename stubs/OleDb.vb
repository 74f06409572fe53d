' Stand-in for the Jet OLE DB provider (System.Data.OleDb), which Mono does not implement and
' Linux does not have. It keeps the OleDb class names the program uses and hands the work on to
' SQLite through Mono.Data.Sqlite: the Data Source of the Jet connection string names the SQLite
' file, the Jet password is ignored, and ? parameters bind by position. WAL lets one connection
' write while another holds a reader open, as Jet does.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable
        Friend ReadOnly Sqlite As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            Dim jet As New Common.DbConnectionStringBuilder()
            jet.ConnectionString = connectionString
            Dim file As String = CStr(jet("Data Source")).Replace("\", IO.Path.DirectorySeparatorChar)
            Sqlite = New SqliteConnection("Data Source=" & file & ";Journal Mode=WAL")
        End Sub

        Public Sub Open()
            Sqlite.Open()
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub

        Public Function BeginTransaction() As OleDbTransaction
            Return New OleDbTransaction(Sqlite.BeginTransaction())
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Sqlite.Dispose()
        End Sub
    End Class

    Public Class OleDbTransaction
        Private ReadOnly transaction As SqliteTransaction

        Friend Sub New(ByVal transaction As SqliteTransaction)
            Me.transaction = transaction
        End Sub

        Public Sub Commit()
            transaction.Commit()
        End Sub

        Public Sub Rollback()
            transaction.Rollback()
        End Sub
    End Class

    Public Class OleDbParameter
        Friend ReadOnly Value As Object

        Public Sub New(ByVal name As String, ByVal value As Object)
            Me.Value = value
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Inherits Generic.List(Of OleDbParameter)

        Public Sub AddWithValue(ByVal name As String, ByVal value As Object)
            Add(New OleDbParameter(name, value))
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable
        Public CommandText As String
        Public Connection As OleDbConnection
        Public ReadOnly Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        ' SQLite runs every command of a connection inside its open transaction.
        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection, ByVal transaction As OleDbTransaction)
            Me.New(cmdText, connection)
        End Sub

        Private Function ToSqlite() As SqliteCommand
            Dim cmd As New SqliteCommand(CommandText, Connection.Sqlite)
            For Each p As OleDbParameter In Parameters
                cmd.Parameters.Add(New SqliteParameter With {.Value = p.Value})
            Next
            Return cmd
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(ToSqlite().ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = ToSqlite()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class OleDbDataReader
        Private ReadOnly reader As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            Me.reader = reader
        End Sub

        Default Public ReadOnly Property Item(ByVal i As Integer) As Object
            Get
                Return reader.GetValue(i)
            End Get
        End Property

        Public Function Read() As Boolean
            Return reader.Read()
        End Function

        Public Sub Close()
            reader.Close()
        End Sub
    End Class

    ' Declared, never used to fill anything, by ShowFoodPrepExpense.
    Public Class OleDbDataAdapter
    End Class

End Namespace
