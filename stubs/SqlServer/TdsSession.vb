' Stands in for Microsoft SQL Server's network side: one client connection speaking TDS 7.4
' (PRELOGIN without encryption, LOGIN7, SQL batch, RPC sp_executesql, transaction manager, attention),
' each batch run on PostgreSQL through Npgsql.
Imports System.IO
Imports System.Net.Sockets
Imports System.Numerics
Imports System.Text
Imports Npgsql
Imports NpgsqlTypes

Public Class TdsSession
    Private ReadOnly tcp As TcpClient
    Private ns As NetworkStream
    Private packetSize As Integer = 4096
    Private pg As NpgsqlConnection
    Private tranCount As Integer
    Private tranId As Long
    Private fmtOnly As Boolean
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Public Sub New(c As TcpClient)
        tcp = c
    End Sub

    Public Sub Run()
        Try
            ns = tcp.GetStream()
            Do
                Dim type, status As Integer
                Dim msg = ReadMessage(type, status)
                If msg Is Nothing Then Exit Do
                ' the client reuses a pooled connection: forget its transaction
                If (status And &H18) <> 0 Then
                    ' On a reset-connection flag only the open transaction and FMTONLY are
                    ' cleared; SQL Server's reset also drops temp tables and restores SET options,
                    ' which this stub does not track.
                    If (status And &H10) = 0 AndAlso tranCount > 0 Then Exec("rollback")
                    If (status And &H10) = 0 Then tranCount = 0
                    fmtOnly = False
                End If
                Select Case type
                    Case &H12 : Prelogin()
                    Case &H10 : Login(msg)
                    Case 1 : SqlBatch(msg)
                    Case 3 : Rpc(msg)
                    Case &HE : TransactionManager(msg)
                    ' Attention gets a DONE carrying the attention bit, but requests are read one
                    ' at a time, so a batch already running is never cancelled, unlike SQL Server.
                    Case 6
                        Dim w As New TdsBuf
                        w.Done(&HFD, &H20, 0, 0)
                        Send(w)
                End Select
            Loop
        Catch ex As IOException
        Catch ex As Exception
            Console.Error.WriteLine("session: " & ex.ToString())
        Finally
            Try
                If tranCount > 0 Then Exec("rollback")
            Catch
            End Try
            pg?.Dispose()
            tcp.Close()
        End Try
    End Sub

    ' ---- packets ----
    Private Function ReadMessage(ByRef type As Integer, ByRef status As Integer) As Byte()
        Dim ms As New MemoryStream, h(7) As Byte
        status = 0
        Do
            If Not ReadAll(h, 8) Then Return Nothing
            type = h(0) : status = status Or h(1)
            Dim len = (CInt(h(2)) << 8) Or h(3)
            Dim body(len - 9) As Byte
            If len > 8 AndAlso Not ReadAll(body, len - 8) Then Return Nothing
            ms.Write(body, 0, len - 8)
            If (h(1) And 1) <> 0 Then Exit Do
        Loop
        Return ms.ToArray()
    End Function

    Private Function ReadAll(b As Byte(), n As Integer) As Boolean
        Dim got = 0
        While got < n
            Dim r = ns.Read(b, got, n - got)
            If r <= 0 Then Return False
            got += r
        End While
        Return True
    End Function

    Private Sub Send(w As TdsBuf, Optional type As Byte = 4)
        Dim data = w.ToArray(), pos = 0, id As Byte = 1
        Do
            Dim n = Math.Min(packetSize - 8, data.Length - pos)
            Dim last = pos + n >= data.Length
            Dim p(n + 7) As Byte
            p(0) = type : p(1) = If(last, 1, 0)
            p(2) = CByte((n + 8) >> 8) : p(3) = CByte((n + 8) And &HFF)
            p(4) = 0 : p(5) = 51 : p(6) = id : p(7) = 0
            Buffer.BlockCopy(data, pos, p, 8, n)
            ns.Write(p, 0, p.Length)
            pos += n : id = CByte((id + 1) And &HFF)
            If last Then Exit Do
        Loop
    End Sub

    ' ---- login ----
    Private Sub Prelogin()
        ' options: VERSION, ENCRYPTION (not supported), INSTOPT, MARS
        Dim opts = {(0, New Byte() {15, 0, 7, &HD0, 0, 0}), (1, New Byte() {2}), (2, New Byte() {0}), (4, New Byte() {0})}
        Dim w As New TdsBuf
        Dim off = opts.Length * 5 + 1
        For Each o In opts
            w.U8(o.Item1) : w.U16BE(off) : w.U16BE(o.Item2.Length)
            off += o.Item2.Length
        Next
        w.U8(&HFF)
        For Each o In opts
            w.Bytes(o.Item2)
        Next
        Send(w)
    End Sub

    Private Sub Login(m As Byte())
        packetSize = Math.Max(512, Math.Min(32767, BitConverter.ToInt32(m, 8)))
        Dim dbOff = BitConverter.ToUInt16(m, 68), dbLen = BitConverter.ToUInt16(m, 70)
        ' The requested database name is only echoed in the ENVCHANGE reply; every session opens
        ' the one PgConn connection string, unlike SQL Server, which switches to the named
        ' database or fails the login.
        Dim db = If(dbLen > 0, Encoding.Unicode.GetString(m, dbOff, dbLen * 2), "master")
        Dim w As New TdsBuf
        Try
            ' The login's user name and password are not read; the login succeeds whenever
            ' PostgreSQL accepts PgConn, unlike SQL Server, which checks them.
            pg = New NpgsqlConnection(PgConn)
            pg.Open()
        Catch ex As Exception
            w.ErrorToken(18456, 14, "Login failed: " & ex.Message)
            w.Done(&HFD, 2, 0, 0)
            Send(w)
            Return
        End Try
        w.EnvChangeText(1, db, "master")
        w.U8(&HE3) : w.U16(1 + 1 + 5 + 1) : w.U8(7) : w.U8(5) : w.Bytes(Collation) : w.U8(0)
        Dim prog = "SqlServer stand-in"
        w.U8(&HAD) : w.U16(1 + 4 + 1 + prog.Length * 2 + 4)
        w.U8(1) : w.Bytes(New Byte() {&H74, 0, 0, 4}) : w.BVarChar(prog) : w.Bytes(New Byte() {15, 0, 7, &HD0})
        w.EnvChangeText(4, packetSize.ToString(), "4096")
        w.Done(&HFD, 0, 0, 0)
        Send(w)
    End Sub

    ' ---- requests ----
    Private Shared Function SkipHeaders(m As Byte()) As Integer
        If m.Length < 4 Then Return 0
        Dim total = BitConverter.ToInt32(m, 0)
        Return If(total >= 4 AndAlso total <= m.Length, total, 0)
    End Function

    Private Sub SqlBatch(m As Byte())
        Dim p = SkipHeaders(m)
        RunBatch(Encoding.Unicode.GetString(m, p, m.Length - p), New List(Of NpgsqlParameter), False)
    End Sub

    Private Sub Rpc(m As Byte())
        Dim w As New TdsBuf
        Dim sql As String = Nothing, prms As New List(Of NpgsqlParameter)
        Try
            Dim p = SkipHeaders(m)
            Dim nameLen = BitConverter.ToUInt16(m, p) : p += 2
            Dim proc As String
            If nameLen = &HFFFF Then
                proc = If(BitConverter.ToUInt16(m, p) = 10, "sp_executesql", "#" & BitConverter.ToUInt16(m, p))
                p += 2
            Else
                proc = Encoding.Unicode.GetString(m, p, nameLen * 2) : p += nameLen * 2
            End If
            ' Only sp_executesql, by name or by id 10, is run; any other procedure fails, unlike
            ' SQL Server, which runs any stored procedure and the other system procedure ids.
            If Not proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then Throw New Exception("Could not find stored procedure '" & proc & "'.")
            p += 2 ' option flags
            Dim idx = 0
            While p < m.Length
                If m(p) = &H80 OrElse m(p) = &HFF Then Exit While ' a further batched RPC: not sent by this program
                Dim nl = m(p) : p += 1
                Dim name = Encoding.Unicode.GetString(m, p, nl * 2) : p += nl * 2
                p += 1 ' status flags
                Dim v = ReadValue(m, p)
                If idx = 0 Then
                    sql = CStr(v)
                ElseIf idx >= 2 Then
                    prms.Add(ToPg(name, v))
                End If
                idx += 1
            End While
        Catch ex As Exception
            w.ErrorToken(50000, 16, ex.Message)
            w.Done(&HFE, 2, 0, 0)
            Send(w)
            Return
        End Try
        RunBatch(If(sql, ""), prms, True)
    End Sub

    Private Sub TransactionManager(m As Byte())
        Dim p = SkipHeaders(m)
        Dim req = BitConverter.ToUInt16(m, p) : p += 2
        Dim w As New TdsBuf
        Try
            Select Case req
                Case 5 ' begin
                    If tranCount = 0 Then Exec("begin")
                    tranCount += 1
                    tranId += 1
                    w.U8(&HE3) : w.U16(1 + 1 + 8 + 1) : w.U8(8) : w.U8(8) : w.Bytes(BitConverter.GetBytes(tranId)) : w.U8(0)
                Case 7, 8 ' commit, rollback
                    Dim nl = m(p)
                    Dim name = Encoding.Unicode.GetString(m, p + 1, nl * 2)
                    If req = 8 AndAlso name <> "" AndAlso tranCount > 0 Then
                        Exec("rollback to savepoint """ & name.Replace("""", "") & """")
                    Else
                        If tranCount > 0 Then Exec(If(req = 7, "commit", "rollback"))
                        tranCount = 0
                        w.U8(&HE3) : w.U16(1 + 1 + 1 + 8) : w.U8(If(req = 7, 9, 10)) : w.U8(0) : w.U8(8) : w.Bytes(BitConverter.GetBytes(tranId))
                    End If
                Case 9 ' save
                    Dim nl = m(p)
                    Exec("savepoint """ & Encoding.Unicode.GetString(m, p + 1, nl * 2).Replace("""", "") & """")
            End Select
            w.Done(&HFD, 0, 0, 0)
        Catch ex As Exception
            w.ErrorToken(50000, 16, ex.Message)
            w.Done(&HFD, 2, 0, 0)
        End Try
        Send(w)
    End Sub

    Private Sub Exec(sql As String)
        Using c As New NpgsqlCommand(sql, pg)
            c.ExecuteNonQuery()
        End Using
    End Sub

    ' ---- running a batch ----
    Private Sub RunBatch(sql As String, prms As List(Of NpgsqlParameter), rpc As Boolean)
        Dim w As New TdsBuf
        Dim doneTok As Byte = If(rpc, &HFF, &HFD)
        Dim vars As New List(Of NpgsqlParameter)
        Dim tranAtStart = tranCount
        Dim failed = False
        If LogAll Then Console.WriteLine("<< " & sql)
        Try
            For Each st In TSql.Split(sql)
                If LogAll AndAlso st.Sql IsNot Nothing Then Console.WriteLine(">> " & st.Sql)
                Select Case st.Kind
                    Case StmtKind.BeginTran
                        If tranCount = 0 Then Exec("begin")
                        tranCount += 1
                    Case StmtKind.CommitTran
                        ' COMMIT with no open transaction is silently skipped; SQL Server raises
                        ' error 3902 instead.
                        If tranCount > 0 Then
                            tranCount -= 1
                            If tranCount = 0 Then Exec("commit")
                        End If
                    Case StmtKind.RollbackTran
                        If tranCount > 0 Then Exec("rollback")
                        tranCount = 0
                    Case StmtKind.FmtOnly
                        fmtOnly = st.Sql = "on"
                    Case StmtKind.SetVar
                        Using c = Command(st.Sql, prms, vars)
                            Dim v = c.ExecuteScalar()
                            vars.RemoveAll(Function(x) x.ParameterName.Equals(st.Var.TrimStart("@"c), StringComparison.OrdinalIgnoreCase))
                            vars.Add(ToPg(st.Var, v))
                        End Using
                    Case StmtKind.Query
                        ' Under FMTONLY the SELECTs still run on PostgreSQL and only their rows
                        ' are dropped, unlike SQL Server, which returns metadata without running
                        ' the statement.
                        If fmtOnly AndAlso st.Verb <> "select" Then Continue For
                        If tranCount > 0 Then Exec("savepoint tds_stmt")
                        RunQuery(w, st, prms, vars, doneTok)
                End Select
            Next
        Catch ex As Exception
            ' The first failing statement ends the whole batch, and a transaction begun in this
            ' batch is rolled back entirely; SQL Server, with XACT_ABORT off, usually fails only
            ' that statement, keeps the transaction open and goes on.
            failed = True
            Dim msg = If(TypeOf ex Is PostgresException, DirectCast(ex, PostgresException).SqlState & ": " & DirectCast(ex, PostgresException).MessageText, ex.Message)
            Console.Error.WriteLine("error: " & msg & " in: " & sql)
            Try
                If tranCount > 0 Then
                    If tranAtStart = 0 Then
                        Exec("rollback")
                        tranCount = 0
                    Else
                        Exec("rollback to savepoint tds_stmt")
                        tranCount = tranAtStart
                    End If
                End If
            Catch
            End Try
            ' Every error goes out as number 50000, class 16, with PostgreSQL's message, not SQL
            ' Server's own error number.
            w.ErrorToken(50000, 16, msg)
        End Try
        If rpc Then
            w.U8(&H79) : w.I32(0)
            w.Done(&HFE, If(failed, 2, 0), 0, 0)
        Else
            w.Done(&HFD, If(failed, 2, 0), 0, 0)
        End If
        Send(w)
    End Sub

    Private Function Command(sql As String, prms As List(Of NpgsqlParameter), vars As List(Of NpgsqlParameter)) As NpgsqlCommand
        Dim c As New NpgsqlCommand(sql, pg)
        For Each p In prms.Concat(vars)
            c.Parameters.Add(p.Clone())
        Next
        Return c
    End Function

    Private Enum CT
        Int
        Big
        Dec
        Flt
        Bit
        Dtm
        Str
        Bin
    End Enum

    Private Sub RunQuery(w As TdsBuf, st As Stmt, prms As List(Of NpgsqlParameter), vars As List(Of NpgsqlParameter), doneTok As Byte)
        Using c = Command(st.Sql, prms, vars), rd = c.ExecuteReader()
            If rd.FieldCount = 0 Then
                Dim n = Math.Max(0, rd.RecordsAffected)
                Dim cmd = If(st.Verb = "insert", &HC3, If(st.Verb = "delete", &HC4, If(st.Verb = "update", &HC5, 0)))
                w.Done(doneTok, If(cmd = 0, 1, &H11), cmd, n)
                Return
            End If
            ' read every row first: the column types (int or bigint, a decimal's scale, text length) depend on them
            Dim nc = rd.FieldCount
            Dim types(nc - 1) As CT, rows As New List(Of Object())
            For i = 0 To nc - 1
                Dim ft = rd.GetFieldType(i)
                types(i) = If(ft Is GetType(Integer) OrElse ft Is GetType(Short) OrElse ft Is GetType(Byte), CT.Int,
                           If(ft Is GetType(Long) OrElse ft Is GetType(UInteger), CT.Big,
                           If(ft Is GetType(Decimal), CT.Dec,
                           If(ft Is GetType(Double) OrElse ft Is GetType(Single), CT.Flt,
                           If(ft Is GetType(Boolean), CT.Bit,
                           If(ft Is GetType(DateTime) OrElse ft Is GetType(DateTimeOffset) OrElse ft Is GetType(DateOnly), CT.Dtm,
                           If(ft Is GetType(Byte()), CT.Bin, CT.Str)))))))
            Next
            While Not fmtOnly AndAlso rd.Read()
                Dim row(nc - 1) As Object
                For i = 0 To nc - 1
                    If rd.IsDBNull(i) Then Continue For
                    Select Case types(i)
                        Case CT.Int : row(i) = Convert.ToInt32(rd.GetValue(i))
                        Case CT.Big : row(i) = Convert.ToInt64(rd.GetValue(i))
                        Case CT.Dec : row(i) = rd.GetDecimal(i)
                        Case CT.Flt : row(i) = Convert.ToDouble(rd.GetValue(i))
                        Case CT.Bit : row(i) = rd.GetBoolean(i)
                        Case CT.Dtm
                            Dim d = rd.GetDateTime(i)
                            row(i) = If(d.Kind = DateTimeKind.Utc, d.ToLocalTime(), d)
                        Case CT.Bin : row(i) = rd.GetFieldValue(Of Byte())(i)
                        Case Else : row(i) = Convert.ToString(rd.GetValue(i), Globalization.CultureInfo.InvariantCulture)
                    End Select
                Next
                rows.Add(row)
            End While
            Dim scale(nc - 1) As Integer, big(nc - 1) As Boolean
            For i = 0 To nc - 1
                Dim ci = i
                If types(i) = CT.Big AndAlso rows.All(Function(r) r(ci) Is Nothing OrElse (CLng(r(ci)) >= Integer.MinValue AndAlso CLng(r(ci)) <= Integer.MaxValue)) Then types(i) = CT.Int
                For Each r In rows
                    If r(i) Is Nothing Then Continue For
                    If types(i) = CT.Dec Then scale(i) = Math.Min(10, Math.Max(scale(i), (Decimal.GetBits(r(i))(3) >> 16) And &HFF))
                    If types(i) = CT.Str AndAlso CStr(r(i)).Length > 4000 Then big(i) = True
                    If types(i) = CT.Bin AndAlso CType(r(i), Byte()).Length > 8000 Then big(i) = True
                Next
            Next
            ' COLMETADATA
            w.U8(&H81) : w.U16(nc)
            For i = 0 To nc - 1
                w.I32(0) : w.U16(1)
                Select Case types(i)
                    Case CT.Int : w.U8(&H26) : w.U8(4)
                    Case CT.Big : w.U8(&H26) : w.U8(8)
                    Case CT.Dec : w.U8(&H6C) : w.U8(17) : w.U8(38) : w.U8(scale(i))
                    Case CT.Flt : w.U8(&H6D) : w.U8(8)
                    Case CT.Bit : w.U8(&H68) : w.U8(1)
                    ' Every date or time column is sent as 8-byte datetime, rounded to 1/300 s,
                    ' where SQL Server would send date or datetime2 as the column is declared.
                    Case CT.Dtm : w.U8(&H6F) : w.U8(8)
                    Case CT.Str : w.U8(&HE7) : w.U16(If(big(i), &HFFFF, 8000)) : w.Bytes(Collation)
                    Case CT.Bin : w.U8(&HA5) : w.U16(If(big(i), &HFFFF, 8000))
                End Select
                Dim name = rd.GetName(i)
                If name = "?column?" Then name = ""
                If st.Names IsNot Nothing AndAlso name = name.ToLowerInvariant() AndAlso st.Names.ContainsKey(name) Then name = st.Names(name)
                If name.Length > 128 Then name = name.Substring(0, 128)
                w.BVarChar(name)
            Next
            ' ROWs
            For Each r In rows
                w.U8(&HD1)
                For i = 0 To nc - 1
                    Dim v = r(i)
                    Select Case types(i)
                        Case CT.Int
                            If v Is Nothing Then w.U8(0) Else w.U8(4) : w.I32(CInt(v))
                        Case CT.Big
                            If v Is Nothing Then w.U8(0) Else w.U8(8) : w.Bytes(BitConverter.GetBytes(CLng(v)))
                        Case CT.Dec
                            If v Is Nothing Then w.U8(0) Else w.Decimal17(CDec(v), scale(i))
                        Case CT.Flt
                            If v Is Nothing Then w.U8(0) Else w.U8(8) : w.Bytes(BitConverter.GetBytes(CDbl(v)))
                        Case CT.Bit
                            If v Is Nothing Then w.U8(0) Else w.U8(1) : w.U8(If(CBool(v), 1, 0))
                        Case CT.Dtm
                            If v Is Nothing Then w.U8(0) Else w.U8(8) : w.DateTime8(CDate(v))
                        Case CT.Str
                            w.Var(If(v Is Nothing, Nothing, Encoding.Unicode.GetBytes(CStr(v))), big(i))
                        Case CT.Bin
                            w.Var(CType(v, Byte()), big(i))
                    End Select
                Next
            Next
            w.Done(doneTok, &H11, &HC1, rows.Count)
        End Using
    End Sub

    ' ---- RPC parameter values ----
    Private Shared Function ToPg(name As String, v As Object) As NpgsqlParameter
        Dim p As New NpgsqlParameter With {.ParameterName = name.TrimStart("@"c)}
        If v Is Nothing OrElse v Is DBNull.Value Then
            p.NpgsqlDbType = NpgsqlDbType.Unknown : p.Value = DBNull.Value
        ElseIf TypeOf v Is String Then
            ' sent untyped, as a quoted literal would be: '5' compares with an integer column too
            p.NpgsqlDbType = NpgsqlDbType.Unknown : p.Value = v
        ElseIf TypeOf v Is Boolean Then
            p.NpgsqlDbType = NpgsqlDbType.Unknown : p.Value = If(CBool(v), "1", "0")
        ElseIf TypeOf v Is DateTime Then
            p.NpgsqlDbType = NpgsqlDbType.Timestamp : p.Value = DateTime.SpecifyKind(CDate(v), DateTimeKind.Unspecified)
        ElseIf TypeOf v Is Byte() Then
            p.NpgsqlDbType = NpgsqlDbType.Bytea : p.Value = v
        ElseIf TypeOf v Is Guid Then
            p.NpgsqlDbType = NpgsqlDbType.Unknown : p.Value = v.ToString()
        Else
            p.Value = v
        End If
        Return p
    End Function

    Private Shared Function Slice(m As Byte(), s As Integer, n As Integer) As Byte()
        Dim b(n - 1) As Byte
        Buffer.BlockCopy(m, s, b, 0, n)
        Return b
    End Function

    Private Shared Function ReadValue(m As Byte(), ByRef p As Integer) As Object
        Dim t = m(p) : p += 1
        Select Case t
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24 ' INTN BITN FLTN MONEYN DATETIMN GUID
                p += 1
                Dim n = m(p) : p += 1
                Dim s = p : p += n
                If n = 0 Then Return Nothing
                Select Case t
                    Case &H26 : Return If(n = 1, CObj(CInt(m(s))), If(n = 2, CObj(CInt(BitConverter.ToInt16(m, s))), If(n = 4, CObj(BitConverter.ToInt32(m, s)), CObj(BitConverter.ToInt64(m, s)))))
                    Case &H68 : Return m(s) <> 0
                    Case &H6D : Return If(n = 4, CDbl(BitConverter.ToSingle(m, s)), BitConverter.ToDouble(m, s))
                    Case &H6E
                        If n = 4 Then Return BitConverter.ToInt32(m, s) / 10000D
                        Return ((CLng(BitConverter.ToInt32(m, s)) << 32) Or BitConverter.ToUInt32(m, s + 4)) / 10000D
                    Case &H6F
                        If n = 4 Then Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(m, s)).AddMinutes(BitConverter.ToUInt16(m, s + 2))
                        Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(m, s)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(m, s + 4) / 0.3))
                    Case Else : Return New Guid(Slice(m, s, 16))
                End Select
            Case &H6A, &H6C ' DECIMALN NUMERICN
                Dim scale = m(p + 2) : p += 3
                Dim n = m(p) : p += 1
                Dim s = p : p += n
                If n = 0 Then Return Nothing
                Dim mag As New BigInteger(Slice(m, s + 1, n - 1).Concat({CByte(0)}).ToArray())
                Dim d = CDec(mag) / CDec(Math.Pow(10, scale))
                Return If(m(s) = 0, -d, d)
            Case &H28 ' DATEN
                Dim n = m(p) : p += 1
                Dim s = p : p += n
                If n = 0 Then Return Nothing
                Return New DateTime(1, 1, 1).AddDays(m(s) Or (CInt(m(s + 1)) << 8) Or (CInt(m(s + 2)) << 16))
            Case &H29, &H2A, &H2B ' TIMEN DATETIME2N DATETIMEOFFSETN
                Dim scale = m(p) : p += 1
                Dim n = m(p) : p += 1
                Dim s = p : p += n
                If n = 0 Then Return Nothing
                Dim tl = If(scale <= 2, 3, If(scale <= 4, 4, 5))
                Dim units As Long = 0
                For k = tl - 1 To 0 Step -1
                    units = (units << 8) Or m(s + k)
                Next
                Dim ticks = units * CLng(Math.Pow(10, 7 - scale))
                If t = &H29 Then Return TimeSpan.FromTicks(ticks).ToString()
                Dim days = m(s + tl) Or (CInt(m(s + tl + 1)) << 8) Or (CInt(m(s + tl + 2)) << 16)
                Return New DateTime(1, 1, 1).AddDays(days).AddTicks(ticks)
            Case &HE7, &HA7, &HEF, &HAF, &HA5, &HAD ' NVARCHAR VARCHAR NCHAR CHAR VARBINARY BINARY
                Dim maxLen = BitConverter.ToUInt16(m, p) : p += 2
                If t <> &HA5 AndAlso t <> &HAD Then p += 5
                Dim data As Byte()
                If maxLen = &HFFFF Then
                    Dim total = BitConverter.ToUInt64(m, p) : p += 8
                    If total = UInt64.MaxValue Then Return Nothing
                    Dim ms As New MemoryStream
                    Do
                        Dim cl = BitConverter.ToInt32(m, p) : p += 4
                        If cl = 0 Then Exit Do
                        ms.Write(m, p, cl) : p += cl
                    Loop
                    data = ms.ToArray()
                Else
                    Dim n = BitConverter.ToUInt16(m, p) : p += 2
                    If n = &HFFFF Then Return Nothing
                    data = Slice(m, p, n) : p += n
                End If
                If t = &HE7 OrElse t = &HEF Then Return Encoding.Unicode.GetString(data)
                ' The parameter's collation bytes were skipped and Latin-1 is assumed, where SQL
                ' Server decodes by the collation's code page.
                If t = &HA7 OrElse t = &HAF Then Return Encoding.Latin1.GetString(data)
                Return data
            Case &H23, &H63, &H22 ' TEXT NTEXT IMAGE
                p += 4
                If t <> &H22 Then p += 5
                Dim n = BitConverter.ToInt32(m, p) : p += 4
                If n = -1 Then Return Nothing
                Dim s = p : p += n
                If t = &H63 Then Return Encoding.Unicode.GetString(m, s, n)
                If t = &H23 Then Return Encoding.Latin1.GetString(m, s, n)
                Return Slice(m, s, n)
            Case Else
                Throw New Exception("Parameter type 0x" & t.ToString("X2") & " is not supported.")
        End Select
    End Function
End Class

' A TDS token stream being written.
Public Class TdsBuf
    Private ReadOnly ms As New MemoryStream
    Public Function ToArray() As Byte()
        Return ms.ToArray()
    End Function
    Public Sub U8(v As Integer)
        ms.WriteByte(CByte(v And &HFF))
    End Sub
    Public Sub U16(v As Integer)
        U8(v) : U8(v >> 8)
    End Sub
    Public Sub U16BE(v As Integer)
        U8(v >> 8) : U8(v)
    End Sub
    Public Sub I32(v As Integer)
        Bytes(BitConverter.GetBytes(v))
    End Sub
    Public Sub Bytes(b As Byte())
        ms.Write(b, 0, b.Length)
    End Sub
    Public Sub BVarChar(s As String)
        U8(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub
    Public Sub EnvChangeText(type As Integer, nv As String, ov As String)
        U8(&HE3) : U16(1 + 1 + nv.Length * 2 + 1 + ov.Length * 2) : U8(type) : BVarChar(nv) : BVarChar(ov)
    End Sub
    Public Sub Done(token As Byte, status As Integer, curCmd As Integer, count As Long)
        U8(token) : U16(status) : U16(curCmd) : Bytes(BitConverter.GetBytes(count))
    End Sub
    Public Sub ErrorToken(number As Integer, cls As Integer, msg As String)
        If msg.Length > 4000 Then msg = msg.Substring(0, 4000)
        Dim srv = "127.0.0.1"
        U8(&HAA) : U16(4 + 1 + 1 + 2 + msg.Length * 2 + 1 + srv.Length * 2 + 1 + 4)
        I32(number) : U8(1) : U8(cls)
        U16(msg.Length) : Bytes(Encoding.Unicode.GetBytes(msg))
        ' The procedure name is empty and the line number is always 1, where SQL Server reports
        ' the failing line of the batch.
        BVarChar(srv) : U8(0) : I32(1)
    End Sub
    ' a varchar/varbinary value: 2-byte length, or PLP chunks for (max) columns
    Public Sub Var(b As Byte(), plp As Boolean)
        If plp Then
            If b Is Nothing Then
                Bytes(BitConverter.GetBytes(UInt64.MaxValue))
                Return
            End If
            Bytes(BitConverter.GetBytes(CULng(b.Length)))
            If b.Length > 0 Then I32(b.Length) : Bytes(b)
            I32(0)
        ElseIf b Is Nothing Then
            U16(&HFFFF)
        Else
            U16(b.Length) : Bytes(b)
        End If
    End Sub
    Public Sub Decimal17(v As Decimal, scale As Integer)
        v = Decimal.Round(v, scale)
        Dim bits = Decimal.GetBits(v)
        Dim sc = (bits(3) >> 16) And &HFF
        Dim mag = (New BigInteger(CUInt(bits(2))) << 64) Or (New BigInteger(CUInt(bits(1))) << 32) Or New BigInteger(CUInt(bits(0)))
        mag *= BigInteger.Pow(10, scale - sc)
        Dim raw = mag.ToByteArray(isUnsigned:=True)
        U8(17) : U8(If(bits(3) < 0, 0, 1))
        Dim b(15) As Byte
        Buffer.BlockCopy(raw, 0, b, 0, Math.Min(16, raw.Length))
        Bytes(b)
    End Sub
    Public Sub DateTime8(d As DateTime)
        Dim days = CInt((d.Date - New DateTime(1900, 1, 1)).TotalDays)
        Dim t = CLng(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3))
        If t >= 300L * 86400 Then
            days += 1 : t -= 300L * 86400
        End If
        I32(days) : Bytes(BitConverter.GetBytes(CUInt(t)))
    End Sub
End Class
