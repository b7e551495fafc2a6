' Stand-in for SQL Server, for this program's runs and tests: the TDS 7.4 side that Mono's SqlClient speaks.

''' <summary>Listens on 127.0.0.1 and serves each TCP connection as one session on its own thread.</summary>
Public Class TdsServer
    Private ReadOnly listener As TcpListener
    Private ReadOnly engine As TsqlEngine
    Private ReadOnly clients As New List(Of TcpClient)
    Private boundPort As Integer

    Public Sub New(port As Integer, dataFolder As String)
        ' Binds only the loopback address, so unlike SQL Server no other machine can connect.
        listener = New TcpListener(IPAddress.Loopback, port)
        engine = New TsqlEngine(dataFolder)
    End Sub

    Public ReadOnly Property Port As Integer
        Get
            Return boundPort
        End Get
    End Property

    Public Sub Start()
        listener.Start()
        boundPort = CType(listener.LocalEndpoint, IPEndPoint).Port
        Dim accepter As New Thread(AddressOf AcceptAll) With {.IsBackground = True}
        accepter.Start()
    End Sub

    Public Sub [Stop]()
        listener.Stop()
        SyncLock clients
            For Each c In clients
                c.Close()
            Next
            clients.Clear()
        End SyncLock
        engine.Close()
    End Sub

    Private Sub AcceptAll()
        Try
            Do
                Dim c = listener.AcceptTcpClient()
                c.NoDelay = True
                SyncLock clients
                    clients.Add(c)
                End SyncLock
                Dim worker As New Thread(Sub() Serve(c)) With {.IsBackground = True}
                worker.Start()
            Loop
        Catch ex As SocketException
        Catch ex As ObjectDisposedException
        End Try
    End Sub

    Private Sub Serve(c As TcpClient)
        Try
            Dim session As New TdsSession(c.GetStream(), engine)
            session.Run()
        Catch ex As Exception
            ' The client went away or the server is stopping: the session just ends.
        Finally
            c.Close()
            SyncLock clients
                clients.Remove(c)
            End SyncLock
        End Try
    End Sub
End Class

''' <summary>One client connection: reads TDS messages, answers PRELOGIN, LOGIN7, SQL_BATCH and RPC.</summary>
Friend Class TdsSession
    Private Shared ReadOnly Collation As Byte() = {&H4, &H8, &HD0, &H0, &H0} ' Chinese_PRC_CI_AS
    Private ReadOnly st As Stream
    Private ReadOnly engine As TsqlEngine
    Private packetSize As Integer = 4096
    Private loginDb As String, db As String
    Private tran As SqliteTransaction, tranId As Long

    Public Sub New(st As Stream, engine As TsqlEngine)
        Me.st = st
        Me.engine = engine
    End Sub

    Public Sub Run()
        Try
            Do
                Dim type As Byte, reset As Boolean
                Dim msg = ReadMessage(type, reset)
                If msg Is Nothing Then Return
                If reset Then
                    ' A connection taken again from the pool starts afresh: its database, and no transaction.
                    db = loginDb
                    If tran IsNot Nothing Then engine.Finish(tran, False)
                    tran = Nothing
                End If
                Select Case type
                    Case &H12 : Send(Prelogin())
                    Case &H10 : If Not Login(msg) Then Return
                    Case &H1
                        Dim start = Headers(msg)
                        Send(Results(engine.Execute(db, Encoding.Unicode.GetString(msg, start, msg.Length - start), Nothing, tran)))
                    Case &H3 : Send(Results(Rpc(msg)))
                    ' Attention gets a DONE with the attention bit but cancels nothing. Messages
                    ' are read one at a time, so any earlier batch has already finished, whereas
                    ' SQL Server stops the batch that is running.
                    Case &H6
                        Dim b As New Buf
                        Done(b, &H20, 0)
                        Send(b)
                    Case &HE : Send(Transact(msg))
                    Case Else : Send(Results(Failed(New TsqlError(0, "Unsupported TDS message type " & type & "."))))
                End Select
            Loop
        Finally
            If tran IsNot Nothing Then engine.Finish(tran, False)
        End Try
    End Sub

    ''' <summary>TRANSACTION MANAGER requests: 5 begins a transaction, 7 commits it, 8 rolls it back.</summary>
    Private Function Transact(m As Byte()) As Buf
        Dim request = New Rd(m, Headers(m)).U16(), b As New Buf
        Try
            Select Case request
                Case 5
                    If tran Is Nothing Then tran = engine.Begin(db)
                    tranId += 1
                    EnvChange(b, 8, New Byte() {8}.Concat(BitConverter.GetBytes(tranId)).ToArray(), {0})
                Case 7, 8
                    If tran IsNot Nothing Then engine.Finish(tran, request = 7)
                    tran = Nothing
                    EnvChange(b, If(request = 7, 9, 10), {0}, New Byte() {8}.Concat(BitConverter.GetBytes(tranId)).ToArray())
                ' Other transaction-manager requests, such as saving a savepoint, fail here, while
                ' SQL Server carries them out.
                Case Else : Return Results(Failed(New TsqlError(0, "Unsupported transaction request " & request & ".")))
            End Select
        Catch ex As SqliteException
            Return Results(Failed(New TsqlError(50000, ex.Message)))
        End Try
        Done(b, 0, 0)
        Return b
    End Function

    Private Function ReadMessage(ByRef type As Byte, ByRef reset As Boolean) As Byte()
        Dim ms As New MemoryStream, h(7) As Byte, first = True
        Do
            If Not Fill(h, 8) Then Return Nothing
            If first Then type = h(0) : reset = (h(1) And 8) <> 0 : first = False
            Dim len = (CInt(h(2)) << 8) Or h(3)
            Dim body(len - 9) As Byte
            If Not Fill(body, len - 8) Then Return Nothing
            ms.Write(body, 0, body.Length)
            If (h(1) And 1) <> 0 Then Return ms.ToArray()
        Loop
    End Function

    Private Function Fill(buf As Byte(), n As Integer) As Boolean
        Dim got = 0
        While got < n
            Dim k = st.Read(buf, got, n - got)
            If k <= 0 Then Return False
            got += k
        End While
        Return True
    End Function

    Private Sub Send(b As Buf)
        Dim data = b.ToArray(), pos = 0, id = 1
        Do
            Dim n = Math.Min(packetSize - 8, data.Length - pos)
            Dim last = pos + n >= data.Length
            Dim pkt(n + 7) As Byte
            pkt(0) = 4 : pkt(1) = CByte(If(last, 1, 0)) : pkt(2) = CByte((n + 8) >> 8) : pkt(3) = CByte((n + 8) And 255)
            ' Every packet carries SPID 51, so all sessions report the same id, while SQL Server
            ' gives each connection its own.
            pkt(5) = 51 : pkt(6) = CByte(id And 255)
            Array.Copy(data, pos, pkt, 8, n)
            st.Write(pkt, 0, pkt.Length)
            pos += n : id += 1
            If last Then Return
        Loop
    End Sub

    Private Function Prelogin() As Buf
        ' Options VERSION, ENCRYPTION (02: not supported, so no TLS), INSTOPT, THREADID (empty), MARS.
        Dim b As New Buf
        b.Raw({0, 0, 26, 0, 6, 1, 0, 32, 0, 1, 2, 0, 33, 0, 1, 3, 0, 34, 0, 0, 4, 0, 34, 0, 1, &HFF})
        b.Raw({15, 0, 7, &HD0, 0, 0, 2, 0, 0})
        Return b
    End Function

    ''' <summary>
    ''' Only the packet size, the database name and the user name (for the error text) are read from
    ''' LOGIN7. The password is never checked, so any login to an existing database succeeds, unlike
    ''' on SQL Server.
    ''' </summary>
    Private Function Login(m As Byte()) As Boolean
        Dim field = Function(off As Integer) Encoding.Unicode.GetString(m, BitConverter.ToUInt16(m, off), BitConverter.ToUInt16(m, off + 2) * 2)
        packetSize = Math.Max(512, Math.Min(32767, BitConverter.ToInt32(m, 8)))
        loginDb = field(68)
        If loginDb = "" Then loginDb = "master"
        Dim b As New Buf
        If Not engine.Exists(loginDb) Then
            ErrorToken(b, 4060, 11, "Cannot open database """ & loginDb & """ requested by the login. The login failed.")
            ErrorToken(b, 18456, 14, "Login failed for user '" & field(40) & "'.")
            Done(b, 2, 0)
            Send(b)
            Return False
        End If
        db = loginDb
        EnvChange(b, 1, Buf.BVarBytes(db), Buf.BVarBytes("master"))
        ' Language and collation are fixed values, whatever the client asks for, where SQL Server
        ' reports its configured ones.
        EnvChange(b, 2, Buf.BVarBytes("简体中文"), {0})
        EnvChange(b, 7, New Byte() {5}.Concat(Collation).ToArray(), {0})
        Dim ack As New Buf
        ack.B(1) : ack.Raw({&H74, 0, 0, 4}) : ack.BVar("SQL Server stand-in") : ack.Raw({15, 0, 7, &HD0})
        b.Token(&HAD, ack)
        EnvChange(b, 4, Buf.BVarBytes(CStr(packetSize)), Buf.BVarBytes(CStr(packetSize)))
        Done(b, 0, 0)
        Send(b)
        Return True
    End Function

    Private Shared Function Headers(m As Byte()) As Integer
        ' ALL_HEADERS: its first DWORD is its own total length.
        Dim n = If(m.Length >= 4, BitConverter.ToInt32(m, 0), 0)
        Return If(n >= 4 AndAlso n <= m.Length, n, 0)
    End Function

    Private Function Rpc(m As Byte()) As List(Of Outcome)
        Try
            Dim r As New Rd(m, Headers(m))
            Dim nameLen = r.U16(), proc As String
            If nameLen = &HFFFF Then proc = If(r.U16() = 10, "sp_executesql", "#proc") Else proc = r.Uni(nameLen)
            r.U16() ' option flags
            Dim names As New List(Of String), values As New List(Of Object)
            While r.p < m.Length AndAlso m(r.p) <> &HFF AndAlso m(r.p) <> &H80
                names.Add(r.Uni(r.B()).ToLowerInvariant())
                ' The status byte is dropped, so output parameters never come back as return
                ' values, unlike on SQL Server.
                r.B() ' status
                values.Add(ReadValue(r))
            End While
            ' Only sp_executesql runs. Any other procedure, by name or by id, fails with 2812
            ' here, whereas SQL Server would execute it.
            If Not proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) OrElse values.Count = 0 Then
                Return Failed(New TsqlError(2812, "Could not find stored procedure '" & proc & "'."))
            End If
            Dim ps As New Dictionary(Of String, Object)
            ' The declaration string in values(1) is skipped unchecked, while sp_executesql on SQL
            ' Server checks the supplied parameters against it.
            For k = 2 To values.Count - 1
                ps(names(k)) = values(k)
            Next
            Return engine.Execute(db, CStr(values(0)), ps, tran)
        Catch ex As TsqlError
            Return Failed(ex)
        End Try
    End Function

    Private Shared Function ReadValue(r As Rd) As Object
        Dim t = r.B()
        Select Case t
            Case &H26, &H6D, &H68, &H6F, &H6E, &H24, &H6A, &H6C
                r.B()
                Dim scale = 0
                If t = &H6A OrElse t = &H6C Then r.B() : scale = r.B()
                Dim n = r.B()
                If n = 0 Then Return DBNull.Value
                Dim v = r.Bytes(n)
                Select Case t
                    Case &H26
                        If n = 8 Then Return BitConverter.ToInt64(v, 0)
                        If n = 4 Then Return BitConverter.ToInt32(v, 0)
                        Return If(n = 2, CInt(BitConverter.ToInt16(v, 0)), CInt(v(0)))
                    Case &H6D : Return If(n = 4, CDbl(BitConverter.ToSingle(v, 0)), BitConverter.ToDouble(v, 0))
                    Case &H68 : Return v(0) <> 0
                    Case &H6F : Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(v, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(v, 4) / 0.3))
                    Case &H6E
                        If n = 4 Then Return BitConverter.ToInt32(v, 0) / 10000D
                        Return ((CLng(BitConverter.ToInt32(v, 0)) << 32) Or CLng(BitConverter.ToUInt32(v, 4))) / 10000D
                    Case &H24 : Return New Guid(v)
                    Case Else
                        Dim mag(15) As Byte
                        Array.Copy(v, 1, mag, 0, n - 1)
                        Return New Decimal(BitConverter.ToInt32(mag, 0), BitConverter.ToInt32(mag, 4), BitConverter.ToInt32(mag, 8), v(0) = 0, CByte(scale))
                End Select
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD
                Dim max = r.U16()
                If t <> &HA5 AndAlso t <> &HAD Then r.Bytes(5)
                Dim b As Byte()
                If max = &HFFFF Then
                    b = r.Plp()
                Else
                    Dim n = r.U16()
                    b = If(n = &HFFFF, Nothing, r.Bytes(n))
                End If
                If b Is Nothing Then Return DBNull.Value
                If t = &HE7 OrElse t = &HEF Then Return Encoding.Unicode.GetString(b)
                Return If(t = &HA7 OrElse t = &HAF, Gbk.GetString(b), CObj(b))
            Case &H63, &H23
                r.I32() : r.Bytes(5)
                Dim n = r.I32()
                If n = -1 Then Return DBNull.Value
                Return If(t = &H63, Encoding.Unicode, Gbk).GetString(r.Bytes(n))
        End Select
        ' Parameters of types not handled above, such as date, time or datetime2, fail with 8016
        ' here, while SQL Server accepts them.
        Throw New TsqlError(8016, "The incoming RPC request has an unsupported parameter type 0x" & t.ToString("X2") & ".")
    End Function

    Private Shared Function Failed(e As TsqlError) As List(Of Outcome)
        Return New List(Of Outcome) From {New Outcome With {.Err = e}}
    End Function

    Private Shared Function Results(list As List(Of Outcome)) As Buf
        Dim b As New Buf
        If list.Count = 0 Then Done(b, 0, 0)
        For k = 0 To list.Count - 1
            Dim o = list(k), more = If(k < list.Count - 1, 1, 0)
            If o.Err IsNot Nothing Then
                ErrorToken(b, o.Err.Number, 16, o.Err.Message)
                Done(b, 2 Or more, 0)
            ElseIf o.Cols IsNot Nothing Then
                b.B(&H81) : b.U16(o.Cols.Count)
                For Each c In o.Cols
                    b.I32(0) : b.U16(9) : TypeInfo(b, c) : b.BVar(c.Name)
                Next
                For Each row In o.Rows
                    b.B(&HD1)
                    For i = 0 To o.Cols.Count - 1
                        WriteValue(b, o.Cols(i), row(i))
                    Next
                Next
                Done(b, &H10 Or more, o.Rows.Count)
            Else
                Done(b, If(o.Count >= 0, &H10, 0) Or more, Math.Max(o.Count, 0))
            End If
        Next
        Return b
    End Function

    Private Shared Sub TypeInfo(b As Buf, c As Col)
        Select Case c.Kind
            Case "nchar", "nvarchar" : b.B(If(c.Kind = "nchar", &HEF, &HE7)) : b.U16(c.Size * 2) : b.Raw(Collation)
            Case "max" : b.B(&HE7) : b.U16(&HFFFF) : b.Raw(Collation)
            Case "int" : b.B(&H26) : b.B(4)
            Case "bigint" : b.B(&H26) : b.B(8)
            Case "float" : b.B(&H6D) : b.B(8)
            Case "datetime" : b.B(&H6F) : b.B(8)
            Case "money" : b.B(&H6E) : b.B(8)
            Case "bit" : b.B(&H68) : b.B(1)
            Case "decimal" : b.B(&H6C) : b.B(DecLen(c.Prec)) : b.B(c.Prec) : b.B(c.Scale)
        End Select
    End Sub

    Private Shared Function DecLen(prec As Integer) As Integer
        Return If(prec <= 9, 5, If(prec <= 19, 9, If(prec <= 28, 13, 17)))
    End Function

    Private Shared Sub WriteValue(b As Buf, c As Col, v As Object)
        Dim null = v Is Nothing OrElse IsDBNull(v)
        Select Case c.Kind
            Case "nchar", "nvarchar"
                If null Then b.U16(&HFFFF) : Return
                Dim s = Encoding.Unicode.GetBytes(CStr(v))
                b.U16(s.Length) : b.Raw(s)
            Case "max"
                If null Then b.I64(-1) : Return
                Dim s = Encoding.Unicode.GetBytes(CStr(v))
                b.I64(s.Length)
                If s.Length > 0 Then b.I32(s.Length) : b.Raw(s)
                b.I32(0)
            Case Else
                If null Then b.B(0) : Return
                Select Case c.Kind
                    Case "int" : b.B(4) : b.I32(CInt(v))
                    Case "bigint" : b.B(8) : b.I64(CLng(v))
                    Case "float" : b.B(8) : b.Raw(BitConverter.GetBytes(CDbl(v)))
                    Case "bit" : b.B(1) : b.B(If(CBool(v), 1, 0))
                    Case "datetime"
                        Dim d = CDate(v), days = (d.Date - New DateTime(1900, 1, 1)).Days
                        Dim ticks = CLng(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3))
                        If ticks >= 25920000 Then days += 1 : ticks = 0
                        b.B(8) : b.I32(days) : b.Raw(BitConverter.GetBytes(CUInt(ticks)))
                    Case "money"
                        Dim m = CLng(Decimal.Round(CDec(v) * 10000D))
                        b.B(8) : b.I32(CInt(m >> 32)) : b.Raw(BitConverter.GetBytes(CUInt(m And &HFFFFFFFFL)))
                    Case "decimal"
                        Dim d = Decimal.Round(CDec(v), c.Scale, MidpointRounding.AwayFromZero)
                        Dim bits = Decimal.GetBits(Decimal.Truncate(Math.Abs(d) * CDec(Math.Pow(10, c.Scale))))
                        Dim mag(15) As Byte
                        For k = 0 To 2
                            BitConverter.GetBytes(bits(k)).CopyTo(mag, k * 4)
                        Next
                        Dim len = DecLen(c.Prec)
                        b.B(len) : b.B(If(d < 0, 0, 1)) : b.Write(mag, 0, len - 1)
                End Select
        End Select
    End Sub

    Private Shared Sub Done(b As Buf, status As Integer, count As Long)
        b.B(&HFD) : b.U16(status) : b.U16(0) : b.I64(count)
    End Sub

    Private Shared Sub ErrorToken(b As Buf, number As Integer, cls As Integer, msg As String)
        Dim e As New Buf
        e.I32(number) : e.B(1) : e.B(cls) : e.U16(msg.Length) : e.Uni(msg) : e.BVar("SqlServer") : e.BVar("") : e.I32(1)
        b.Token(&HAA, e)
    End Sub

    Private Shared Sub EnvChange(b As Buf, type As Integer, newValue As Byte(), oldValue As Byte())
        Dim e As New Buf
        e.B(type) : e.Raw(newValue) : e.Raw(oldValue)
        b.Token(&HE3, e)
    End Sub
End Class

''' <summary>Little-endian token writer.</summary>
Friend Class Buf
    Inherits MemoryStream
    Public Sub B(v As Integer)
        WriteByte(CByte(v And 255))
    End Sub
    Public Sub U16(v As Integer)
        B(v) : B(v >> 8)
    End Sub
    Public Sub I32(v As Integer)
        Raw(BitConverter.GetBytes(v))
    End Sub
    Public Sub I64(v As Long)
        Raw(BitConverter.GetBytes(v))
    End Sub
    Public Sub Raw(v As Byte())
        Write(v, 0, v.Length)
    End Sub
    Public Sub Uni(s As String)
        Raw(Encoding.Unicode.GetBytes(s))
    End Sub
    Public Sub BVar(s As String)
        B(s.Length) : Uni(s)
    End Sub
    Public Sub Token(type As Integer, body As Buf)
        B(type) : U16(CInt(body.Length)) : Raw(body.ToArray())
    End Sub
    Public Shared Function BVarBytes(s As String) As Byte()
        Dim b As New Buf
        b.BVar(s)
        Return b.ToArray()
    End Function
End Class

''' <summary>Little-endian reader over one client message.</summary>
Friend Class Rd
    Private ReadOnly m As Byte()
    Public p As Integer
    Public Sub New(m As Byte(), start As Integer)
        Me.m = m : p = start
    End Sub
    Public Function Bytes(n As Integer) As Byte()
        If n < 0 OrElse p + n > m.Length Then Throw New TsqlError(0, "Malformed TDS message.")
        Dim r(n - 1) As Byte
        Array.Copy(m, p, r, 0, n)
        p += n
        Return r
    End Function
    Public Function B() As Integer
        Return Bytes(1)(0)
    End Function
    Public Function U16() As Integer
        Return BitConverter.ToUInt16(Bytes(2), 0)
    End Function
    Public Function I32() As Integer
        Return BitConverter.ToInt32(Bytes(4), 0)
    End Function
    Public Function Uni(chars As Integer) As String
        Return Encoding.Unicode.GetString(Bytes(chars * 2))
    End Function
    Public Function Plp() As Byte()
        If BitConverter.ToInt64(Bytes(8), 0) = -1 Then Return Nothing
        Dim ms As New MemoryStream
        Do
            Dim n = I32()
            If n = 0 Then Return ms.ToArray()
            ms.Write(Bytes(n), 0, n)
        Loop
    End Function
End Class
