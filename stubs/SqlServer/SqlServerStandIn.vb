' A stand-in for SQL Server, for this program's tests and tries: not a database server.
' It speaks just enough TDS 7.4 (unencrypted) for Mono's System.Data.SqlClient and hands the SQL
' to SQLite through Mono.Data.Sqlite. Each database (the Initial Catalog) is <DATAFOLDER>/<name>.db.
' Usage: mono SqlServerStandIn.exe PORT DATAFOLDER USER PASSWORD [--create NAME SCRIPT.sql]
'   --create makes DATAFOLDER/NAME.db from the script unless it exists already.
' Results go back as NVARCHAR columns, except columns declared with DATE in their type (DATETIME),
' which go back as DATETIME (DATETIMN); their stored text may be yyyyMMdd, yyyy/MM/dd or yyyy-MM-dd.
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports Mono.Data.Sqlite

''' <summary>
''' Accepts TDS connections on the loopback address, one background thread per client, and runs each
''' connection's SQL batches and sp_executesql calls against one SQLite file per database. Replies
''' go back as TDS token streams. Main reads the arguments and builds the accepted date formats
''' before it starts listening. Serve reads whole messages with ReadMessage, dispatches on the
''' packet type, builds the reply in a memory buffer and sends it with Send. SQL runs only after
''' Login has opened a SQLite connection for the client, and Serve disposes that connection when the
''' client goes away.
''' </summary>
Module SqlServerStandIn
    Private Const PacketSize As Integer = 4096
    Private ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}  ' SQL_Latin1_General_CP1_CI_AS
    Private DataFolder, LoginUser, LoginPassword As String
    Private DateFormats As String()

    Sub Main(args As String())
        If args.Length < 4 Then
            Console.Error.WriteLine("usage: SqlServerStandIn PORT DATAFOLDER USER PASSWORD [--create NAME SCRIPT.sql]")
            Environment.Exit(2)
        End If
        DataFolder = args(1) : LoginUser = args(2) : LoginPassword = args(3)
        Dim formats As New List(Of String)
        For Each d In {"yyyyMMdd", "yyyy/M/d", "yyyy-M-d"}
            For Each t In {"", " H:mm", " H:mm:ss", " H:mm:ss.FFFFFFF"}
                formats.Add(d & t)
            Next
        Next
        DateFormats = formats.ToArray()
        Directory.CreateDirectory(DataFolder)
        If args.Length >= 7 AndAlso args(4) = "--create" Then CreateDatabase(args(5), args(6))

        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Console.WriteLine("SqlServerStandIn listening on 127.0.0.1:" & args(0))
        Do
            Dim client = listener.AcceptTcpClient()
            Dim t As New Thread(Sub() Serve(client)) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub

    Private Sub CreateDatabase(name As String, script As String)
        Dim file = Path.Combine(DataFolder, name & ".db")
        If System.IO.File.Exists(file) Then Return
        Using cn As New SqliteConnection("Data Source=" & file), cmd = cn.CreateCommand()
            cn.Open()
            cmd.CommandText = System.IO.File.ReadAllText(script)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' One connection: requests in, replies out, until the client goes away.
    Private Sub Serve(client As TcpClient)
        Dim db As SqliteConnection = Nothing
        Try
            Using client
                Dim s = client.GetStream()
                Do
                    Dim type As Byte
                    Dim msg = ReadMessage(s, type)
                    If msg Is Nothing Then Exit Do
                    Dim w As New BinaryWriter(New MemoryStream())
                    Select Case type
                        Case &H12   ' PRELOGIN: version 11.0, encryption not supported
                            w.Write(New Byte() {0, 0, 11, 0, 6, 1, 0, 17, 0, 1, &HFF, 11, 0, 0, 0, 0, 0, 2})
                        Case &H10   ' LOGIN7
                            db = Login(msg, w)
                            If db Is Nothing Then Send(s, w) : Exit Do
                        Case 1, 3, &HE   ' SQL batch, RPC, transaction manager request
                            If db Is Nothing Then Exit Do
                            Try
                                If type = 1 Then
                                    Dim skip = BitConverter.ToInt32(msg, 0)   ' ALL_HEADERS
                                    RunSql(db, Encoding.Unicode.GetString(msg, skip, msg.Length - skip), Nothing, w)
                                ElseIf type = 3 Then
                                    RunRpc(db, msg, w)
                                Else
                                    RunTransaction(db, msg, w)
                                End If
                            Catch ex As Exception
                                ' Any failure, whatever its cause, replaces the reply built so far
                                ' with error 50000 at severity 16 and the exception's message,
                                ' unlike SQL Server, which reports its own error numbers.
                                w.BaseStream.SetLength(0)
                                ErrorToken(w, 50000, 16, ex.Message)
                                Done(w, 2, 0, 0)
                            End Try
                        Case 6      ' ATTENTION
                            Done(w, &H20, 0, 0)
                        Case Else
                            Exit Do
                    End Select
                    Send(s, w)
                Loop
            End Using
        Catch ex As Exception
            Console.Error.WriteLine("connection ended: " & ex.Message)
        Finally
            If db IsNot Nothing Then db.Dispose()
        End Try
    End Sub

    Private Function Login(m As Byte(), w As BinaryWriter) As SqliteConnection
        Dim user = LoginText(m, 40, False), password = LoginText(m, 44, True), dbName = LoginText(m, 68, False)
        ' There is a single login, the USER and PASSWORD from the command line, unlike SQL
        ' Server's many logins. A database name that is empty, holds a path, or has no matching
        ' .db file in DATAFOLDER is refused.
        If user <> LoginUser OrElse password <> LoginPassword Then
            ErrorToken(w, 18456, 14, "Login failed for user '" & user & "'.")
            Done(w, 2, 0, 0)
            Return Nothing
        End If
        Dim file = Path.Combine(DataFolder, dbName & ".db")
        If dbName = "" OrElse Path.GetFileName(dbName) <> dbName OrElse Not System.IO.File.Exists(file) Then
            ErrorToken(w, 4060, 11, "Cannot open database """ & dbName & """ requested by the login. The login failed.")
            Done(w, 2, 0, 0)
            Return Nothing
        End If
        Dim cn As New SqliteConnection("Data Source=" & file & ";Default Timeout=10")
        cn.Open()
        Using cmd = cn.CreateCommand()
            cmd.CommandText = "CREATE TEMP VIEW sysobjects AS SELECT name, rowid AS id, " &
                "CASE type WHEN 'table' THEN 'U' WHEN 'view' THEN 'V' ELSE 'TR' END AS xtype " &
                "FROM main.sqlite_master WHERE type <> 'index'"
            cmd.ExecuteNonQuery()
        End Using
        Dim prog = "SqlServerStandIn"
        w.Write(CByte(&HAD)) : w.Write(CUShort(10 + prog.Length * 2))    ' LOGINACK, TDS 7.4
        w.Write(CByte(1)) : w.Write(New Byte() {&H74, 0, 0, 4}) : WriteBVarChar(w, prog) : w.Write(New Byte() {11, 0, 0, 0})
        EnvChange(w, 1, dbName, "master")
        w.Write(CByte(&HE3)) : w.Write(CUShort(8)) : w.Write(CByte(7)) : w.Write(CByte(5)) : w.Write(Collation) : w.Write(CByte(0))
        EnvChange(w, 4, PacketSize.ToString(), PacketSize.ToString())
        Done(w, 0, 0, 0)
        Return cn
    End Function

    ' A LOGIN7 text field by its offset/length pair; the password is scrambled (nibbles swapped, XOR A5).
    Private Function LoginText(m As Byte(), at As Integer, password As Boolean) As String
        Dim off = BitConverter.ToUInt16(m, at), len = BitConverter.ToUInt16(m, at + 2) * 2
        Dim b(len - 1) As Byte
        Array.Copy(m, off, b, 0, len)
        If password Then
            For i = 0 To len - 1
                Dim x As Integer = b(i) Xor &HA5
                b(i) = CByte(((x << 4) Or (x >> 4)) And &HFF)
            Next
        End If
        Return Encoding.Unicode.GetString(b)
    End Function

    ' RPC: sp_executesql (statement, parameter definitions, then the values); other procedures
    ' (such as sp_reset_connection) just get DONE.
    Private Sub RunRpc(db As SqliteConnection, m As Byte(), w As BinaryWriter)
        Dim r As New BinaryReader(New MemoryStream(m))
        r.ReadBytes(r.ReadInt32() - 4)   ' ALL_HEADERS
        Dim nameLen = r.ReadUInt16(), name As String
        If nameLen = &HFFFF Then
            name = If(r.ReadUInt16() = 10, "sp_executesql", "")
        Else
            name = Encoding.Unicode.GetString(r.ReadBytes(nameLen * 2))
        End If
        r.ReadUInt16()   ' option flags
        ' Procedures other than sp_executesql are never run and only get an empty DONE, unlike SQL
        ' Server, which executes them.
        If Not name.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then Done(w, 0, 0, 0) : Return
        Dim sql As String = Nothing, k = 0
        Dim ps As New List(Of SqliteParameter)
        While r.BaseStream.Position < m.Length AndAlso m(CInt(r.BaseStream.Position)) < &H80
            Dim pname = Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2))
            r.ReadByte()   ' status flags
            Dim v = ReadValue(r)
            If k = 0 Then sql = CStr(v)
            If k >= 2 Then ps.Add(New SqliteParameter(pname, If(v, DBNull.Value)))
            k += 1
        End While
        RunSql(db, sql, ps, w)
    End Sub

    ' Begin (5), commit (7) or rollback (8) of the connection's one transaction, answered with the
    ' ENVCHANGE (8, 9 or 10) that gives or ends its descriptor.
    Private Sub RunTransaction(db As SqliteConnection, m As Byte(), w As BinaryWriter)
        Dim request = BitConverter.ToUInt16(m, BitConverter.ToInt32(m, 0))   ' after ALL_HEADERS
        Using cmd = db.CreateCommand()
            cmd.CommandText = If(request = 5, "BEGIN", If(request = 7, "COMMIT", "ROLLBACK"))
            cmd.ExecuteNonQuery()
        End Using
        w.Write(CByte(&HE3)) : w.Write(CUShort(11)) : w.Write(CByte(If(request = 5, 8, If(request = 7, 9, 10))))
        If request = 5 Then
            ' The transaction descriptor sent back is always 1, whereas SQL Server gives each
            ' transaction its own.
            w.Write(CByte(8)) : w.Write(1L) : w.Write(CByte(0))
        Else
            w.Write(CByte(0)) : w.Write(CByte(8)) : w.Write(1L)
        End If
        Done(w, 0, 0, 0)
    End Sub

    Private Function ReadValue(r As BinaryReader) As Object
        Dim t = r.ReadByte()
        Select Case t
            Case &HE7, &HEF   ' NVARCHAR, NCHAR
                Dim max = r.ReadUInt16() : r.ReadBytes(5)
                If max = &HFFFF Then   ' NVARCHAR(MAX): chunks
                    If r.ReadUInt64() = ULong.MaxValue Then Return Nothing
                    Dim ms As New MemoryStream()
                    Do
                        Dim n = r.ReadInt32()
                        If n = 0 Then Exit Do
                        ms.Write(r.ReadBytes(n), 0, n)
                    Loop
                    Return Encoding.Unicode.GetString(ms.ToArray())
                End If
                Dim len = r.ReadUInt16()
                If len = &HFFFF Then Return Nothing
                Return Encoding.Unicode.GetString(r.ReadBytes(len))
            Case &H63   ' NTEXT
                r.ReadInt32() : r.ReadBytes(5)
                Dim len = r.ReadInt32()
                If len = -1 Then Return Nothing
                Return Encoding.Unicode.GetString(r.ReadBytes(len))
            Case &H26   ' INTN
                r.ReadByte()
                Select Case r.ReadByte()
                    Case 0 : Return Nothing
                    Case 1 : Return CLng(r.ReadByte())
                    Case 2 : Return CLng(r.ReadInt16())
                    Case 4 : Return CLng(r.ReadInt32())
                    Case Else : Return r.ReadInt64()
                End Select
            Case Else
                ' Only NVARCHAR, NCHAR, NTEXT and integer parameters are read. Any other parameter
                ' type fails the whole request, where SQL Server would accept it.
                Throw New NotSupportedException("Parameter type 0x" & t.ToString("X2") & " is not supported by this stand-in.")
        End Select
    End Function

    ' Runs the SQL; each result set goes back as COLMETADATA, ROWs and DONE, then a last DONE
    ' with the affected-row count.
    Private Sub RunSql(db As SqliteConnection, sql As String, ps As List(Of SqliteParameter), w As BinaryWriter)
        Using cmd = db.CreateCommand()
            cmd.CommandText = sql
            If ps IsNot Nothing Then
                For Each p In ps : cmd.Parameters.Add(p) : Next
            End If
            Using r = cmd.ExecuteReader()
                Do
                    If r.FieldCount > 0 Then WriteResultSet(r, w)
                Loop While r.NextResult()
                Dim n = r.RecordsAffected
                Done(w, If(n >= 0, &H10, 0), 0, Math.Max(n, 0))
            End Using
        End Using
    End Sub

    Private Sub WriteResultSet(r As SqliteDataReader, w As BinaryWriter)
        Dim n = r.FieldCount
        Dim isDate(n - 1) As Boolean
        w.Write(CByte(&H81)) : w.Write(CUShort(n))
        For i = 0 To n - 1
            isDate(i) = r.GetDataTypeName(i).ToUpperInvariant().Contains("DATE")
            w.Write(0UI) : w.Write(CUShort(1))   ' user type; flags: nullable
            If isDate(i) Then
                w.Write(New Byte() {&H6F, 8})   ' DATETIMN
            Else
                w.Write(CByte(&HE7)) : w.Write(CUShort(8000)) : w.Write(Collation)   ' NVARCHAR(4000)
            End If
            WriteBVarChar(w, r.GetName(i))
        Next
        Dim rows As Long = 0
        While r.Read()
            rows += 1
            w.Write(CByte(&HD1))
            For i = 0 To n - 1
                Dim v = RawValue(r, i)
                If isDate(i) Then
                    If v Is Nothing Then
                        w.Write(CByte(0))
                    Else
                        Dim d = ToDate(v)
                        w.Write(CByte(8)) : w.Write((d.Date - New Date(1900, 1, 1)).Days)
                        w.Write(CUInt(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3)))   ' 1/300 s
                    End If
                ElseIf v Is Nothing Then
                    w.Write(&HFFFFUS)
                Else
                    Dim b = Encoding.Unicode.GetBytes(Convert.ToString(v, CultureInfo.InvariantCulture))
                    ' Text longer than 8000 bytes (4000 UTF-16 units) is cut to that length,
                    ' unlike SQL Server, which returns the whole value.
                    If b.Length > 8000 Then ReDim Preserve b(7999)
                    w.Write(CUShort(b.Length)) : w.Write(b)
                End If
            Next
        End While
        Done(w, &H11, &HC1, rows)
    End Sub

    ' The stored value; Mono.Data.Sqlite converts DATETIME columns itself and throws on text it
    ' can't parse (e.g. yyyy/MM/dd), so that text is read as it is.
    Private Function RawValue(r As SqliteDataReader, i As Integer) As Object
        If r.IsDBNull(i) Then Return Nothing
        Try
            Return r.GetValue(i)
        Catch ex As FormatException
            Return r.GetString(i)
        End Try
    End Function

    Private Function ToDate(v As Object) As Date
        If TypeOf v Is Date Then Return CDate(v)
        Dim s = Convert.ToString(v, CultureInfo.InvariantCulture).Trim(), d As Date
        If Date.TryParseExact(s, DateFormats, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
        Throw New FormatException("Conversion failed when converting date and/or time from character string '" & s & "'.")
    End Function

    Private Sub Done(w As BinaryWriter, status As Integer, curCmd As Integer, count As Long)
        w.Write(CByte(&HFD)) : w.Write(CUShort(status)) : w.Write(CUShort(curCmd)) : w.Write(count)
    End Sub

    Private Sub ErrorToken(w As BinaryWriter, number As Integer, severity As Byte, msg As String)
        Dim server = "SqlServerStandIn"
        w.Write(CByte(&HAA)) : w.Write(CUShort(14 + (msg.Length + server.Length) * 2))
        w.Write(number) : w.Write(CByte(1)) : w.Write(severity)
        w.Write(CUShort(msg.Length)) : w.Write(Encoding.Unicode.GetBytes(msg))
        WriteBVarChar(w, server) : WriteBVarChar(w, "") : w.Write(1)
    End Sub

    Private Sub EnvChange(w As BinaryWriter, type As Byte, newValue As String, oldValue As String)
        w.Write(CByte(&HE3)) : w.Write(CUShort(3 + (newValue.Length + oldValue.Length) * 2)) : w.Write(type)
        WriteBVarChar(w, newValue) : WriteBVarChar(w, oldValue)
    End Sub

    Private Sub WriteBVarChar(w As BinaryWriter, s As String)
        w.Write(CByte(s.Length)) : w.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    ' One message, which may span several packets (the last has the EOM bit).
    Private Function ReadMessage(s As Stream, ByRef type As Byte) As Byte()
        Dim ms As New MemoryStream(), h(7) As Byte
        Do
            If Not ReadFull(s, h) Then Return Nothing
            type = h(0)
            Dim b(CInt(h(2)) * 256 + h(3) - 9) As Byte
            If Not ReadFull(s, b) Then Return Nothing
            ms.Write(b, 0, b.Length)
        Loop Until (h(1) And 1) = 1
        Return ms.ToArray()
    End Function

    Private Function ReadFull(s As Stream, b As Byte()) As Boolean
        Dim got = 0
        While got < b.Length
            Dim k = s.Read(b, got, b.Length - got)
            If k <= 0 Then Return False
            got += k
        End While
        Return True
    End Function

    ' Sends the reply (type 4) in packets of PacketSize bytes.
    Private Sub Send(s As Stream, w As BinaryWriter)
        Dim data = CType(w.BaseStream, MemoryStream).ToArray()
        Dim pos = 0, id = 1
        Do
            Dim n = Math.Min(PacketSize - 8, data.Length - pos)
            Dim p(n + 7) As Byte
            p(0) = 4 : p(1) = If(pos + n >= data.Length, CByte(1), CByte(0))
            p(2) = CByte((n + 8) >> 8) : p(3) = CByte((n + 8) And &HFF) : p(6) = CByte(id And &HFF)
            Array.Copy(data, pos, p, 8, n)
            s.Write(p, 0, p.Length)
            pos += n : id += 1
        Loop Until pos >= data.Length
    End Sub
End Module
