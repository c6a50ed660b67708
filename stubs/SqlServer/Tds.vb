' Stand-in for SQL Server (TDS over SQLite) for this project's runs and tests.
' This file is the TDS 7.4 side, as Mono's System.Data.SqlClient needs it: packets, PRELOGIN (no encryption),
' LOGIN7 (SQL logins and Windows sign-in), SQLBatch, RPC sp_executesql with typed parameters, and the result
' tokens (COLMETADATA, ROW, DONE*, RETURNSTATUS, ERROR, ENVCHANGE, LOGINACK).
Imports System.IO
Imports System.Net.Sockets
Imports System.Numerics
Imports System.Text
Imports System.Globalization

''' <summary>Builds a token stream (little-endian).</summary>
Friend Class TokenWriter
    Private ReadOnly ms As New MemoryStream()

    Sub U8(v As Integer)
        ms.WriteByte(CByte(v And &HFF))
    End Sub
    Sub U16(v As Integer)
        U8(v) : U8(v >> 8)
    End Sub
    Sub I32(v As Integer)
        Raw(BitConverter.GetBytes(v))
    End Sub
    Sub I64(v As Long)
        Raw(BitConverter.GetBytes(v))
    End Sub
    Sub Raw(b As Byte())
        ms.Write(b, 0, b.Length)
    End Sub
    Sub BVarChar(s As String)
        U8(s.Length) : Raw(Encoding.Unicode.GetBytes(s))
    End Sub
    Sub UsVarChar(s As String)
        U16(s.Length) : Raw(Encoding.Unicode.GetBytes(s))
    End Sub
    Function ToArray() As Byte()
        Return ms.ToArray()
    End Function
End Class

''' <summary>Reads a client message (little-endian).</summary>
Friend Class MsgReader
    Private ReadOnly d As Byte()
    Public Pos As Integer

    Sub New(data As Byte(), pos As Integer)
        d = data
        Me.Pos = pos
    End Sub
    ReadOnly Property AtEnd As Boolean
        Get
            Return Pos >= d.Length
        End Get
    End Property
    Function U8() As Integer
        Pos += 1
        Return d(Pos - 1)
    End Function
    Function U16() As Integer
        Pos += 2
        Return BitConverter.ToUInt16(d, Pos - 2)
    End Function
    Function I32() As Integer
        Pos += 4
        Return BitConverter.ToInt32(d, Pos - 4)
    End Function
    Function I64() As Long
        Pos += 8
        Return BitConverter.ToInt64(d, Pos - 8)
    End Function
    Function Bytes(n As Integer) As Byte()
        Dim b(n - 1) As Byte
        Array.Copy(d, Pos, b, 0, n)
        Pos += n
        Return b
    End Function
    Function UStr(chars As Integer) As String
        Return Encoding.Unicode.GetString(Bytes(chars * 2))
    End Function
    ''' <summary>A PLP value (varchar(max)/varbinary(max)): total length, chunks, zero terminator. Nothing for NULL.</summary>
    Function Plp() As Byte()
        Dim total = I64()
        If total = -1 Then Return Nothing
        Dim ms As New MemoryStream()
        Do
            Dim n = I32()
            If n = 0 Then Exit Do
            ms.Write(Bytes(n), 0, n)
        Loop
        Return ms.ToArray()
    End Function
End Class

Friend Class TdsSession
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    Private Const ServerName As String = "OFFICEAUTO"
    Private ReadOnly client As TcpClient
    Private ReadOnly stream As NetworkStream
    Private packetSize As Integer = 4096
    Private db As DbSession

    Sub New(c As TcpClient)
        client = c
        client.NoDelay = True
        stream = c.GetStream()
    End Sub

    Sub Run()
        Try
            Do
                Dim typ, status As Integer
                Dim data = ReadMessage(typ, status)
                If data Is Nothing Then Exit Do
                Select Case typ
                    Case &H12 : Send(Prelogin())
                    Case &H10 : Send(Login(data))
                    Case 1, 3, 14
                        Dim w As New TokenWriter
                        If (status And &H18) <> 0 Then
                            ' The reset is acknowledged and any open transaction is rolled back,
                            ' but nothing else is reset. SQL Server also drops the session's
                            ' temporary tables and restores its SET options and database context.
                            EnvChange(w, 18, Nothing, Nothing)   ' reset-connection acknowledged
                            db?.Rollback()                       ' a pooled connection's open transaction ends with the reset
                        End If
                        If typ = 14 Then
                            If db IsNot Nothing Then Transaction(w, data)
                            DoneToken(w, &HFD, 0, 0, 0)
                        ElseIf db Is Nothing Then
                            ErrorToken(w, New DbError(18456, "Login failed for user ''.", 14))
                            DoneToken(w, &HFD, 2, 0, 0)
                        ElseIf typ = 1 Then
                            Batch(w, data)
                        Else
                            Rpc(w, data)
                        End If
                        Send(w.ToArray())
                    Case 6
                        ' Attention is answered at once with the DONE attention flag. Requests are
                        ' read only after the previous reply has been sent, so a running batch is
                        ' never cancelled, unlike in SQL Server.
                        Dim w As New TokenWriter
                        DoneToken(w, &HFD, &H20, 0, 0)
                        Send(w.ToArray())
                    Case Else
                        Dim w As New TokenWriter
                        DoneToken(w, &HFD, 0, 0, 0)
                        Send(w.ToArray())
                End Select
            Loop
        Catch ex As IOException
        Catch ex As SocketException
        Catch ex As ObjectDisposedException
        Catch ex As Exception
            Console.Error.WriteLine("session ended: " & ex.ToString())
        Finally
            db?.Close()
            client.Close()
        End Try
    End Sub

    '--- framing

    Private Sub ReadExact(buf As Byte(), off As Integer, n As Integer)
        While n > 0
            Dim got = stream.Read(buf, off, n)
            If got <= 0 Then Throw New IOException("closed")
            off += got
            n -= got
        End While
    End Sub

    Private Function ReadMessage(ByRef typ As Integer, ByRef status As Integer) As Byte()
        Dim ms As New MemoryStream()
        Dim head(7) As Byte
        Do
            Try
                ReadExact(head, 0, 8)
            Catch ex As IOException
                Return Nothing
            End Try
            typ = head(0)
            Dim st = head(1)
            If ms.Length = 0 Then status = st
            Dim len = (CInt(head(2)) << 8) Or head(3)
            Dim body(len - 9) As Byte
            ReadExact(body, 0, len - 8)
            ms.Write(body, 0, body.Length)
            If (st And 1) <> 0 Then Exit Do
        Loop
        Return ms.ToArray()
    End Function

    Private Sub Send(payload As Byte())
        Dim chunk = packetSize - 8
        Dim off = 0
        Dim id As Byte = 1
        Do
            Dim n = Math.Min(chunk, payload.Length - off)
            Dim last = off + n >= payload.Length
            Dim pkt(n + 7) As Byte
            pkt(0) = 4
            pkt(1) = If(last, CByte(1), CByte(0))
            pkt(2) = CByte((n + 8) >> 8)
            pkt(3) = CByte((n + 8) And &HFF)
            ' Every packet carries SPID 51, so all sessions report the same SPID, where SQL Server
            ' gives each session its own.
            pkt(4) = 0 : pkt(5) = 51
            pkt(6) = id : pkt(7) = 0
            Array.Copy(payload, off, pkt, 8, n)
            stream.Write(pkt, 0, pkt.Length)
            off += n
            id = CByte((id + 1) And &HFF)
            If last Then Exit Do
        Loop
    End Sub

    '--- tokens

    Private Shared Sub EnvChange(w As TokenWriter, type As Integer, newValue As String, oldValue As String)
        Dim b As New TokenWriter
        b.U8(type)
        If type = 18 Then
            b.U8(0) : b.U8(0)
        Else
            b.BVarChar(newValue) : b.BVarChar(oldValue)
        End If
        Dim body = b.ToArray()
        w.U8(&HE3) : w.U16(body.Length) : w.Raw(body)
    End Sub

    ''' <summary>An ENVCHANGE whose values are bytes (B_VARBYTE), as the transaction descriptor is.</summary>
    Private Shared Sub EnvChangeBinary(w As TokenWriter, type As Integer, newValue As Byte(), oldValue As Byte())
        Dim b As New TokenWriter
        b.U8(type)
        b.U8(newValue.Length) : b.Raw(newValue)
        b.U8(oldValue.Length) : b.Raw(oldValue)
        Dim body = b.ToArray()
        w.U8(&HE3) : w.U16(body.Length) : w.Raw(body)
    End Sub

    Private Shared Sub DoneToken(w As TokenWriter, tok As Integer, status As Integer, curCmd As Integer, count As Long)
        w.U8(tok) : w.U16(status) : w.U16(curCmd) : w.I64(count)
    End Sub

    Private Shared Sub ErrorToken(w As TokenWriter, e As DbError)
        Dim b As New TokenWriter
        b.I32(e.Number) : b.U8(1) : b.U8(e.Cls)
        b.UsVarChar(e.Message) : b.BVarChar(ServerName) : b.BVarChar("") : b.I32(1)
        Dim body = b.ToArray()
        w.U8(&HAA) : w.U16(body.Length) : w.Raw(body)
    End Sub

    '--- PRELOGIN and LOGIN7

    Private Function Prelogin() As Byte()
        ' VERSION, ENCRYPTION = 2 (not supported, no TLS follows), INSTOPT, THREADID, MARS = 0
        Dim opts As New List(Of KeyValuePair(Of Integer, Byte()))
        opts.Add(New KeyValuePair(Of Integer, Byte())(0, {14, 0, 0, 0, 0, 0}))
        opts.Add(New KeyValuePair(Of Integer, Byte())(1, {2}))
        opts.Add(New KeyValuePair(Of Integer, Byte())(2, {0}))
        opts.Add(New KeyValuePair(Of Integer, Byte())(3, {}))
        opts.Add(New KeyValuePair(Of Integer, Byte())(4, {0}))
        Dim head As New List(Of Byte)
        Dim body As New List(Of Byte)
        Dim off = opts.Count * 5 + 1
        For Each o In opts
            head.Add(CByte(o.Key))
            head.Add(CByte((off + body.Count) >> 8)) : head.Add(CByte((off + body.Count) And &HFF))
            head.Add(CByte(o.Value.Length >> 8)) : head.Add(CByte(o.Value.Length And &HFF))
            body.AddRange(o.Value)
        Next
        head.Add(&HFF)
        head.AddRange(body)
        Return head.ToArray()
    End Function

    Private Function Login(d As Byte()) As Byte()
        Dim field = Function(at As Integer) As String
                        Dim o = BitConverter.ToUInt16(d, at)
                        Dim n = BitConverter.ToUInt16(d, at + 2)
                        Return Encoding.Unicode.GetString(d, o, n * 2)
                    End Function
        Dim requested = BitConverter.ToInt32(d, 8)
        Dim integrated = (d(25) And &H80) <> 0
        Dim user = field(40)
        Dim pwo = BitConverter.ToUInt16(d, 44)
        Dim pwn = BitConverter.ToUInt16(d, 46)
        Dim pw(pwn * 2 - 1) As Byte
        For k = 0 To pw.Length - 1
            Dim b = d(pwo + k) Xor &HA5
            pw(k) = CByte(((b << 4) Or (b >> 4)) And &HFF)
        Next
        Dim password = Encoding.Unicode.GetString(pw)
        Dim database = field(68)
        ' An empty database name falls back to master, not to the login's default database as in
        ' SQL Server, since sys_logins keeps only a name and a password.
        If database = "" Then database = "master"

        Dim w As New TokenWriter
        Dim fail As DbError = Nothing
        If integrated Then
            ' Windows sign-in: the Kerberos ticket was good enough for the client to send it; the caller is the
            ' machine's administrator. No SSPI reply token is ever sent or waited for.
            user = "BUILTIN\Administrator"
        ElseIf Not Engine.CheckLogin(user, password) Then
            fail = New DbError(18456, "Login failed for user '" & user & "'.", 14)
        End If
        If fail Is Nothing AndAlso Not Engine.CatalogExists(database) Then
            ErrorToken(w, New DbError(4060, "Cannot open database """ & database & """ requested by the login. The login failed.", 11))
            fail = New DbError(18456, "Login failed for user '" & user & "'.", 14)
        End If
        If fail IsNot Nothing Then
            Console.Error.WriteLine("login refused: " & fail.Message)
            ErrorToken(w, fail)
            DoneToken(w, &HFD, 2, 0, 0)
            Return w.ToArray()
        End If

        db?.Close()
        db = New DbSession(database, user)
        If requested >= 512 AndAlso requested <= 32767 Then packetSize = requested
        EnvChange(w, 1, database, "master")
        EnvChange(w, 4, packetSize.ToString(), "4096")
        Dim coll As New TokenWriter
        coll.U8(7) : coll.U8(5) : coll.Raw(Collation) : coll.U8(0)
        Dim cb = coll.ToArray()
        w.U8(&HE3) : w.U16(cb.Length) : w.Raw(cb)
        Dim ack As New TokenWriter
        ack.U8(1) : ack.Raw({&H74, 0, 0, 4}) : ack.BVarChar("Microsoft SQL Server") : ack.Raw({14, 0, 12, 0})
        Dim ab = ack.ToArray()
        w.U8(&HAD) : w.U16(ab.Length) : w.Raw(ab)
        DoneToken(w, &HFD, 0, 0, 0)
        Return w.ToArray()
    End Function

    '--- requests

    Private Shared Function SkipAllHeaders(d As Byte()) As Integer
        If d.Length >= 4 Then
            Dim total = BitConverter.ToInt32(d, 0)
            If total >= 4 AndAlso total <= d.Length Then Return total
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Transaction manager request: begin (5), commit (7) or rollback (8) of the session's one local transaction,
    ''' answered with the ENVCHANGE that carries its 8-byte descriptor.
    ''' </summary>
    Private Sub Transaction(w As TokenWriter, d As Byte())
        Dim rd As New MsgReader(d, SkipAllHeaders(d))
        Dim request = rd.U16()
        Dim descriptor = BitConverter.GetBytes(1L)
        Select Case request
            Case 5
                db.Begin()
                EnvChangeBinary(w, 8, descriptor, {})
            Case 7, 8
                If request = 7 Then db.Commit() Else db.Rollback()
                EnvChangeBinary(w, If(request = 7, 9, 10), {}, descriptor)
        End Select
    End Sub

    Private Sub Batch(w As TokenWriter, d As Byte())
        Dim skip = SkipAllHeaders(d)
        Dim sql = Encoding.Unicode.GetString(d, skip, d.Length - skip)
        Dim results = db.Execute(sql, New Dictionary(Of String, Object))
        If results.Count = 0 Then
            DoneToken(w, &HFD, 0, 0, 0)
            Return
        End If
        For i = 0 To results.Count - 1
            Dim r = results(i)
            If r.Err IsNot Nothing Then
                ErrorToken(w, r.Err)
                DoneToken(w, &HFD, 2, 0, 0)
                Return
            End If
            WriteRows(w, r)
            Dim st = If(r.Count >= 0, &H10, 0) Or If(i < results.Count - 1, 1, 0)
            DoneToken(w, &HFD, st, r.CurCmd, Math.Max(r.Count, 0))
        Next
    End Sub

    Private Sub Rpc(w As TokenWriter, d As Byte())
        Dim rd As New MsgReader(d, SkipAllHeaders(d))
        Dim nameLen = rd.U16()
        Dim proc As String
        If nameLen = &HFFFF Then
            Dim id = rd.U16()
            proc = If(id = 10, "sp_executesql", "proc#" & id)
        Else
            proc = rd.UStr(nameLen)
        End If
        rd.U16()   ' option flags
        Dim values As New List(Of KeyValuePair(Of String, Object))
        While Not rd.AtEnd
            Dim pn = rd.UStr(rd.U8())
            ' The status flags are dropped, so OUTPUT parameters never come back in RETURNVALUE
            ' tokens as SQL Server sends them.
            rd.U8()   ' status flags
            values.Add(New KeyValuePair(Of String, Object)(pn.ToLowerInvariant(), ReadValue(rd)))
        End While
        Dim results As List(Of StmtResult)
        If proc.EndsWith("sp_executesql", StringComparison.OrdinalIgnoreCase) AndAlso values.Count > 0 Then
            Dim pars As New Dictionary(Of String, Object)
            ' The parameter declarations in the second value are skipped. Passed values are bound
            ' whether declared or not and keep the type they arrived with, where SQL Server checks
            ' and converts them against the declaration.
            For Each kv In values.Skip(2)
                pars(kv.Key) = kv.Value
            Next
            results = db.Execute(CStr(values(0).Value), pars)
        Else
            ' Any other procedure called by RPC: run it as EXEC with its string arguments.
            Dim args = String.Join(", ", values.Select(Function(kv) "'" & CStr(kv.Value).Replace("'", "''") & "'"))
            results = db.Execute("EXEC " & proc & " " & args, New Dictionary(Of String, Object))
        End If
        For Each r In results
            If r.Err IsNot Nothing Then
                ErrorToken(w, r.Err)
                DoneToken(w, &HFE, 2, &HE0, 0)
                Return
            End If
            WriteRows(w, r)
            DoneToken(w, &HFF, If(r.Count >= 0, &H10, 0) Or 1, r.CurCmd, Math.Max(r.Count, 0))
        Next
        w.U8(&H79) : w.I32(0)
        DoneToken(w, &HFE, 0, &HE0, 0)
    End Sub

    ''' <summary>One RPC parameter: TYPE_INFO then value, for the types the client sends.</summary>
    Private Shared Function ReadValue(rd As MsgReader) As Object
        Dim t = rd.U8()
        Select Case t
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24   ' INTN BITN FLTN MONEYN DATETIMN GUID
                rd.U8()
                Dim n = rd.U8()
                If n = 0 Then Return Nothing
                Dim b = rd.Bytes(n)
                Return FixedValue(t, b)
            Case &H30, &H32 : Return CLng(rd.U8())
            Case &H34 : Return CLng(BitConverter.ToInt16(rd.Bytes(2), 0))
            Case &H38 : Return CLng(rd.I32())
            Case &H7F : Return rd.I64()
            Case &H3E : Return BitConverter.ToDouble(rd.Bytes(8), 0)
            Case &H3B : Return CDbl(BitConverter.ToSingle(rd.Bytes(4), 0))
            Case &H6A, &H6C   ' DECIMALN NUMERICN
                rd.U8()
                rd.U8()
                Dim scale = rd.U8()
                Dim n = rd.U8()
                If n = 0 Then Return Nothing
                Dim sign = rd.U8()
                Dim mag = New BigInteger(rd.Bytes(n - 1).Concat({CByte(0)}).ToArray())
                ' Decimal and numeric parameters become Double, so digits beyond a Double's
                ' precision are lost, where SQL Server keeps the exact value.
                Dim v = CDec(mag) / CDec(Math.Pow(10, scale))
                Return CDbl(If(sign = 0, -v, v))
            Case &HE7, &HEF, &HA7, &HAF   ' NVARCHAR NCHAR VARCHAR CHAR
                Dim maxLen = rd.U16()
                rd.Bytes(5)
                Dim b As Byte()
                If maxLen = &HFFFF Then
                    b = rd.Plp()
                Else
                    Dim n = rd.U16()
                    b = If(n = &HFFFF, Nothing, rd.Bytes(n))
                End If
                If b Is Nothing Then Return Nothing
                Return If(t = &HE7 OrElse t = &HEF, Encoding.Unicode.GetString(b), Encoding.Latin1.GetString(b))
            Case &HA5, &HAD   ' VARBINARY BINARY
                Dim maxLen = rd.U16()
                If maxLen = &HFFFF Then Return rd.Plp()
                Dim n = rd.U16()
                Return If(n = &HFFFF, Nothing, rd.Bytes(n))
            Case &H63, &H23, &H22   ' NTEXT TEXT IMAGE
                rd.I32()
                If t <> &H22 Then rd.Bytes(5)
                Dim n = rd.I32()
                If n = -1 Then Return Nothing
                Dim b = rd.Bytes(n)
                If t = &H22 Then Return b
                Return If(t = &H63, Encoding.Unicode.GetString(b), Encoding.Latin1.GetString(b))
            Case &H28   ' DATE
                Dim n = rd.U8()
                If n = 0 Then Return Nothing
                Dim b = rd.Bytes(n)
                Return New DateTime(1, 1, 1).AddDays(b(0) Or (CInt(b(1)) << 8) Or (CInt(b(2)) << 16)).ToString("yyyy-MM-dd")
            Case &H29, &H2A, &H2B   ' TIME DATETIME2 DATETIMEOFFSET: kept as raw text of their bytes
                ' These values become hyphenated hex text, so they never compare or sort as times
                ' here, unlike in SQL Server.
                rd.U8()
                Dim n = rd.U8()
                If n = 0 Then Return Nothing
                Return BitConverter.ToString(rd.Bytes(n))
            Case Else
                ' This error is thrown while the RPC is still being read, outside Execute's
                ' handling. It reaches Run's last catch, and the connection is closed instead of
                ' the client receiving error 8016 as SQL Server sends it.
                Throw New DbError(8016, "The incoming tabular data stream (TDS) remote procedure call (RPC) protocol stream is incorrect. Parameter type 0x" & t.ToString("X2") & " is not supported here.")
        End Select
    End Function

    Private Shared Function FixedValue(t As Integer, b As Byte()) As Object
        Select Case t
            Case &H26, &H68
                Select Case b.Length
                    Case 1 : Return CLng(b(0))
                    Case 2 : Return CLng(BitConverter.ToInt16(b, 0))
                    Case 4 : Return CLng(BitConverter.ToInt32(b, 0))
                    Case Else : Return BitConverter.ToInt64(b, 0)
                End Select
            Case &H6D
                Return If(b.Length = 4, CDbl(BitConverter.ToSingle(b, 0)), BitConverter.ToDouble(b, 0))
            Case &H6E
                Dim v = If(b.Length = 4, CLng(BitConverter.ToInt32(b, 0)), (CLng(BitConverter.ToInt32(b, 0)) << 32) Or BitConverter.ToUInt32(b, 4))
                Return v / 10000.0
            Case &H6F
                Dim days = BitConverter.ToInt32(b, 0)
                Dim ticks = If(b.Length = 8, BitConverter.ToUInt32(b, 4) / 300.0, 0)
                If b.Length = 4 Then
                    days = BitConverter.ToUInt16(b, 0)
                    ticks = BitConverter.ToUInt16(b, 2) * 60.0
                End If
                Return New DateTime(1900, 1, 1).AddDays(days).AddSeconds(ticks).ToString("yyyy-MM-dd HH:mm:ss.fff")
            Case Else
                Return New Guid(b).ToString()
        End Select
    End Function

    '--- results

    Private Enum Kind
        Int
        BigInt
        Num
        Float
        Bit
        Str
        StrMax
        Bin
    End Enum

    Private Shared Function ToLong(v As Object, ByRef ok As Boolean) As Long
        ok = True
        If TypeOf v Is Long Then Return CLng(v)
        Dim d As Double
        If TypeOf v Is Double Then
            d = CDbl(v)
        ElseIf TypeOf v Is String AndAlso Double.TryParse(CStr(v).Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, d) Then
        Else
            ok = False
            Return 0
        End If
        If d <> Math.Floor(d) OrElse Math.Abs(d) > 9.0E+18 Then
            ok = False
            Return 0
        End If
        Return CLng(d)
    End Function

    Private Shared Function ToText(v As Object) As String
        If TypeOf v Is String Then Return CStr(v)
        If TypeOf v Is Byte() Then Return Encoding.UTF8.GetString(CType(v, Byte()))
        If TypeOf v Is Double Then Return CDbl(v).ToString("R", CultureInfo.InvariantCulture)
        Return Convert.ToString(v, CultureInfo.InvariantCulture)
    End Function

    Private Shared Function ColumnKind(typeName As String, values As IEnumerable(Of Object)) As Kind
        Dim t = If(typeName, "").ToLowerInvariant()
        Dim nonNull = values.Where(Function(v) v IsNot Nothing).ToList()
        Dim ok As Boolean
        If t = "" OrElse t.Contains("char") OrElse t.Contains("text") OrElse t.Contains("clob") Then
            ' Every text column is reported as nvarchar, whatever its declared type and length:
            ' nvarchar(4000) unless a value in this result is longer, then nvarchar(max). The same
            ' column can therefore change type between results.
            Return If(nonNull.Any(Function(v) ToText(v).Length > 4000), Kind.StrMax, Kind.Str)
        End If
        If t.Contains("binary") OrElse t.Contains("image") OrElse t.Contains("blob") Then Return Kind.Bin
        If t.Contains("int") Then
            Return If(nonNull.Any(Function(v)
                                      Dim x = ToLong(v, ok)
                                      Return ok AndAlso (x > Integer.MaxValue OrElse x < Integer.MinValue)
                                  End Function), Kind.BigInt, Kind.Int)
        End If
        If t.Contains("numeric") OrElse t.Contains("decimal") Then
            ' A decimal column is reported as float when any returned Double has a fraction, and
            ' as numeric(18,0) otherwise. SQL Server reports the declared precision and scale.
            Return If(nonNull.Any(Function(v) TypeOf v Is Double AndAlso CDbl(v) <> Math.Floor(CDbl(v))), Kind.Float, Kind.Num)
        End If
        If t.Contains("bit") Then Return Kind.Bit
        If t.Contains("real") OrElse t.Contains("floa") OrElse t.Contains("doub") Then Return Kind.Float
        Return Kind.Str
    End Function

    Private Shared Sub WriteRows(w As TokenWriter, r As StmtResult)
        If r.Columns Is Nothing Then Return
        Dim n = r.Columns.Count
        Dim kinds(n - 1) As Kind
        For k = 0 To n - 1
            Dim col = k
            kinds(k) = ColumnKind(r.Types(k), r.Rows.Select(Function(row) row(col)))
        Next
        w.U8(&H81) : w.U16(n)
        For k = 0 To n - 1
            ' Every column is marked nullable, whatever the table declares.
            w.I32(0) : w.U16(1)   ' user type, flags: nullable
            Select Case kinds(k)
                Case Kind.Int : w.U8(&H26) : w.U8(4)
                Case Kind.BigInt : w.U8(&H26) : w.U8(8)
                Case Kind.Num : w.U8(&H6C) : w.U8(9) : w.U8(18) : w.U8(0)
                Case Kind.Float : w.U8(&H6D) : w.U8(8)
                Case Kind.Bit : w.U8(&H68) : w.U8(1)
                Case Kind.Str : w.U8(&HE7) : w.U16(8000) : w.Raw(Collation)
                Case Kind.StrMax : w.U8(&HE7) : w.U16(&HFFFF) : w.Raw(Collation)
                ' All binary columns, whatever their declared length, go out as varbinary(max).
                Case Kind.Bin : w.U8(&HA5) : w.U16(&HFFFF)
            End Select
            w.BVarChar(r.Columns(k))
        Next
        For Each row In r.Rows
            w.U8(&HD1)
            For k = 0 To n - 1
                Dim v = row(k)
                Dim ok = v IsNot Nothing
                Select Case kinds(k)
                    Case Kind.Int, Kind.BigInt, Kind.Bit
                        Dim x = If(ok, ToLong(v, ok), 0)
                        ' A stored value that is not a whole number in range, such as text that
                        ' SQLite kept in an integer column, is sent as NULL; SQL Server could not
                        ' hold such a value in that column.
                        If Not ok Then
                            w.U8(0)
                        ElseIf kinds(k) = Kind.Int Then
                            w.U8(4) : w.I32(CInt(x))
                        ElseIf kinds(k) = Kind.BigInt Then
                            w.U8(8) : w.I64(x)
                        Else
                            w.U8(1) : w.U8(If(x <> 0, 1, 0))
                        End If
                    Case Kind.Num
                        Dim x = If(ok, ToLong(v, ok), 0)
                        If Not ok OrElse Math.Abs(x) > 999999999999999999L Then
                            w.U8(0)
                        Else
                            w.U8(9) : w.U8(If(x < 0, 0, 1)) : w.I64(Math.Abs(x))
                        End If
                    Case Kind.Float
                        Dim d As Double
                        If ok AndAlso Not Double.TryParse(ToText(v), NumberStyles.Float, CultureInfo.InvariantCulture, d) Then ok = False
                        If ok Then
                            w.U8(8) : w.Raw(BitConverter.GetBytes(d))
                        Else
                            w.U8(0)
                        End If
                    Case Kind.Str
                        If Not ok Then
                            w.U16(&HFFFF)
                        Else
                            Dim b = Encoding.Unicode.GetBytes(ToText(v))
                            w.U16(b.Length) : w.Raw(b)
                        End If
                    Case Kind.StrMax, Kind.Bin
                        If Not ok Then
                            w.I64(-1)
                        Else
                            Dim b = If(kinds(k) = Kind.Bin,
                                       If(TypeOf v Is Byte(), CType(v, Byte()), Encoding.Unicode.GetBytes(ToText(v))),
                                       Encoding.Unicode.GetBytes(ToText(v)))
                            w.I64(b.Length)
                            If b.Length > 0 Then
                                w.I32(b.Length) : w.Raw(b)
                            End If
                            w.I32(0)
                        End If
                End Select
            Next
        Next
    End Sub
End Class
