' Stand-in for SQL Server, for this program's runs and tests: rewrites T-SQL statements into SQLite's dialect.

''' <summary>A token: Kind I identifier, Q quoted identifier, S string, N number, P parameter, O operator.</summary>
Friend Class Tok
    Public ReadOnly Kind As Char, Text As String
    Public Sub New(kind As Char, text As String)
        Me.Kind = kind : Me.Text = text
    End Sub
    Public ReadOnly Property IsName As Boolean
        Get
            Return Kind = "I"c OrElse Kind = "Q"c
        End Get
    End Property
    Public Function Kw(word As String) As Boolean
        Return Kind = "I"c AndAlso Text.Equals(word, StringComparison.OrdinalIgnoreCase)
    End Function
    Public Function Op(s As String) As Boolean
        Return Kind = "O"c AndAlso Text = s
    End Function
    Public Overrides Function ToString() As String
        If Kind = "S"c Then Return "'" & Text.Replace("'", "''") & "'"
        If Kind = "Q"c Then Return """" & Text.Replace("""", """""") & """"
        Return Text
    End Function
End Class

Friend Module TsqlText
    Private ReadOnly TwoCharOps As String() = {"<>", "!=", "<=", ">=", "||"}

    Public Function Tokenize(sql As String) As List(Of Tok)
        Dim t As New List(Of Tok), i = 0, n = sql.Length
        Dim idChar = Function(ch As Char) Char.IsLetterOrDigit(ch) OrElse ch = "_"c OrElse ch = "#"c OrElse ch = "$"c OrElse ch = "@"c
        While i < n
            Dim c = sql(i), nx = If(i + 1 < n, sql(i + 1), ChrW(0)), j = i + 1
            If Char.IsWhiteSpace(c) Then
            ElseIf c = "-"c AndAlso nx = "-"c Then
                j = sql.IndexOf(vbLf, i)
                If j < 0 Then j = n
            ElseIf c = "/"c AndAlso nx = "*"c Then
                j = sql.IndexOf("*/", i + 2)
                j = If(j < 0, n, j + 2)
            ElseIf c = "'"c Then
                t.Add(New Tok("S"c, Quoted(sql, i, "'"c, j)))
            ElseIf (c = "N"c OrElse c = "n"c) AndAlso nx = "'"c Then
                t.Add(New Tok("S"c, Quoted(sql, i + 1, "'"c, j)))
            ElseIf c = "["c OrElse c = """"c Then
                t.Add(New Tok("Q"c, Quoted(sql, i, If(c = "["c, "]"c, """"c), j)))
            ElseIf c = "@"c OrElse Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c Then
                While j < n AndAlso idChar(sql(j))
                    j += 1
                End While
                t.Add(If(c = "@"c, New Tok("P"c, sql.Substring(i, j - i).ToLowerInvariant()), New Tok("I"c, sql.Substring(i, j - i))))
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso Char.IsDigit(nx)) Then
                While j < n AndAlso (Char.IsDigit(sql(j)) OrElse sql(j) = "."c)
                    j += 1
                End While
                If j + 1 < n AndAlso (sql(j) = "e"c OrElse sql(j) = "E"c) AndAlso (Char.IsDigit(sql(j + 1)) OrElse sql(j + 1) = "-"c OrElse sql(j + 1) = "+"c) Then
                    j += 2
                    While j < n AndAlso Char.IsDigit(sql(j))
                        j += 1
                    End While
                End If
                t.Add(New Tok("N"c, sql.Substring(i, j - i)))
            ElseIf TwoCharOps.Contains(c & nx) Then
                t.Add(New Tok("O"c, c & nx)) : j = i + 2
            Else
                t.Add(New Tok("O"c, c.ToString()))
            End If
            i = j
        End While
        Return t
    End Function

    Private Function Quoted(sql As String, start As Integer, close As Char, ByRef j As Integer) As String
        Dim sb As New StringBuilder, k = start + 1
        While k < sql.Length
            If sql(k) = close Then
                If k + 1 < sql.Length AndAlso sql(k + 1) = close Then
                    sb.Append(close) : k += 2 : Continue While
                End If
                j = k + 1
                Return sb.ToString()
            End If
            sb.Append(sql(k)) : k += 1
        End While
        Throw New TsqlError(105, "Unclosed quotation mark after the character string '" & sb.ToString() & "'.")
    End Function

    ''' <summary>Splits a batch into statements at top-level semicolons.</summary>
    Public Function Split(t As List(Of Tok)) As List(Of List(Of Tok))
        Dim all As New List(Of List(Of Tok)), cur As New List(Of Tok)
        ' Statements are split only at semicolons, so two statements written one after another
        ' with no semicolon between them stay one statement here, while SQL Server runs them as
        ' two.
        For Each x In t.Concat({New Tok("O"c, ";")})
            If x.Op(";") Then
                If cur.Count > 0 Then all.Add(cur)
                cur = New List(Of Tok)
            Else
                cur.Add(x)
            End If
        Next
        Return all
    End Function
End Module

''' <summary>
''' Rewrites one statement for SQLite: drops dbo./db.. qualifiers, names unnamed select columns empty,
''' routes T-SQL functions to tsql(...), turns string + into ||, converts values written to or compared
''' with typed columns, and puts the TSQLCI collation on character columns at CREATE TABLE.
''' </summary>
Friend Class Translator
    Private Shared ReadOnly None As New Tok("O"c, "")
    Private Shared ReadOnly Stops As String() = {"from", "where", "order", "group", "having", "union", "into"}
    Private Shared ReadOnly TextFuncs As String() = {"left", "right", "datename", "str", "rtrim", "ltrim", "upper", "lower", "substring", "substr", "replace", "trim"}
    Private Shared ReadOnly Compares As String() = {"=", "<>", "!=", "<", ">", "<=", ">="}
    Private Shared ReadOnly Arith As String() = {"+", "-", "*", "/", "%", "||"}
    Private ReadOnly t As List(Of Tok)
    Private ReadOnly types As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly columns As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly params As Dictionary(Of String, Object)
    Public ReadOnly Used As New List(Of String)

    Public Sub New(toks As List(Of Tok), c As SqliteConnection, params As Dictionary(Of String, Object))
        t = toks : Me.params = params
        Strip()
        For i = 0 To t.Count - 2
            If (t(i).Kw("from") OrElse t(i).Kw("join") OrElse t(i).Kw("into") OrElse t(i).Kw("update")) AndAlso t(i + 1).IsName Then Load(c, t(i + 1).Text)
        Next
        Dim verb = t(0).Text.ToLowerInvariant()
        If verb = "create" AndAlso Tk(1).Kw("table") Then Collate()
        If verb = "select" Then NameColumns()
        Functions()
        Concat()
        If verb = "insert" Then Values()
        If verb = "update" Then Sets()
        Comparisons()
        For Each x In t.Where(Function(k) k.Kind = "P"c)
            If Not params.ContainsKey(x.Text) Then Throw New TsqlError(137, "Must declare the scalar variable """ & x.Text & """.")
            If Not Used.Contains(x.Text) Then Used.Add(x.Text)
        Next
    End Sub

    Public Function Text() As String
        Return String.Join(" ", t)
    End Function

    Private Function Tk(i As Integer) As Tok
        Return If(i >= 0 AndAlso i < t.Count, t(i), None)
    End Function

    Private Function ColType(name As String) As String
        Dim d As String = Nothing
        Return If(types.TryGetValue(name, d), d, "")
    End Function

    Private Sub Load(c As SqliteConnection, table As String)
        If columns.ContainsKey(table) Then Return
        Dim names As New List(Of String)
        Using cmd = c.CreateCommand()
            cmd.CommandText = "PRAGMA table_info(" & New Tok("Q"c, table).ToString() & ")"
            Using r = cmd.ExecuteReader()
                While r.Read()
                    names.Add(r.GetString(1))
                    If Not types.ContainsKey(r.GetString(1)) Then types(r.GetString(1)) = r.GetString(2)
                End While
            End Using
        End Using
        columns(table) = names
    End Sub

    Private Function Match(i As Integer) As Integer
        Dim depth = 0
        For k = i To t.Count - 1
            If t(k).Op("(") Then depth += 1
            If t(k).Op(")") Then depth -= 1
            If depth = 0 Then Return k
        Next
        Return t.Count - 1
    End Function

    Private Function MatchBack(j As Integer) As Integer
        Dim depth = 0
        For k = j To 0 Step -1
            If t(k).Op(")") Then depth += 1
            If t(k).Op("(") Then depth -= 1
            If depth = 0 Then Return k
        Next
        Return 0
    End Function

    ''' <summary>End of the list item starting at i: the top-level comma, closing parenthesis or clause keyword after it.</summary>
    Private Function ItemEnd(i As Integer) As Integer
        Dim depth = 0
        While i < t.Count
            Dim x = t(i)
            If x.Op("(") Then
                depth += 1
            ElseIf x.Op(")") Then
                If depth = 0 Then Return i
                depth -= 1
            ElseIf depth = 0 AndAlso (x.Op(",") OrElse (x.Kind = "I"c AndAlso Stops.Contains(x.Text.ToLowerInvariant()))) Then
                Return i
            End If
            i += 1
        End While
        Return i
    End Function

    Private Sub Strip()
        Dim i = 0
        While i < t.Count
            If t(i).IsName AndAlso Tk(i + 1).Op(".") AndAlso Tk(i + 2).Op(".") Then
                t.RemoveRange(i, 3)
            ElseIf t(i).IsName AndAlso t(i).Text.Equals("dbo", StringComparison.OrdinalIgnoreCase) AndAlso Tk(i + 1).Op(".") Then
                Dim s = If(Tk(i - 1).Op(".") AndAlso Tk(i - 2).IsName, i - 2, i)
                t.RemoveRange(s, i + 2 - s)
                i = s
            Else
                i += 1
            End If
        End While
    End Sub

    Private Sub Collate()
        Dim i = t.FindIndex(Function(x) x.Op("(")) + 1
        If i = 0 Then Return
        Do
            Dim e = ItemEnd(i)
            If e - i >= 2 AndAlso t(i).IsName AndAlso CharType(t(i + 1).Text) Then
                Dim k = If(Tk(i + 2).Op("("), Match(i + 2) + 1, i + 2)
                t.InsertRange(k, {New Tok("I"c, "COLLATE"), New Tok("I"c, "TSQLCI")})
                e += 2
            End If
            If Not Tk(e).Op(",") Then Return
            i = e + 1
        Loop
    End Sub

    ''' <summary>Gives select items that SQL Server leaves unnamed a marker name, sent back as an empty name.</summary>
    Private Sub NameColumns()
        Dim i = 1, n = 0
        If Tk(i).Kw("distinct") OrElse Tk(i).Kw("all") Then i += 1
        If Tk(i).Kw("top") Then i += 2
        Do
            Dim e = ItemEnd(i), count = e - i
            Dim named = count = 1 AndAlso (t(i).IsName OrElse t(i).Op("*"))
            named = named OrElse (count = 3 AndAlso t(i).IsName AndAlso t(i + 1).Op("."))
            named = named OrElse (count >= 2 AndAlso (t(e - 1).IsName OrElse t(e - 1).Kind = "S"c) AndAlso (t(e - 2).Kw("as") OrElse EndsOperand(t(e - 2))))
            If count > 0 AndAlso Not named Then
                t.InsertRange(e, {New Tok("I"c, "AS"), New Tok("Q"c, ChrW(1) & n)})
                e += 2
            End If
            n += 1
            If Not Tk(e).Op(",") Then Return
            i = e + 1
        Loop
    End Sub

    Private Shared Function EndsOperand(x As Tok) As Boolean
        Return x.Kind <> "O"c OrElse x.Op(")")
    End Function

    ''' <summary>left(a,b) becomes tsql('left',a,b), datename(yy,d) tsql('datename','yy',d), cast(x as int) tsql('cv',x,'int',0),
    ''' convert(char(10),d,120) tsql('convert','char(10)',d,120).</summary>
    Private Sub Functions()
        For i = t.Count - 2 To 0 Step -1
            If t(i).Kind <> "I"c OrElse Not t(i + 1).Op("(") Then Continue For
            Dim f = t(i).Text.ToLowerInvariant()
            Select Case f
                Case "left", "right", "len", "datename", "datepart", "year", "month", "day", "getdate", "str"
                    If (f = "datename" OrElse f = "datepart") AndAlso Tk(i + 2).Kind = "I"c Then t(i + 2) = New Tok("S"c, t(i + 2).Text)
                    If Not Tk(i + 2).Op(")") Then t.Insert(i + 2, New Tok("O"c, ","))
                    t.Insert(i + 2, New Tok("S"c, f))
                    t(i) = New Tok("I"c, "tsql")
                Case "cast"
                    Dim e = Match(i + 1), base As String = Nothing, p, s As Integer
                    ParseType(Tk(e - 1).Text, base, p, s)
                    ' Only casts to an integer type go to tsql; any other cast reaches SQLite's
                    ' CAST as written, which turns a non-numeric string into 0 where SQL Server
                    ' raises a conversion error.
                    If Tk(e - 2).Kw("as") AndAlso IntType(base) Then
                        t.InsertRange(e, {New Tok("O"c, ","), New Tok("N"c, "0")})
                        t(e - 1) = New Tok("S"c, base)
                        t(e - 2) = New Tok("O"c, ",")
                        t.InsertRange(i + 2, {New Tok("S"c, "cv"), New Tok("O"c, ",")})
                        t(i) = New Tok("I"c, "tsql")
                    End If
                Case "isnull"
                    ' SQL Server's ISNULL returns the type of its first argument and may truncate
                    ' the second to fit, while SQLite's ifnull returns the second argument
                    ' unchanged.
                    t(i) = New Tok("I"c, "ifnull")
                Case "convert"
                    ' convert(char(10), d, 120): the type's tokens become one string argument.
                    Dim k = i + 2, depth = 0, decl = ""
                    While k < t.Count AndAlso Not (depth = 0 AndAlso t(k).Op(","))
                        If t(k).Op("(") Then depth += 1
                        If t(k).Op(")") Then depth -= 1
                        decl &= t(k).Text
                        t.RemoveAt(k)
                    End While
                    t.InsertRange(i + 2, {New Tok("S"c, f), New Tok("O"c, ","), New Tok("S"c, decl)})
                    t(i) = New Tok("I"c, "tsql")
            End Select
        Next
    End Sub

    Private Function OperandEnd(i As Integer) As Integer
        If Tk(i).Op("-") OrElse Tk(i).Op("+") Then Return OperandEnd(i + 1)
        If Tk(i).Op("(") Then Return Match(i) + 1
        If Tk(i).IsName AndAlso Tk(i + 1).Op("(") Then Return Match(i + 1) + 1
        If Tk(i).IsName AndAlso Tk(i + 1).Op(".") Then Return OperandEnd(i + 2)
        Return i + 1
    End Function

    Private Function OperandStart(j As Integer) As Integer
        If Tk(j).Op(")") Then
            Dim k = MatchBack(j)
            Return If(Tk(k - 1).IsName, k - 1, k)
        End If
        If Tk(j).IsName AndAlso Tk(j - 1).Op(".") AndAlso Tk(j - 2).IsName Then Return j - 2
        Return j
    End Function

    Private Function TextOperand(s As Integer, e As Integer) As Boolean
        Dim a = Tk(s)
        If a.Kind = "S"c Then Return e - s = 1
        Dim v As Object = Nothing
        If a.Kind = "P"c Then Return params.TryGetValue(a.Text, v) AndAlso TypeOf v Is String
        If a.IsName AndAlso Tk(s + 1).Op("(") Then Return TextFuncs.Contains(If(a.Text = "tsql", Tk(s + 2).Text, a.Text).ToLowerInvariant())
        Return a.IsName AndAlso CharType(ColType(Tk(e - 1).Text))
    End Function

    ''' <summary>A chain a + b + c joins strings (||) when any of its operands is text, else it stays arithmetic.</summary>
    Private Sub Concat()
        Dim i = 1
        While i < t.Count
            If Not (t(i).Op("+") AndAlso EndsOperand(t(i - 1))) Then i += 1 : Continue While
            Dim plusses As New List(Of Integer), isText = TextOperand(OperandStart(i - 1), i), p = i
            Do
                plusses.Add(p)
                Dim e = OperandEnd(p + 1)
                isText = isText OrElse TextOperand(p + 1, e)
                If Not Tk(e).Op("+") Then Exit Do
                p = e
            Loop
            If isText Then plusses.ForEach(Sub(k) t(k) = New Tok("O"c, "||"))
            i = p + 1
        End While
    End Sub

    ''' <summary>INSERT ... VALUES: each value is converted to its column's type (and checked against its length).</summary>
    Private Sub Values()
        Dim i = If(Tk(1).Kw("into"), 2, 1), names As List(Of String) = Nothing
        Dim table = Tk(i).Text
        i += 1
        If Tk(i).Op("(") Then
            Dim e = Match(i)
            names = t.GetRange(i + 1, e - i - 1).Where(Function(x) x.IsName).Select(Function(x) x.Text).ToList()
            i = e + 1
        ElseIf Not columns.TryGetValue(table, names) Then
            Return
        End If
        If Not Tk(i).Kw("values") Then Return
        Dim spans As New List(Of Tuple(Of Integer, Integer, String))
        i += 1
        While Tk(i).Op("(")
            Dim k = i + 1, n = 0
            Do
                Dim e = ItemEnd(k)
                If n < names.Count Then spans.Add(Tuple.Create(k, e, ColType(names(n))))
                n += 1
                If Not Tk(e).Op(",") Then i = e + 1 : Exit Do
                k = e + 1
            Loop
            If Not Tk(i).Op(",") Then Exit While
            i += 1
        End While
        WrapAll(spans)
    End Sub

    ''' <summary>UPDATE ... SET col = value: each value is converted to its column's type (and checked against its length).</summary>
    Private Sub Sets()
        Dim i = t.FindIndex(Function(x) x.Kw("set")) + 1
        Dim spans As New List(Of Tuple(Of Integer, Integer, String))
        While i > 0 AndAlso Tk(i).IsName
            If Tk(i + 1).Op(".") Then i += 2
            If Not Tk(i + 1).Op("=") Then Exit While
            Dim e = ItemEnd(i + 2)
            spans.Add(Tuple.Create(i + 2, e, ColType(t(i).Text)))
            If Not Tk(e).Op(",") Then Exit While
            i = e + 1
        End While
        WrapAll(spans)
    End Sub

    Private Sub WrapAll(spans As List(Of Tuple(Of Integer, Integer, String)))
        For k = spans.Count - 1 To 0 Step -1
            Wrap(spans(k).Item1, spans(k).Item2, spans(k).Item3, True)
        Next
    End Sub

    ''' <summary>column op literal/parameter (either way round) on a datetime or number column compares converted values.</summary>
    Private Sub Comparisons()
        Dim i = 1
        While i < t.Count - 1
            If t(i).Kind = "O"c AndAlso Compares.Contains(t(i).Text) Then
                If TypedType(ColumnAt(i - 1)) AndAlso Plain(i + 1, i + 2) Then
                    Wrap(i + 1, i + 2, ColumnAt(i - 1), False)
                ElseIf TypedType(ColumnAt(i + 1)) AndAlso Plain(i - 1, i - 2) Then
                    Wrap(i - 1, i, ColumnAt(i + 1), False)
                End If
            End If
            i += 1
        End While
    End Sub

    Private Function ColumnAt(k As Integer) As String
        Return If(Tk(k).IsName AndAlso Not Tk(k + 1).Op("(") AndAlso Not Tk(k + 1).Op("."), ColType(Tk(k).Text), "")
    End Function

    Private Function Plain(k As Integer, beside As Integer) As Boolean
        Dim x = Tk(k), b = Tk(beside)
        Return (x.Kind = "S"c OrElse x.Kind = "N"c OrElse x.Kind = "P"c) AndAlso Not (b.Kind = "O"c AndAlso Arith.Contains(b.Text))
    End Function

    Private Sub Wrap(s As Integer, e As Integer, decl As String, check As Boolean)
        Dim base As String = Nothing, p, sc As Integer
        ParseType(decl, base, p, sc)
        If e <= s OrElse Not (TypedType(decl) OrElse (check AndAlso CharType(base) AndAlso p > 0)) Then Return
        t.InsertRange(e, {New Tok("O"c, ","), New Tok("S"c, decl), New Tok("O"c, ","), New Tok("N"c, If(check, "1", "0")), New Tok("O"c, ")")})
        t.InsertRange(s, {New Tok("I"c, "tsql"), New Tok("O"c, "("), New Tok("S"c, "cv"), New Tok("O"c, ",")})
    End Sub
End Class
