' Stand-in for Microsoft SQL Server: T-SQL tokenizer, statement splitter and the rewrite of what PostgreSQL can't parse
' (TOP, CONVERT, datepart words, dbo./[x], UPDATE t SET t.col, UPDATE ... FROM join, TRUNCATE, CREATE TABLE types).
Imports System.Text

Public Enum TK
    Word
    Quoted
    Str
    Num
    Sym
    Var
End Enum

Public Class Tok
    Public Kind As TK
    Public Text As String
    Sub New(k As TK, t As String)
        Kind = k : Text = t
    End Sub
    Public Function Is_(ParamArray words() As String) As Boolean
        If Kind <> TK.Word AndAlso Kind <> TK.Sym Then Return False
        For Each w In words
            If String.Equals(Text, w, StringComparison.OrdinalIgnoreCase) Then Return True
        Next
        Return False
    End Function
    Public ReadOnly Property Upper As String
        Get
            Return Text.ToUpperInvariant()
        End Get
    End Property
End Class

Public Module TSql
    Public ReadOnly Catalogs As String() = {"pos_admin", "pos_admin_report", "printserver"}

    ' Splits T-SQL text into tokens; comments dropped, [x] and "x" become identifiers, N'..' a plain string.
    Public Function Tokenize(s As String) As List(Of Tok)
        Dim r As New List(Of Tok), i = 0, n = s.Length
        While i < n
            Dim c = s(i)
            If Char.IsWhiteSpace(c) Then
                i += 1
            ElseIf c = "-"c AndAlso i + 1 < n AndAlso s(i + 1) = "-"c Then
                While i < n AndAlso s(i) <> vbLf : i += 1 : End While
            ElseIf c = "/"c AndAlso i + 1 < n AndAlso s(i + 1) = "*"c Then
                Dim e = s.IndexOf("*/", i + 2) : i = If(e < 0, n, e + 2)
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso s(i + 1) = "'"c) Then
                If c <> "'"c Then i += 1
                Dim j = i + 1
                While j < n
                    If s(j) = "'"c Then
                        If j + 1 < n AndAlso s(j + 1) = "'"c Then j += 2 Else Exit While
                    Else
                        j += 1
                    End If
                End While
                r.Add(New Tok(TK.Str, s.Substring(i, Math.Min(j + 1, n) - i))) : i = j + 1
            ElseIf c = "["c OrElse c = """"c Then
                ' A bracketed name ends at the first ] and a quoted name at the next quote. SQL
                ' Server reads ]] inside brackets as one ] in the name, and "" inside a quoted
                ' name as one quote.
                Dim e = s.IndexOf(If(c = "["c, "]"c, """"c), i + 1) : If e < 0 Then e = n
                Dim name = s.Substring(i + 1, e - i - 1)
                If name.Length > 0 AndAlso name.All(Function(ch) Char.IsLetterOrDigit(ch) OrElse ch = "_"c) AndAlso Not Char.IsDigit(name(0)) Then
                    r.Add(New Tok(TK.Word, name))
                Else
                    r.Add(New Tok(TK.Quoted, """" & name.ToLowerInvariant().Replace("""", """""") & """"))
                End If
                i = e + 1
            ElseIf c = "0"c AndAlso i + 1 < n AndAlso (s(i + 1) = "x"c OrElse s(i + 1) = "X"c) Then
                Dim j = i + 2
                While j < n AndAlso Uri.IsHexDigit(s(j)) : j += 1 : End While
                r.Add(New Tok(TK.Str, "'\x" & s.Substring(i + 2, j - i - 2) & "'::bytea")) : i = j
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(s(i + 1))) Then
                Dim j = i
                While j < n AndAlso (Char.IsDigit(s(j)) OrElse s(j) = "."c) : j += 1 : End While
                If j < n AndAlso (s(j) = "e"c OrElse s(j) = "E"c) AndAlso j + 1 < n AndAlso (Char.IsDigit(s(j + 1)) OrElse s(j + 1) = "-"c OrElse s(j + 1) = "+"c) Then
                    j += 2
                    While j < n AndAlso Char.IsDigit(s(j)) : j += 1 : End While
                End If
                r.Add(New Tok(TK.Num, s.Substring(i, j - i))) : i = j
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "@"c OrElse c = "#"c Then
                Dim j = i + 1
                While j < n AndAlso (Char.IsLetterOrDigit(s(j)) OrElse s(j) = "_"c OrElse s(j) = "@"c OrElse s(j) = "#"c OrElse s(j) = "$"c) : j += 1 : End While
                r.Add(New Tok(If(c = "@"c, TK.Var, TK.Word), s.Substring(i, j - i))) : i = j
            Else
                Dim two = If(i + 1 < n, s.Substring(i, 2), "")
                If two = "<>" OrElse two = "<=" OrElse two = ">=" OrElse two = "!=" OrElse two = "||" OrElse two = "::" Then
                    r.Add(New Tok(TK.Sym, two)) : i += 2
                ElseIf two = "!<" Then
                    r.Add(New Tok(TK.Sym, ">=")) : i += 2
                ElseIf two = "!>" Then
                    r.Add(New Tok(TK.Sym, "<=")) : i += 2
                Else
                    r.Add(New Tok(TK.Sym, c.ToString())) : i += 1
                End If
            End If
        End While
        Return r
    End Function

    Private Function First(st As List(Of Tok)) As String
        Return If(st.Count > 0 AndAlso st(0).Kind = TK.Word, st(0).Upper, "")
    End Function

    ' Splits a batch into statements: at ';' and where a new statement keyword starts (T-SQL needs no separator).
    Public Function Split(toks As List(Of Tok)) As List(Of List(Of Tok))
        Dim r As New List(Of List(Of Tok)), cur As New List(Of Tok), depth = 0
        Dim hasBody = False
        For Each t In toks
            If t.Is_("(") Then depth += 1
            If t.Is_(")") Then depth -= 1
            If depth = 0 AndAlso t.Is_(";") Then
                If cur.Count > 0 Then r.Add(cur)
                cur = New List(Of Tok) : hasBody = False : Continue For
            End If
            If depth = 0 AndAlso cur.Count > 0 AndAlso t.Kind = TK.Word Then
                Dim prev = cur(cur.Count - 1).Upper, f = First(cur), brk = False
                Select Case t.Upper
                    Case "INSERT", "CREATE", "DROP", "ALTER", "TRUNCATE", "USE", "DECLARE", "PRINT", "EXEC", "EXECUTE"
                        brk = True
                    Case "DELETE", "UPDATE"
                        brk = prev <> "ON" AndAlso prev <> "FOR"
                    Case "SET"
                        brk = f <> "UPDATE" AndAlso prev <> "DELETE" AndAlso prev <> "UPDATE"
                    Case "SELECT"
                        If prev <> "UNION" AndAlso prev <> "ALL" AndAlso prev <> "EXCEPT" AndAlso prev <> "INTERSECT" AndAlso prev <> "AS" Then
                            brk = If(f = "INSERT", hasBody, f <> "")
                        End If
                End Select
                If brk Then r.Add(cur) : cur = New List(Of Tok) : hasBody = False
            End If
            If depth = 0 AndAlso t.Is_("VALUES", "SELECT") Then hasBody = True
            cur.Add(t)
        Next
        If cur.Count > 0 Then r.Add(cur)
        Return r
    End Function

    Public Function Join(toks As List(Of Tok)) As String
        Dim sb As New StringBuilder
        For Each t In toks
            If sb.Length > 0 Then sb.Append(" "c)
            sb.Append(t.Text)
        Next
        Return sb.ToString()
    End Function

    ' Index of the matching ")" for the "(" at i.
    Public Function Close(st As List(Of Tok), i As Integer) As Integer
        Dim d = 0
        For j = i To st.Count - 1
            If st(j).Is_("(") Then d += 1
            If st(j).Is_(")") Then d -= 1 : If d = 0 Then Return j
        Next
        Return st.Count - 1
    End Function

    ' Splits the tokens between "(" at i and its ")" into the comma-separated arguments.
    Private Function Args(st As List(Of Tok), i As Integer, ByRef e As Integer) As List(Of List(Of Tok))
        e = Close(st, i)
        Dim r As New List(Of List(Of Tok)), cur As New List(Of Tok), d = 0
        For j = i + 1 To e - 1
            If st(j).Is_("(") Then d += 1
            If st(j).Is_(")") Then d -= 1
            If d = 0 AndAlso st(j).Is_(",") Then r.Add(cur) : cur = New List(Of Tok) : Continue For
            cur.Add(st(j))
        Next
        r.Add(cur)
        Return r
    End Function

    Private Function Tokens(ParamArray s() As String) As List(Of Tok)
        Return s.Select(Function(x) New Tok(If(x.StartsWith("'"), TK.Str, TK.Word), x)).ToList()
    End Function

    ' Maps a T-SQL type (name plus its "(..)" tokens) to PostgreSQL; stored = True for table columns (text becomes citext).
    Public Function MapType(name As String, parms As List(Of Tok), stored As Boolean) As List(Of Tok)
        Dim p = If(parms.Any(Function(t) t.Is_("MAX")), New List(Of Tok), parms)
        Select Case name.ToLowerInvariant()
            Case "nvarchar", "varchar", "nchar", "char", "ntext", "text", "sysname", "xml", "character"
                ' Stored character columns lose their length here, so an nvarchar(10) column takes
                ' a value of any length. SQL Server rejects a longer value by default with a
                ' truncation error.
                If stored Then Return Tokens("citext")
                Dim b = Tokens(If(name.ToLowerInvariant().EndsWith("char"), If(name.ToLowerInvariant().EndsWith("varchar"), "varchar", "char"), "text"))
                If name.ToLowerInvariant().EndsWith("char") Then b.AddRange(p)
                Return b
            ' All three become timestamp and keep their fractional seconds, and any datetime2(n)
            ' precision is dropped. SQL Server rounds datetime to steps of 1/300 second and
            ' smalldatetime to the minute.
            Case "datetime", "smalldatetime", "datetime2" : Return Tokens("timestamp")
            Case "money" : Return Tokens("numeric(19,4)")
            Case "smallmoney" : Return Tokens("numeric(10,4)")
            ' smallint accepts -32768 to 32767. SQL Server's tinyint accepts only 0 to 255 and
            ' rejects any other value.
            Case "tinyint" : Return Tokens("smallint")
            Case "bit" : Return Tokens("boolean")
            ' Any float(n) argument is ignored, and the type is always double precision. SQL
            ' Server stores float(1) to float(24) as the 4-byte real.
            Case "float" : Return Tokens("double", "precision")
            Case "image", "varbinary", "binary" : Return Tokens("bytea")
            Case "uniqueidentifier" : Return Tokens("uuid")
            Case "int", "integer", "bigint", "smallint", "real", "date", "time" : Return Tokens(name)
        End Select
        Dim r = Tokens(name) : r.AddRange(p) : Return r
    End Function

    ' Type tokens at st(i): returns the end index (exclusive) of the type name plus its "(..)".
    Private Function TypeEnd(st As List(Of Tok), i As Integer) As Integer
        Dim j = i + 1
        If j < st.Count AndAlso st(i).Is_("double") AndAlso st(j).Is_("precision") Then j += 1
        If j < st.Count AndAlso st(j).Is_("(") Then j = Close(st, j) + 1
        Return j
    End Function

    Private Function MapTypeAt(st As List(Of Tok), i As Integer, stored As Boolean) As Integer
        Dim e = TypeEnd(st, i)
        Dim m = MapType(st(i).Text, st.GetRange(i + 1, e - i - 1), stored)
        st.RemoveRange(i, e - i) : st.InsertRange(i, m)
        Return i + m.Count
    End Function

    Private Function IsCharType(t As List(Of Tok)) As Boolean
        Return t.Count > 0 AndAlso t(0).Text.ToLowerInvariant() Like "*char*"
    End Function

    ' Rewrites one T-SQL statement in place into PostgreSQL syntax.
    Public Sub Rewrite(st As List(Of Tok), names As Dictionary(Of String, String))
        ' dbo. prefixes, Catalog.dbo.x -> catalog.x
        For i = st.Count - 2 To 0 Step -1
            If st(i).Is_("dbo") AndAlso st(i + 1).Is_(".") Then
                st.RemoveRange(i, 2)
                If i >= 2 AndAlso st(i - 1).Is_(".") Then st(i - 2).Text = st(i - 2).Text.ToLowerInvariant()
            ElseIf st(i).Kind = TK.Word AndAlso st(i + 1).Is_(".") AndAlso i + 2 < st.Count AndAlso st(i + 2).Is_(".") AndAlso Catalogs.Contains(st(i).Text.ToLowerInvariant()) Then
                st.RemoveAt(i + 1) : st(i).Text = st(i).Text.ToLowerInvariant()
            End If
        Next
        ' TOP n -> LIMIT n at the end of the same SELECT level
        Dim k = 0
        While k < st.Count
            If st(k).Is_("SELECT") Then
                Dim j = k + 1
                If j < st.Count AndAlso st(j).Is_("DISTINCT", "ALL") Then j += 1
                If j + 1 < st.Count AndAlso st(j).Is_("TOP") Then
                    Dim cnt As List(Of Tok), e = j + 2
                    If st(j + 1).Is_("(") Then
                        e = Close(st, j + 1) + 1 : cnt = st.GetRange(j + 1, e - j - 1)
                    Else
                        cnt = st.GetRange(j + 1, 1)
                    End If
                    st.RemoveRange(j, e - j)
                    Dim d = 0, p = j
                    While p < st.Count
                        If st(p).Is_("(") Then d += 1
                        If st(p).Is_(")") Then
                            d -= 1 : If d < 0 Then Exit While
                        End If
                        p += 1
                    End While
                    Dim lim = Tokens("LIMIT") : lim.AddRange(cnt)
                    st.InsertRange(p, lim)
                End If
            End If
            k += 1
        End While
        ' functions
        k = 0
        While k < st.Count - 1
            Dim t = st(k)
            If t.Kind = TK.Word AndAlso st(k + 1).Is_("(") Then
                Select Case t.Upper
                    Case "CONVERT"
                        Dim e As Integer, a = Args(st, k + 1, e)
                        Dim rep As New List(Of Tok)
                        If a.Count >= 3 Then
                            rep = Tokens(If(IsCharType(a(0)), "tsql_convert", If(a(0).Count > 0 AndAlso a(0)(0).Text.ToLowerInvariant() Like "*date*", "tsql_todate", "tsql_convert")), "(")
                            rep.AddRange(a(1)) : rep.AddRange(Tokens(",")) : rep.AddRange(a(2)) : rep.AddRange(Tokens(")"))
                        Else
                            rep = Tokens("CAST", "(") : rep.AddRange(a(1)) : rep.AddRange(Tokens("AS"))
                            rep.AddRange(MapType(a(0)(0).Text, a(0).Skip(1).ToList(), False)) : rep.AddRange(Tokens(")"))
                        End If
                        st.RemoveRange(k, e - k + 1) : st.InsertRange(k, rep)
                        Continue While
                    Case "CAST"
                        Dim e = Close(st, k + 1), d = 0
                        For j = k + 2 To e - 1
                            If st(j).Is_("(") Then d += 1
                            If st(j).Is_(")") Then d -= 1
                            If d = 0 AndAlso st(j).Is_("AS") AndAlso j + 1 < e Then MapTypeAt(st, j + 1, False) : Exit For
                        Next
                    Case "DATEADD", "DATEDIFF", "DATEPART", "DATENAME"
                        If k + 2 < st.Count AndAlso st(k + 2).Kind = TK.Word Then st(k + 2) = New Tok(TK.Str, "'" & st(k + 2).Text.ToLowerInvariant() & "'")
                End Select
            End If
            k += 1
        End While
        If st.Count = 0 Then Return
        Select Case st(0).Upper
            Case "UPDATE" : RewriteUpdate(st)
            Case "TRUNCATE" : st.AddRange(Tokens("RESTART", "IDENTITY"))
            Case "CREATE"
                If st.Count > 3 AndAlso st(1).Is_("TABLE") Then RewriteCreate(st, names)
                If st.Count > 3 AndAlso st(1).Is_("NONCLUSTERED", "CLUSTERED") Then st.RemoveAt(1)
                If st.Count > 3 AndAlso st(1).Is_("UNIQUE") AndAlso st(2).Is_("NONCLUSTERED", "CLUSTERED") Then st.RemoveAt(2)
            Case "ALTER"
                ' ALTER TABLE t ADD col type ... / ALTER COLUMN col type
                For i = 3 To st.Count - 3
                    If st(i).Is_("ADD", "COLUMN") AndAlso Not st(i + 1).Is_("CONSTRAINT", "PRIMARY", "FOREIGN", "UNIQUE", "CHECK") Then
                        If st(i).Is_("COLUMN") Then st.InsertRange(i + 2, Tokens("TYPE"))
                        names(st(i + 1).Text.ToLowerInvariant()) = st(i + 1).Text
                        MapTypeAt(st, i + If(st(i).Is_("COLUMN"), 3, 2), True) : Exit For
                    End If
                Next
        End Select
    End Sub

    Private Function FindTop(st As List(Of Tok), from As Integer, ParamArray words() As String) As Integer
        Dim d = 0
        For j = from To st.Count - 1
            If st(j).Is_("(") Then d += 1
            If st(j).Is_(")") Then d -= 1
            If d = 0 AndAlso st(j).Is_(words) Then Return j
        Next
        Return -1
    End Function

    ' UPDATE t SET t.col = .. -> SET col = ..; UPDATE t SET .. FROM x JOIN t ON c WHERE w -> FROM x WHERE (c) AND (w).
    Private Sub RewriteUpdate(st As List(Of Tok))
        Dim target = st(1).Text.ToLowerInvariant()
        Dim s = FindTop(st, 0, "SET") : If s < 0 Then Return
        Dim d = 0, j = s + 1
        While j < st.Count - 3
            If st(j).Is_("(") Then d += 1
            If st(j).Is_(")") Then d -= 1
            If d = 0 AndAlso st(j).Is_("FROM", "WHERE") Then Exit While
            If d = 0 AndAlso st(j - 1).Is_("SET", ",") AndAlso st(j).Kind = TK.Word AndAlso st(j + 1).Is_(".") AndAlso st(j + 3).Is_("=") Then st.RemoveRange(j, 2)
            j += 1
        End While
        Dim f = FindTop(st, s, "FROM") : If f < 0 Then Return
        Dim jn = f + 1
        While True
            jn = FindTop(st, jn, "JOIN") : If jn < 0 Then Exit While
            If jn + 2 < st.Count AndAlso st(jn + 1).Text.ToLowerInvariant() = target AndAlso st(jn + 2).Is_("ON") Then
                Dim st0 = jn
                While st0 - 1 > f AndAlso st(st0 - 1).Is_("INNER", "LEFT", "RIGHT", "OUTER", "FULL") : st0 -= 1 : End While
                Dim ce = FindTop(st, jn + 3, "JOIN", "WHERE", "INNER", "LEFT", "RIGHT", "CROSS")
                If ce < 0 Then ce = st.Count
                Dim cond = st.GetRange(jn + 3, ce - jn - 3)
                st.RemoveRange(st0, ce - st0)
                Dim wh = FindTop(st, f, "WHERE")
                Dim add = Tokens("(") : add.AddRange(cond) : add.AddRange(Tokens(")"))
                If wh < 0 Then
                    st.AddRange(Tokens("WHERE")) : st.AddRange(add)
                Else
                    add.AddRange(Tokens("AND", "(")) : st.InsertRange(wh + 1, add) : st.AddRange(Tokens(")"))
                End If
                Exit While
            End If
            jn += 1
        End While
    End Sub

    ' CREATE TABLE: column types, IDENTITY, CLUSTERED/ASC, trailing WITH(..)/ON [PRIMARY]; records column spellings.
    Private Sub RewriteCreate(st As List(Of Tok), names As Dictionary(Of String, String))
        Dim o = 0
        For i = 2 To st.Count - 1
            If st(i).Is_("(") Then o = i : Exit For
        Next
        If o = 0 Then Return
        Dim e = Close(st, o)
        If e < st.Count - 1 Then st.RemoveRange(e + 1, st.Count - e - 1)
        Dim i2 = o + 1, itemStart = True
        While i2 < st.Count - 1
            Dim t = st(i2)
            If itemStart Then
                itemStart = False
                If Not t.Is_("CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK", "INDEX") AndAlso i2 + 1 < st.Count Then
                    If t.Kind = TK.Word Then names(t.Text.ToLowerInvariant()) = t.Text
                    i2 = MapTypeAt(st, i2 + 1, True) : Continue While
                End If
            End If
            If t.Is_("(") Then i2 = Close(st, i2)
            If t.Is_("CLUSTERED", "NONCLUSTERED", "ASC", "DESC", "ROWGUIDCOL") Then st.RemoveAt(i2) : Continue While
            If t.Is_("COLLATE") Then st.RemoveRange(i2, 2) : Continue While
            If t.Is_("IDENTITY") Then
                ' BY DEFAULT lets an INSERT give the column a value of its own. SQL Server refuses
                ' an explicit value for an IDENTITY column unless IDENTITY_INSERT is ON for that
                ' table.
                Dim rep = Tokens("GENERATED", "BY", "DEFAULT", "AS", "IDENTITY"), n = 1
                If i2 + 1 < st.Count AndAlso st(i2 + 1).Is_("(") Then
                    Dim ce As Integer, a = Args(st, i2 + 1, ce)
                    n = ce - i2 + 1
                    If a.Count = 2 Then rep.AddRange(Tokens("(", "START", "WITH", a(0)(0).Text, "INCREMENT", "BY", a(1)(0).Text, ")"))
                End If
                st.RemoveRange(i2, n) : st.InsertRange(i2, rep) : i2 += rep.Count : Continue While
            End If
            If t.Is_(",") Then itemStart = True
            i2 += 1
        End While
        ' ASC/DESC inside PRIMARY KEY (..) lists
        For i = st.Count - 1 To o Step -1
            If st(i).Is_("ASC", "DESC", "CLUSTERED", "NONCLUSTERED") Then st.RemoveAt(i)
        Next
    End Sub

    ' Original spellings of result names: the last word of each SELECT-list item (alias or column) first, then any
    ' other identifier in the lists.
    Public Function SelectNames(toks As List(Of Tok)) As Dictionary(Of String, String)
        Dim r As New Dictionary(Of String, String), weak As New Dictionary(Of String, String), inList As New Stack(Of Integer), d = 0
        For i = 0 To toks.Count - 1
            Dim t = toks(i)
            If t.Is_("(") Then d += 1
            If t.Is_(")") Then d -= 1
            If t.Is_("SELECT") Then inList.Push(d) : Continue For
            If inList.Count > 0 AndAlso (inList.Peek() > d OrElse (inList.Peek() = d AndAlso t.Is_("FROM", "INTO", "UNION", "WHERE"))) Then inList.Pop()
            If inList.Count = 0 OrElse t.Kind <> TK.Word OrElse (i + 1 < toks.Count AndAlso toks(i + 1).Is_("(")) OrElse t.Is_("END", "NULL", "AS", "DISTINCT") Then Continue For
            Dim l = t.Text.ToLowerInvariant()
            Dim last = inList.Peek() = d AndAlso i + 1 < toks.Count AndAlso toks(i + 1).Is_(",", "FROM", "INTO", "UNION", ")")
            If last AndAlso Not r.ContainsKey(l) Then r(l) = t.Text
            If Not weak.ContainsKey(l) Then weak(l) = t.Text
        Next
        For Each kv In weak
            If Not r.ContainsKey(kv.Key) Then r(kv.Key) = kv.Value
        Next
        Return r
    End Function
End Module
