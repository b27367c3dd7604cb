' Stand-in for System.Data.OleDb off Windows: Mono's OleDb is not implemented (its constructor
' throws and its finalizer then ends the process). Compiled into the program itself, these types
' take precedence over System.Data's. Only the members the program uses are here; the work is
' done by SQLite through Mono.Data.Sqlite, so the Data Source of the Jet connection string names
' a SQLite file standing in for the host's data file. The Jet password, if any, is ignored.
Imports System.Data
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Private ReadOnly path As String
        Friend ReadOnly Inner As SqliteConnection

        ' e.g. Provider=Microsoft.Jet.OLEDB.4.0;Data Source="C:\dir\host.mdb";Jet OLEDB:Database Password=x
        Public Sub New(connectionString As String)
            Dim cs As New DbConnectionStringBuilder()
            cs.ConnectionString = connectionString
            path = CStr(cs("Data Source")).Replace("\"c, IO.Path.DirectorySeparatorChar)
            Dim b As New SqliteConnectionStringBuilder()
            b.DataSource = path
            b.FailIfMissing = True
            Inner = New SqliteConnection(b.ConnectionString)
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        ' Only an existing data file opens.
        Public Sub Open()
            If Not IO.File.Exists(path) Then
                Throw New IO.FileNotFoundException("The host data file cannot be found: " & path, path)
            End If
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Public Property CommandText As String
        Public Property CommandType As CommandType = CommandType.Text
        Public Property Connection As OleDbConnection

        Public Function ExecuteNonQuery() As Integer
            Using c As New SqliteCommand(CommandText, Connection.Inner)
                Return c.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Dim c As New SqliteCommand(CommandText, Connection.Inner)
            Dim r = c.ExecuteReader()
            c.Dispose()   ' deferred by SQLite until the reader is closed
            Return New OleDbDataReader(r)
        End Function

        ' Each Execute uses its own SQLite command, so there is nothing left to free here.
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class OleDbDataReader
        Private ReadOnly r As SqliteDataReader

        Friend Sub New(reader As SqliteDataReader)
            r = reader
        End Sub

        Public ReadOnly Property HasRows As Boolean
            Get
                Return r.HasRows
            End Get
        End Property

        Public ReadOnly Property IsClosed As Boolean
            Get
                Return r.IsClosed
            End Get
        End Property

        Public Function Read() As Boolean
            Return r.Read()
        End Function

        Public Sub Close()
            r.Close()
        End Sub

        ' Column names match without regard to case; NULL reads as DBNull.Value.
        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return r.GetValue(r.GetOrdinal(name))
            End Get
        End Property
    End Class

End Namespace
