' Stand-in for Microsoft SQL Server: one client connection. Speaks TDS 7.4 (PRELOGIN without encryption, LOGIN7,
' SQLBatch, RPC sp_executesql, attention, reset-connection) and runs each statement on PostgreSQL through Npgsql.
Imports System.IO
Imports System.Net.Sockets
Imports System.Numerics
Imports System.Text
Imports Npgsql

Public Class Session
    Public Cli As Boolean
    Public Errors As Integer
    Private ReadOnly _cl As TcpClient
    Private _stream As Stream
    Private _pktSize As Integer = 4096
    Private _pg As NpgsqlConnection
    Private _loginCat As String = "pos_admin", _cat As String
    Private _out As New MemoryStream
    Private _pktId As Byte
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    Private Shared ReadOnly ColTypes As New Dictionary(Of String, List(Of String()))

    Sub New(cl As TcpClient)
        _cl = cl
    End Sub

    Public Sub Open(cat As String)
        _pg = New NpgsqlConnection(PgConn) : _pg.Open()
        _loginCat = cat : UseCat(cat)
    End Sub

    Private Sub UseCat(cat As String)
        _cat = cat
        Using c As New NpgsqlCommand("SET search_path TO """ & cat.ToLowerInvariant().Replace("""", "") & """, public", _pg) : c.ExecuteNonQuery() : End Using
    End Sub

    ' ---------- TDS framing ----------
    Private Function ReadExact(n As Integer) As Byte()
        Dim b(n - 1) As Byte, o = 0
        While o < n
            Dim k = _stream.Read(b, o, n - o)
            If k <= 0 Then Return Nothing
            o += k
        End While
        Return b
    End Function

    Private Function ReadMessage(ByRef type As Integer, ByRef status As Integer) As Byte()
        Dim ms As New MemoryStream, first = True
        Do
            Dim h = ReadExact(8) : If h Is Nothing Then Return Nothing
            If first Then type = h(0) : status = h(1) : first = False
            Dim len = h(2) * 256 + h(3)
            Dim body = ReadExact(len - 8) : If body Is Nothing Then Return Nothing
            ms.Write(body, 0, body.Length)
            If (h(1) And 1) <> 0 Then Exit Do
        Loop
        Return ms.ToArray()
    End Function

    Private Sub Flush(Optional type As Byte = 4)
        Dim data = _out.ToArray() : _out = New MemoryStream
        If Cli Then Return
        Dim o = 0, max = _pktSize - 8
        Do
            Dim n = Math.Min(max, data.Length - o), last = (o + n >= data.Length)
            _pktId = CByte((_pktId + 1) Mod 256)
            Dim h As Byte() = {type, CByte(If(last, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And 255), 0, 0, _pktId, 0}
            _stream.Write(h, 0, 8) : _stream.Write(data, o, n)
            o += n
        Loop While o < data.Length
        _stream.Flush()
    End Sub

    Private Sub Emit(ParamArray v() As Byte)
        _out.Write(v, 0, v.Length)
    End Sub
    Private Sub U16(v As Integer)
        Emit(CByte(v And 255), CByte((v >> 8) And 255))
    End Sub
    Private Sub I32(v As Integer)
        Emit(BitConverter.GetBytes(v))
    End Sub
    Private Sub I64(v As Long)
        Emit(BitConverter.GetBytes(v))
    End Sub
    Private Sub BStr(s As String) ' B_VARCHAR
        Emit(CByte(s.Length)) : Emit(Encoding.Unicode.GetBytes(s))
    End Sub
    Private Sub UsStr(s As String) ' US_VARCHAR
        U16(s.Length) : Emit(Encoding.Unicode.GetBytes(s))
    End Sub

    Private Sub EnvChange(type As Byte, nv As String, ov As String)
        Dim body = 1 + 1 + nv.Length * 2 + 1 + ov.Length * 2
        Emit(&HE3) : U16(body) : Emit(type) : BStr(nv) : BStr(ov)
    End Sub

    Private Const DoneMore = 1, DoneError = 2, DoneCount = &H10, DoneAttn = &H20

    Private Sub Done(token As Byte, status As Integer, curCmd As Integer, count As Long)
        Emit(token) : U16(status) : U16(curCmd) : I64(count)
    End Sub

    Private Sub ErrorToken(number As Integer, msg As String)
        Errors += 1
        If Cli Then Console.Error.WriteLine("  error: " & msg)
        If msg.Length > 2000 Then msg = msg.Substring(0, 2000)
        Dim srv = "SQLSTANDIN"
        ' Every error is sent with severity 16, state 1 and line number 1, whatever failed. SQL
        ' Server sends the actual severity and state, and the line of the failing statement within
        ' the batch.
        Emit(&HAA) : U16(4 + 1 + 1 + 2 + msg.Length * 2 + 1 + srv.Length * 2 + 1 + 4) : I32(number) : Emit(1) : Emit(16) : UsStr(msg) : BStr(srv) : BStr("") : I32(1)
    End Sub

    ' ---------- connection loop ----------
    Public Sub Run()
        Try
            _stream = _cl.GetStream()
            Dim type, status As Integer
            Do
                Dim m = ReadMessage(type, status) : If m Is Nothing Then Exit Do
                ' A reset-connection flag only restores the search path of the login database
                ' here. SQL Server also resets the rest of the session state, such as SET options,
                ' temporary tables and open transactions.
                If (status And &H18) <> 0 AndAlso _pg IsNot Nothing Then UseCat(_loginCat) ' reset connection
                Select Case type
                    Case &H12 : PreLogin()
                    Case &H10 : Login(m)
                    Case 1 : Batch(m)
                    Case 3 : Rpc(m)
                    Case 6 : Done(&HFD, DoneAttn, 0, 0) : Flush()
                    Case 14 : Done(&HFD, 0, 0, 0) : Flush()
                    Case Else : ErrorToken(50000, "Unsupported TDS message " & type) : Done(&HFD, DoneError, 0, 0) : Flush()
                End Select
            Loop
        Catch ex As Exception
            Console.Error.WriteLine("connection: " & ex.Message)
        Finally
            If _pg IsNot Nothing Then _pg.Dispose()
            _cl.Close()
        End Try
    End Sub

    Private Sub PreLogin()
        ' VERSION, ENCRYPTION (2 = not supported), INSTOPT, THREADID, MARS, terminator
        Dim hdr = 5 * 5 + 1
        Emit(0) : Emit(0, CByte(hdr)) : Emit(0, 6)
        Emit(1) : Emit(0, CByte(hdr + 6)) : Emit(0, 1)
        Emit(2) : Emit(0, CByte(hdr + 7)) : Emit(0, 1)
        Emit(3) : Emit(0, CByte(hdr + 8)) : Emit(0, 0)
        Emit(4) : Emit(0, CByte(hdr + 8)) : Emit(0, 1)
        Emit(&HFF)
        Emit(15, 0, 7, &HD0, 0, 0) : Emit(2) : Emit(0) : Emit(0)
        Flush()
    End Sub

    ''' <summary>
    ''' The user name and password in LOGIN7 are never read, so any login to a listed database
    ''' succeeds. SQL Server authenticates the login and rejects bad credentials with error 18456.
    ''' </summary>
    Private Sub Login(m As Byte())
        Dim pkt = BitConverter.ToInt32(m, 8)
        Dim dbOff = BitConverter.ToUInt16(m, 68), dbLen = BitConverter.ToUInt16(m, 70)
        Dim db = Encoding.Unicode.GetString(m, dbOff, dbLen * 2)
        If db = "" Then db = "pos_admin"
        If Not Catalogs.Contains(db.ToLowerInvariant()) Then
            ErrorToken(4060, "Cannot open database """ & db & """ requested by the login. The login failed.")
            Done(&HFD, DoneError, 0, 0) : Flush() : Return
        End If
        Try
            Open(db)
        Catch ex As Exception
            ErrorToken(4060, "Cannot connect to the PostgreSQL behind the stand-in: " & ex.Message)
            Done(&HFD, DoneError, 0, 0) : Flush() : Return
        End Try
        EnvChange(1, db, "master")
        Emit(&HE3) : U16(1 + 1 + 5 + 1) : Emit(7) : Emit(5) : Emit(Collation) : Emit(0)
        EnvChange(2, "us_english", "")
        Dim prog = "Microsoft SQL Server"
        Emit(&HAD) : U16(1 + 4 + 1 + prog.Length * 2 + 4) : Emit(1) : Emit(&H74, 0, 0, 4) : BStr(prog) : Emit(15, 0, 7, &HD0)
        If pkt >= 512 AndAlso pkt <= 32767 Then _pktSize = pkt
        EnvChange(4, _pktSize.ToString(), "4096")
        Done(&HFD, 0, 0, 0)
        Flush()
    End Sub

    Private Sub Batch(m As Byte())
        Dim hl = BitConverter.ToInt32(m, 0)
        RunBatch(Encoding.Unicode.GetString(m, hl, m.Length - hl), Nothing)
        AckAttention()
        Flush()
    End Sub

    ' ---------- RPC (sp_executesql) ----------
    Private Sub Rpc(m As Byte())
        Dim p = BitConverter.ToInt32(m, 0)
        Dim nl = BitConverter.ToUInt16(m, p) : p += 2
        Dim proc = "sp_executesql"
        If nl = &HFFFF Then
            Dim id = BitConverter.ToUInt16(m, p) : p += 2
            If id <> 10 Then proc = "#" & id
        Else
            proc = Encoding.Unicode.GetString(m, p, nl * 2) : p += nl * 2
        End If
        p += 2
        Dim vals As New List(Of KeyValuePair(Of String, String))
        Try
            While p < m.Length
                Dim n = m(p) : p += 1
                Dim name = Encoding.Unicode.GetString(m, p, n * 2) : p += n * 2 + 1
                vals.Add(New KeyValuePair(Of String, String)(name, ReadParam(m, p)))
            End While
        Catch ex As Exception
            ErrorToken(8000, "Cannot read RPC parameters: " & ex.Message)
        End Try
        ' Only sp_executesql can be called. Any other procedure, or a call with no parameters,
        ' gets error 2812, whereas SQL Server runs any stored procedure that exists.
        If Not proc.EndsWith("sp_executesql", StringComparison.OrdinalIgnoreCase) OrElse vals.Count = 0 Then
            ErrorToken(2812, "Could not find stored procedure '" & proc & "'.")
            Done(&HFD, DoneError, 0, 0) : Flush() : Return
        End If
        Dim sql = vals(0).Value
        sql = sql.Substring(1, sql.Length - 2).Replace("''", "'")
        Dim byName As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each kv In vals.Skip(2) : byName(kv.Key) = kv.Value : Next
        Dim ok = RunBatch(sql, byName)
        Emit(&H79) : I32(0)
        Done(&HFE, If(ok, 0, DoneError), &HE0, 0)
        AckAttention()
        Flush()
    End Sub

    ' Reads one RPC parameter (TYPE_INFO and value) and returns it as a SQL literal.
    Private Function ReadParam(m As Byte(), ByRef p As Integer) As String
        Dim t = m(p) : p += 1
        Dim ci = Globalization.CultureInfo.InvariantCulture
        Select Case t
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24 ' INTN BITN FLTN MONEYN DATETIMN GUID
                p += 1
                Dim l = m(p) : p += 1
                If l = 0 Then Return "NULL"
                Dim v = m.Skip(p).Take(l).ToArray() : p += l
                Select Case t
                    Case &H26 : Return If(l = 1, v(0).ToString(), If(l = 2, BitConverter.ToInt16(v, 0).ToString(), If(l = 4, BitConverter.ToInt32(v, 0).ToString(), BitConverter.ToInt64(v, 0).ToString())))
                    Case &H68 : Return v(0).ToString()
                    Case &H6D : Return If(l = 4, BitConverter.ToSingle(v, 0).ToString("R", ci), BitConverter.ToDouble(v, 0).ToString("R", ci))
                    Case &H6E
                        Dim raw = If(l = 4, CLng(BitConverter.ToInt32(v, 0)), (CLng(BitConverter.ToInt32(v, 0)) << 32) Or BitConverter.ToUInt32(v, 4))
                        Return (raw / 10000D).ToString(ci)
                    Case &H6F
                        Dim d As Date
                        If l = 4 Then
                            d = New Date(1900, 1, 1).AddDays(BitConverter.ToUInt16(v, 0)).AddMinutes(BitConverter.ToUInt16(v, 2))
                        Else
                            d = New Date(1900, 1, 1).AddDays(BitConverter.ToInt32(v, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(v, 4) / 0.3))
                        End If
                        Return "'" & d.ToString("yyyy-MM-dd HH:mm:ss.fff", ci) & "'"
                    Case Else : Return "'" & New Guid(v).ToString() & "'"
                End Select
            Case &H6A, &H6C ' DECIMALN NUMERICN
                p += 2
                Dim scale = m(p) : p += 1
                Dim l = m(p) : p += 1
                If l = 0 Then Return "NULL"
                Dim sign = m(p)
                Dim mag As New BigInteger(m.Skip(p + 1).Take(l - 1).Concat({CByte(0)}).ToArray()) : p += l
                Dim s = mag.ToString().PadLeft(scale + 1, "0"c)
                If scale > 0 Then s = s.Insert(s.Length - scale, ".")
                Return If(sign = 0, "-", "") & s
            Case &H28 ' DATEN
                Dim l = m(p) : p += 1
                If l = 0 Then Return "NULL"
                Dim days = m(p) Or (CInt(m(p + 1)) << 8) Or (CInt(m(p + 2)) << 16) : p += 3
                Return "'" & New Date(1, 1, 1).AddDays(days).ToString("yyyy-MM-dd", ci) & "'"
            Case &H29, &H2A, &H2B ' TIMEN DATETIME2N DATETIMEOFFSETN
                Dim scale = m(p) : p += 1
                Dim l = m(p) : p += 1
                If l = 0 Then Return "NULL"
                Dim tl = If(scale <= 2, 3, If(scale <= 4, 4, 5))
                Dim ticks As Long = 0
                For i = tl - 1 To 0 Step -1 : ticks = ticks * 256 + m(p + i) : Next
                Dim ts = TimeSpan.FromTicks(ticks * CLng(Math.Pow(10, 7 - scale)))
                Dim res As String
                If t = &H29 Then
                    res = "'" & ts.ToString("hh\:mm\:ss\.fffffff") & "'"
                Else
                    Dim days = m(p + tl) Or (CInt(m(p + tl + 1)) << 8) Or (CInt(m(p + tl + 2)) << 16)
                    res = "'" & New Date(1, 1, 1).AddDays(days).Add(ts).ToString("yyyy-MM-dd HH:mm:ss.fffffff", ci) & "'"
                End If
                p += l : Return res
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD ' n/var/char, var/binary
                Dim maxLen = BitConverter.ToUInt16(m, p) : p += 2
                Dim isText = t <> &HA5 AndAlso t <> &HAD
                If isText Then p += 5
                Dim data As Byte()
                If maxLen = &HFFFF Then
                    Dim total = BitConverter.ToUInt64(m, p) : p += 8
                    If total = UInt64.MaxValue Then Return "NULL"
                    Dim ms As New MemoryStream
                    Do
                        Dim cl = BitConverter.ToInt32(m, p) : p += 4
                        If cl = 0 Then Exit Do
                        ms.Write(m, p, cl) : p += cl
                    Loop
                    data = ms.ToArray()
                Else
                    Dim l = BitConverter.ToUInt16(m, p) : p += 2
                    If l = &HFFFF Then Return "NULL"
                    data = m.Skip(p).Take(l).ToArray() : p += l
                End If
                If Not isText Then Return "'\x" & Convert.ToHexString(data) & "'::bytea"
                Dim s = If(t = &HE7 OrElse t = &HEF, Encoding.Unicode.GetString(data), Encoding.Latin1.GetString(data))
                Return "'" & s.Replace("'", "''") & "'"
            Case &H63, &H23, &H22 ' NTEXT TEXT IMAGE
                p += 4
                If t <> &H22 Then p += 5
                Dim l = BitConverter.ToInt32(m, p) : p += 4
                If l < 0 Then Return "NULL"
                Dim data = m.Skip(p).Take(l).ToArray() : p += l
                If t = &H22 Then Return "'\x" & Convert.ToHexString(data) & "'::bytea"
                Return "'" & If(t = &H63, Encoding.Unicode, Encoding.Latin1).GetString(data).Replace("'", "''") & "'"
            Case &H38 : p += 4 : Return BitConverter.ToInt32(m, p - 4).ToString()
            Case &H7F : p += 8 : Return BitConverter.ToInt64(m, p - 8).ToString()
            Case &H34 : p += 2 : Return BitConverter.ToInt16(m, p - 2).ToString()
            Case &H30, &H32 : p += 1 : Return m(p - 1).ToString()
            Case &H3E : p += 8 : Return BitConverter.ToDouble(m, p - 8).ToString("R", ci)
        End Select
        Throw New NotSupportedException("parameter type 0x" & t.ToString("X2"))
    End Function

    ' ---------- execution ----------
    ' Runs a T-SQL batch (parameters already as literals); returns False on error.
    Public Function RunBatch(sql As String, parms As Dictionary(Of String, String)) As Boolean
        Dim token As Byte = If(parms Is Nothing, &HFD, &HFF)
        Dim toks = Tokenize(sql)
        If parms IsNot Nothing Then
            For i = 0 To toks.Count - 1
                Dim v As String = Nothing
                If toks(i).Kind = TK.Var AndAlso parms.TryGetValue(toks(i).Text, v) Then toks(i) = New Tok(If(v.StartsWith("'"), TK.Str, TK.Num), v)
            Next
        End If
        Dim stmts = TSql.Split(toks)
        If stmts.Count = 0 Then Done(token, 0, 0, 0) : Return True
        For si = 0 To stmts.Count - 1
            Dim st = stmts(si), more = If(si < stmts.Count - 1, DoneMore, 0)
            Dim kw = If(st(0).Kind = TK.Word, st(0).Upper, "")
            Try
                ' SET and PRINT are answered with a bare DONE and have no effect. SQL Server
                ' applies the SET option to the session and returns the PRINT text as an
                ' informational message.
                If kw = "SET" OrElse kw = "PRINT" Then
                    Done(token, more, &HC0, 0) : Continue For
                ElseIf kw = "USE" Then
                    Dim old = _cat
                    UseCat(st(1).Text) : EnvChange(1, st(1).Text, old)
                    Done(token, more, 0, 0) : Continue For
                End If
                Dim selNames = SelectNames(st)
                SyncLock Names
                    Rewrite(st, Names)
                    If kw = "CREATE" AndAlso st(1).Is_("VIEW") Then
                        For Each kv In selNames : Names(kv.Key) = kv.Value : Next
                    End If
                End SyncLock
                If kw = "INSERT" OrElse kw = "UPDATE" Then FixEmpty(st)
                Using cmd As New NpgsqlCommand(Join(st), _pg), watch = Attention(cmd), r = cmd.ExecuteReader()
                    If r.FieldCount > 0 Then
                        SendRows(r, selNames)
                        Done(token, more Or DoneCount, &HC1, _lastRows)
                    Else
                        Dim cc = If(kw = "INSERT", &HC3, If(kw = "DELETE", &HC4, If(kw = "UPDATE", &HC5, &HC6)))
                        Done(token, more Or If(cc = &HC6, 0, DoneCount), cc, Math.Max(r.RecordsAffected, 0))
                    End If
                End Using
                If kw = "CREATE" OrElse kw = "ALTER" Then
                    SaveNames()
                    SyncLock ColTypes : ColTypes.Clear() : End SyncLock
                End If
            Catch ex As PostgresException When _attn
                Return False
            Catch ex As PostgresException
                If Cli Then Console.Error.WriteLine("  in: " & Join(st))
                ErrorToken(ErrorNumber(ex.SqlState), ex.MessageText)
                Done(token, DoneError, &HC1, 0)
                Return False
            Catch ex As Exception When Not TypeOf ex Is IOException
                ErrorToken(50000, ex.Message)
                Done(token, DoneError, &HC1, 0)
                If _pg.FullState <> Data.ConnectionState.Open Then _pg.Dispose() : Open(_loginCat)
                Return False
            End Try
        Next
        Return True
    End Function

    ' While a statement runs, an attention packet from the client cancels it on PostgreSQL.
    Private _attn As Boolean
    Private Function Attention(cmd As NpgsqlCommand) As IDisposable
        If Cli Then Return Nothing
        Return New Threading.Timer(Sub()
                                       Try
                                           If _attn OrElse _cl.Available = 0 Then Return
                                           _attn = True
                                           cmd.Cancel()
                                       Catch
                                       End Try
                                   End Sub, Nothing, 100, 100)
    End Function

    ' After a cancelled request: drop its output, read the attention packet and acknowledge it.
    Private Sub AckAttention()
        If Not _attn Then Return
        Dim type, status As Integer
        _out = New MemoryStream
        ReadMessage(type, status)
        _attn = False
        Done(&HFD, DoneAttn, 0, 0)
    End Sub

    ''' <summary>
    ''' Only six PostgreSQL SQLSTATE codes map to SQL Server error numbers, and every other failure
    ''' becomes 50000. SQL Server would report the specific system error number for each of those
    ''' cases.
    ''' </summary>
    Private Shared Function ErrorNumber(state As String) As Integer
        Select Case state
            Case "42P01" : Return 208
            Case "42703" : Return 207
            Case "42601" : Return 102
            Case "23505" : Return 2627
            Case "22P02" : Return 245
            Case "22012" : Return 8134
        End Select
        Return 50000
    End Function

    Private Sub SaveNames()
        SyncLock Names
            For Each kv In Names
                Using c As New NpgsqlCommand("INSERT INTO public.tds_names VALUES (@l, @n) ON CONFLICT DO NOTHING", _pg)
                    c.Parameters.AddWithValue("l", kv.Key) : c.Parameters.AddWithValue("n", kv.Value) : c.ExecuteNonQuery()
                End Using
            Next
        End SyncLock
    End Sub

    ' '' written to a numeric or datetime column: SQL Server stores 0 / 1900-01-01, PostgreSQL refuses it.
    Private Sub FixEmpty(st As List(Of Tok))
        If Not st.Any(Function(t) t.Kind = TK.Str AndAlso t.Text.Trim("'"c, " "c) = "") Then Return
        Dim i = If(st(0).Is_("INSERT"), If(st(1).Is_("INTO"), 2, 1), 1)
        Dim tbl = st(i).Text : i += 1
        If i + 1 < st.Count AndAlso st(i).Is_(".") Then tbl &= "." & st(i + 1).Text : i += 2
        Dim cols = GetCols(tbl) : If cols Is Nothing Then Return
        Dim fix = Sub(k As Integer, col As String)
                      If k >= st.Count OrElse st(k).Kind <> TK.Str OrElse st(k).Text.Trim("'"c, " "c) <> "" Then Return
                      If k + 1 < st.Count AndAlso Not st(k + 1).Is_(",", ")", "WHERE", "FROM") Then Return
                      Dim c = cols.FirstOrDefault(Function(x) x(0) = col.ToLowerInvariant())
                      If c Is Nothing Then Return
                      If c(1) = "N" Then st(k) = New Tok(TK.Num, "0")
                      If c(1) = "D" Then st(k) = New Tok(TK.Str, "'1900-01-01'")
                  End Sub
        If st(0).Is_("INSERT") Then
            Dim names As New List(Of String)
            If st(i).Is_("(") Then
                Dim e = Close(st, i)
                For j = i + 1 To e - 1
                    If st(j).Kind = TK.Word OrElse st(j).Kind = TK.Quoted Then names.Add(st(j).Text.Trim(""""c))
                Next
                i = e + 1
            Else
                names = cols.Select(Function(x) x(0)).ToList()
            End If
            If i >= st.Count OrElse Not st(i).Is_("VALUES") Then Return
            i += 1
            While i < st.Count AndAlso st(i).Is_("(")
                Dim e = Close(st, i), ci = 0, d = 0
                For j = i + 1 To e - 1
                    If st(j).Is_("(") Then d += 1
                    If st(j).Is_(")") Then d -= 1
                    If d = 0 AndAlso st(j).Is_(",") Then ci += 1 : Continue For
                    If d = 0 AndAlso st(j - 1).Is_("(", ",") AndAlso ci < names.Count Then fix(j, names(ci))
                Next
                i = e + 1
                If i < st.Count AndAlso st(i).Is_(",") Then i += 1
            End While
        Else
            Dim d = 0
            For j = i To st.Count - 3
                If st(j).Is_("(") Then d += 1
                If st(j).Is_(")") Then d -= 1
                If d = 0 AndAlso st(j).Kind = TK.Word AndAlso st(j - 1).Is_("SET", ",") AndAlso st(j + 1).Is_("=") Then fix(j + 2, st(j).Text)
            Next
        End If
    End Sub

    ' Column names and type categories (N numeric, D datetime, ...) of a table, cached.
    Private Function GetCols(tbl As String) As List(Of String())
        Dim key = _cat.ToLowerInvariant() & "|" & tbl.ToLowerInvariant()
        SyncLock ColTypes
            If ColTypes.ContainsKey(key) Then Return ColTypes(key)
        End SyncLock
        Dim r As New List(Of String())
        Using c As New NpgsqlCommand("SELECT a.attname::text, t.typcategory::text FROM pg_attribute a JOIN pg_type t ON t.oid = a.atttypid WHERE a.attrelid = to_regclass(@t) AND a.attnum > 0 AND NOT a.attisdropped ORDER BY a.attnum", _pg)
            c.Parameters.AddWithValue("t", tbl.ToLowerInvariant())
            Using rd = c.ExecuteReader()
                While rd.Read() : r.Add({rd.GetString(0), rd.GetString(1)}) : End While
            End Using
        End Using
        SyncLock ColTypes : ColTypes(key) = r : End SyncLock
        Return r
    End Function

    ' ---------- result sets ----------
    Private _lastRows As Long
    Private Shared ReadOnly Unnamed As String() = {"?column?", "tsql_convert", "tsql_todate", "int4", "int8", "numeric", "varchar", "text", "timestamp", "bpchar", "float8", "case", "coalesce", "isnull", "count", "sum", "max", "min", "avg", "upper", "lower", "substring", "ltrim", "rtrim", "replace", "year", "month", "day", "len", "getdate", "datepart", "datediff", "dateadd", "round", "abs", "left", "right"}

    Private Sub SendRows(r As NpgsqlDataReader, selNames As Dictionary(Of String, String))
        Dim n = r.FieldCount
        Dim schema = If(Enumerable.Range(0, n).Any(Function(i) r.GetFieldType(i) Is GetType(Decimal)), r.GetColumnSchema(), Nothing)
        Dim rows As New List(Of Object())
        While r.Read()
            Dim v(n - 1) As Object
            For i = 0 To n - 1
                Try
                    v(i) = r.GetValue(i)
                Catch ex As InvalidCastException
                    v(i) = r.GetFieldValue(Of String)(i)
                End Try
            Next
            rows.Add(v)
        End While
        _lastRows = rows.Count
        Dim kinds(n - 1) As String, prec(n - 1) As Integer, scale(n - 1) As Integer
        Emit(&H81) : U16(n)
        For i = 0 To n - 1
            Dim ft = r.GetFieldType(i), col = i
            Dim k As String
            If ft Is GetType(Integer) OrElse ft Is GetType(Short) OrElse ft Is GetType(Byte) Then
                k = "int"
            ElseIf ft Is GetType(Long) Then
                ' A PostgreSQL bigint column is reported as int when every returned value fits in
                ' 32 bits. SQL Server reports the column's declared type regardless of the values
                ' in the result.
                k = If(rows.All(Function(x) x(col) Is DBNull.Value OrElse (CLng(x(col)) >= Integer.MinValue AndAlso CLng(x(col)) <= Integer.MaxValue)), "int", "bigint")
            ElseIf ft Is GetType(Decimal) Then
                k = "dec"
                If schema(i).NumericPrecision.HasValue AndAlso schema(i).NumericPrecision.Value > 0 AndAlso schema(i).NumericPrecision.Value <= 38 Then
                    prec(i) = schema(i).NumericPrecision.Value : scale(i) = If(schema(i).NumericScale, 0)
                Else
                    prec(i) = 38
                    scale(i) = rows.Select(Function(x) If(x(col) Is DBNull.Value, 0, (Decimal.GetBits(CDec(x(col)))(3) >> 16) And 255)).DefaultIfEmpty(0).Max()
                End If
            ElseIf ft Is GetType(Double) Then
                k = "float"
            ElseIf ft Is GetType(Single) Then
                k = "real"
            ElseIf ft Is GetType(Boolean) Then
                k = "bit"
            ElseIf ft Is GetType(Date) OrElse ft Is GetType(DateTimeOffset) OrElse ft Is GetType(DateOnly) Then
                k = "datetime"
            ElseIf ft Is GetType(Byte()) Then
                k = "binary"
            Else
                ' A text column is typed from the lengths of the values returned: nvarchar(4000)
                ' when all fit, otherwise nvarchar(max), and always as Unicode. SQL Server reports
                ' the declared type, length and character kind of the column instead.
                k = If(rows.All(Function(x) x(col) Is DBNull.Value OrElse Str(x(col)).Length <= 4000), "nvarchar", "ntext")
            End If
            kinds(i) = k
            ' Every column is flagged nullable, whatever its definition. SQL Server sets this flag
            ' from the column's actual nullability.
            I32(0) : U16(1) ' user type, flags: nullable
            Select Case k
                Case "int" : Emit(&H26, 4)
                Case "bigint" : Emit(&H26, 8)
                Case "dec" : Emit(&H6A, 17, CByte(prec(i)), CByte(scale(i)))
                Case "float" : Emit(&H6D, 8)
                Case "real" : Emit(&H6D, 4)
                Case "bit" : Emit(&H68, 1)
                Case "datetime" : Emit(&H6F, 8)
                Case "binary" : Emit(&HA5) : U16(&HFFFF)
                Case "nvarchar" : Emit(&HE7) : U16(8000) : Emit(Collation)
                Case Else : Emit(&HE7) : U16(&HFFFF) : Emit(Collation)
            End Select
            BStr(ColName(r.GetName(i), selNames))
        Next
        For Each v In rows
            Emit(&HD1)
            For i = 0 To n - 1
                WriteValue(kinds(i), v(i), scale(i))
            Next
        Next
    End Sub

    Private Shared Function Str(o As Object) As String
        If TypeOf o Is String Then Return CStr(o)
        Return Convert.ToString(o, Globalization.CultureInfo.InvariantCulture)
    End Function

    ' Column name as SQL Server would spell it: from the query's select list, else the schema, else unnamed.
    Private Function ColName(pg As String, selNames As Dictionary(Of String, String)) As String
        Dim l = pg.ToLowerInvariant(), s As String = Nothing
        If selNames.TryGetValue(l, s) Then Return s
        SyncLock Names
            If Names.TryGetValue(l, s) Then Return s
        End SyncLock
        If Unnamed.Contains(l) Then Return ""
        Return pg
    End Function

    Private Sub WriteValue(k As String, v As Object, scale As Integer)
        Dim isNull = v Is DBNull.Value OrElse v Is Nothing
        Select Case k
            Case "int", "bigint", "float", "real", "bit", "datetime", "dec"
                If isNull Then Emit(0) : Return
        End Select
        Select Case k
            Case "int" : Emit(4) : I32(Convert.ToInt32(v))
            Case "bigint" : Emit(8) : I64(Convert.ToInt64(v))
            Case "float" : Emit(8) : Emit(BitConverter.GetBytes(Convert.ToDouble(v)))
            Case "real" : Emit(4) : Emit(BitConverter.GetBytes(Convert.ToSingle(v)))
            Case "bit" : Emit(1) : Emit(If(CBool(v), 1, 0))
            Case "datetime"
                Dim d As Date
                If TypeOf v Is DateTimeOffset Then
                    d = CType(v, DateTimeOffset).LocalDateTime
                ElseIf TypeOf v Is DateOnly Then
                    d = CType(v, DateOnly).ToDateTime(TimeOnly.MinValue)
                Else
                    d = CDate(v)
                    If d.Kind = DateTimeKind.Utc Then d = d.ToLocalTime()
                End If
                Dim days = CInt(Math.Floor((d.Date - New Date(1900, 1, 1)).TotalDays))
                Dim ticks = CUInt(Math.Min(25919999, Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3)))
                Emit(8) : I32(days) : Emit(BitConverter.GetBytes(ticks))
            Case "dec"
                Dim dv = CDec(v)
                If scale <= 28 Then dv = Math.Round(dv, scale)
                Dim bits = Decimal.GetBits(dv)
                Dim mag = (New BigInteger(bits(2) And &HFFFFFFFFL) << 64) Or (New BigInteger(bits(1) And &HFFFFFFFFL) << 32) Or New BigInteger(bits(0) And &HFFFFFFFFL)
                mag *= BigInteger.Pow(10, Math.Max(0, scale - ((bits(3) >> 16) And 255)))
                Dim bytes = mag.ToByteArray()
                Dim buf(15) As Byte
                Array.Copy(bytes, buf, Math.Min(16, bytes.Length))
                Emit(17) : Emit(If(dv < 0, 0, 1)) : Emit(buf)
            Case "nvarchar"
                If isNull Then U16(&HFFFF) : Return
                Dim bb = Encoding.Unicode.GetBytes(Str(v)) : U16(bb.Length) : Emit(bb)
            Case Else ' PLP: nvarchar(max), varbinary(max)
                If isNull Then I64(-1) : Return
                Dim bb = If(TypeOf v Is Byte(), CType(v, Byte()), Encoding.Unicode.GetBytes(Str(v)))
                I64(bb.Length)
                If bb.Length > 0 Then I32(bb.Length) : Emit(bb)
                I32(0)
        End Select
    End Sub
End Class
