' Stand-in for SQL Server Compact (System.Data.SqlServerCe), which no registry serves and which
' does not run on Mono. Only the members the program uses are here; the work is done by SQLite
' through Mono.Data.Sqlite, so the .sdf named in the connection string is a SQLite file.
' The Password key is accepted and ignored: SQLite files have no password, nothing is checked.
Imports System.Data
Imports System.Data.Common
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    Public Enum ResultSetOptions
        None = 0
        Updatable = 1
        Scrollable = 2
        Sensitive = 4
        Insensitive = 8
    End Enum

    Public Class SqlCeConnection
        Implements IDisposable

        Private ReadOnly path As String
        Friend ReadOnly Inner As SqliteConnection

        ' e.g. " Data Source = C:\dir\Vaccination.sdf; Password =...;"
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

        ' Like the real engine, only an existing database file opens.
        Public Sub Open()
            If Not IO.File.Exists(path) Then
                Throw New IO.FileNotFoundException("The database file cannot be found: " & path, path)
            End If
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        ' Closing the connection before Commit rolls the transaction back, as SQLite does.
        Public Function BeginTransaction() As SqlCeTransaction
            Return New SqlCeTransaction(Inner.BeginTransaction())
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    ' SQLite's transaction covers its whole connection, so the commands need not hand it on.
    Public Class SqlCeTransaction
        Private ReadOnly t As SqliteTransaction

        Friend Sub New(transaction As SqliteTransaction)
            t = transaction
        End Sub

        Public Sub Commit()
            t.Commit()
        End Sub
    End Class

    Public Class SqlCeCommand
        Implements IDisposable

        Public Property CommandText As String
        Public Property CommandType As CommandType = CommandType.Text
        Public Property Connection As SqlCeConnection
        Public Property Transaction As SqlCeTransaction

        Private Function Create() As SqliteCommand
            Return New SqliteCommand(CommandText, Connection.Inner)
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using c = Create()
                Return c.ExecuteNonQuery()
            End Using
        End Function

        ' The result set only reads forward; the options are accepted as given.
        Public Function ExecuteResultSet(options As ResultSetOptions) As SqlCeResultSet
            Dim c = Create()
            Dim r = c.ExecuteReader()
            c.Dispose()   ' deferred by SQLite until the reader is closed
            Return New SqlCeResultSet(r)
        End Function

        ' Each Execute uses its own SQLite command, so there is nothing left to free here.
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class SqlCeResultSet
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

        ' Column names match without regard to case (SQLite's GetOrdinal).
        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return Item(r.GetOrdinal(name))
            End Get
        End Property

        ' NULL reads as DBNull.Value. A DATETIME column holds the literal it was given ('20021227',
        ' '2026/12/15', ...); Mono.Data.Sqlite's own conversion throws on 'yyyy/MM/dd', so the stored
        ' value is read raw and a date in it is returned as a Date; anything else as the text itself.
        Default Public ReadOnly Property Item(index As Integer) As Object
            Get
                If r.IsDBNull(index) Then Return DBNull.Value
                If r.GetFieldType(index) IsNot GetType(Date) Then Return r.GetValue(index)
                Dim s As String
                Try
                    s = r.GetString(index)
                Catch ex As InvalidCastException
                    ' DATETIME has numeric affinity, so SQLite keeps '20021227' as the integer 20021227.
                    s = r.GetInt64(index).ToString(CultureInfo.InvariantCulture)
                End Try
                Dim d As Date
                If Date.TryParseExact(s, "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, d) OrElse
                   Date.TryParse(s, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then
                    Return d
                End If
                Return s
            End Get
        End Property
    End Class

End Namespace
