' Stand-in for SQL Server, for this program's runs and tests: T-SQL functions, conversions, LIKE and collation on SQLite.

Friend Module TsqlValues
    Public ReadOnly Gbk As Encoding = Encoding.GetEncoding(936)
    Private ReadOnly IsoFormats As String() = {"yyyy-MM-dd HH:mm:ss.fff", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd H:mm:ss", "yyyy-MM-dd H:mm",
                                               "yyyy-MM-dd", "yyyy-MM-ddTHH:mm:ss.FFFFFFF", "yyyyMMdd", "yyyyMMdd HH:mm:ss"}

    ''' <summary>Splits a declared type such as numeric(10, 2) into numeric, 10, 2 (-1 where absent or max).</summary>
    Public Sub ParseType(decl As String, ByRef base As String, ByRef p As Integer, ByRef s As Integer)
        Dim d = If(decl, "").ToLowerInvariant().Replace(" ", "")
        Dim k = d.IndexOf("("c)
        base = If(k < 0, d, d.Substring(0, k))
        p = -1 : s = -1
        If k < 0 Then Return
        Dim args = d.Substring(k + 1).TrimEnd(")"c).Split(","c)
        If Not Integer.TryParse(args(0), p) Then p = -1
        If args.Length > 1 AndAlso Not Integer.TryParse(args(1), s) Then s = -1
    End Sub

    Private Function Base(decl As String) As String
        Dim b As String = Nothing, p, s As Integer
        ParseType(decl, b, p, s)
        Return b
    End Function

    Public Function CharType(decl As String) As Boolean
        Return {"nchar", "char", "nvarchar", "varchar", "ntext", "text"}.Contains(Base(decl))
    End Function

    Public Function IntType(decl As String) As Boolean
        Return {"int", "integer", "bigint", "smallint", "tinyint"}.Contains(Base(decl))
    End Function

    ''' <summary>Types whose values are converted when written or compared: dates and numbers.</summary>
    Public Function TypedType(decl As String) As Boolean
        Return IntType(decl) OrElse {"datetime", "smalldatetime", "date", "datetime2", "money", "smallmoney", "numeric", "decimal", "float", "real", "bit"}.Contains(Base(decl))
    End Function

    Public Function Iso(d As DateTime) As String
        Return d.ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture)
    End Function

    Public Function Txt(v As Object) As String
        If TypeOf v Is String Then Return CStr(v)
        If TypeOf v Is Byte() Then Return Encoding.UTF8.GetString(CType(v, Byte()))
        If TypeOf v Is Double Then Return CDbl(v).ToString("R", CultureInfo.InvariantCulture)
        If TypeOf v Is DateTime Then Return CDate(v).ToString(CultureInfo.CurrentCulture)
        Return Convert.ToString(v, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Text as SQL Server reads it for a date: ISO forms, then the server's culture (the same LANG as the program).</summary>
    Public Function ToDate(v As Object) As DateTime
        If TypeOf v Is DateTime Then Return CDate(v)
        If TypeOf v Is Double OrElse TypeOf v Is Long OrElse TypeOf v Is Integer Then Return New DateTime(1900, 1, 1).AddDays(CDbl(v))
        Dim s = Txt(v).Trim(), d As DateTime
        If s = "" Then Return New DateTime(1900, 1, 1)
        If DateTime.TryParseExact(s, IsoFormats, CultureInfo.InvariantCulture, DateTimeStyles.None, d) OrElse
           DateTime.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, d) OrElse
           DateTime.TryParse(s, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, d) Then Return d
        Throw New TsqlError(241, "Conversion failed when converting date and/or time from character string.")
    End Function

    Public Function Dec(v As Object, type As String) As Decimal
        If TypeOf v Is Decimal Then Return CDec(v)
        If TypeOf v Is Double OrElse TypeOf v Is Long OrElse TypeOf v Is Integer OrElse TypeOf v Is Boolean Then Return CDec(v)
        Dim s = Txt(v).Trim(), d As Decimal, money = type.Contains("money")
        If s = "" AndAlso money Then Return 0D
        Dim style = NumberStyles.Float Or If(money, NumberStyles.AllowThousands Or NumberStyles.AllowCurrencySymbol, NumberStyles.None)
        If Not TypeOf v Is DateTime AndAlso (Decimal.TryParse(s, style, CultureInfo.CurrentCulture, d) OrElse Decimal.TryParse(s, style, CultureInfo.InvariantCulture, d)) Then Return d
        If money Then Throw New TsqlError(235, "Cannot convert a char value to money. The char value has incorrect syntax.")
        Throw New TsqlError(8114, "Error converting data type nvarchar to numeric.")
    End Function

    Public Function Dbl(v As Object) As Double
        If TypeOf v Is Double OrElse TypeOf v Is Long OrElse TypeOf v Is Integer OrElse TypeOf v Is Decimal OrElse TypeOf v Is Boolean Then Return CDbl(v)
        Dim s = Txt(v).Trim(), d As Double
        If s = "" Then Return 0
        If Double.TryParse(s, NumberStyles.Float, CultureInfo.CurrentCulture, d) OrElse Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Return d
        Throw New TsqlError(8114, "Error converting data type nvarchar to float.")
    End Function

    Public Function IntOf(v As Object, type As String) As Long
        Dim n As Long
        If TypeOf v Is Long OrElse TypeOf v Is Integer Then
            n = CLng(v)
        ElseIf TypeOf v Is Double OrElse TypeOf v Is Decimal OrElse TypeOf v Is Boolean Then
            n = CLng(Math.Truncate(CDec(v)))
        Else
            Dim s = Txt(v).Trim()
            If s <> "" AndAlso Not Long.TryParse(s, NumberStyles.AllowLeadingSign, CultureInfo.InvariantCulture, n) Then
                Throw New TsqlError(245, "Conversion failed when converting the nvarchar value '" & s & "' to data type " & type & ".")
            End If
        End If
        ' Only the int range is tested for every type but bigint, so 300 passes as a tinyint and
        ' 40000 as a smallint here, while SQL Server raises an arithmetic overflow for both.
        If type <> "bigint" AndAlso (n < Integer.MinValue OrElse n > Integer.MaxValue) Then
            Throw New TsqlError(8115, "Arithmetic overflow error converting expression to data type " & type & ".")
        End If
        Return n
    End Function

    ''' <summary>A value as stored in a column of the declared type: dates as ISO text, numbers as numbers, text length-checked.</summary>
    Public Function Store(v As Object, decl As String, check As Boolean) As Object
        If v Is Nothing OrElse IsDBNull(v) Then Return DBNull.Value
        Dim b As String = Nothing, p, s As Integer
        ParseType(decl, b, p, s)
        Select Case b
            ' A date column keeps the time here too, written to the millisecond, while a SQL
            ' Server date drops the time and a datetime rounds it to steps of about 3
            ' milliseconds.
            Case "datetime", "smalldatetime", "date", "datetime2" : Return Iso(ToDate(v))
            Case "money", "smallmoney" : Return CDbl(Math.Round(Dec(v, b), 4, MidpointRounding.AwayFromZero))
            Case "numeric", "decimal"
                Dim d = Math.Round(Dec(v, b), Math.Max(s, 0), MidpointRounding.AwayFromZero)
                If p > 0 AndAlso Math.Abs(d) >= CDec(Math.Pow(10, p - Math.Max(s, 0))) Then
                    Throw New TsqlError(8115, "Arithmetic overflow error converting " & If(TypeOf v Is String, "nvarchar", "numeric") & " to data type numeric.")
                End If
                Return CDbl(d)
            Case "float", "real" : Return Dbl(v)
            Case "bit" : Return If(Dbl(v) <> 0, 1L, 0L)
        End Select
        If IntType(b) Then Return IntOf(v, b)
        Dim text = Txt(v), trimmed = text.TrimEnd(" "c)
        If check AndAlso p > 0 AndAlso If(b = "char" OrElse b = "varchar", Gbk.GetByteCount(trimmed), trimmed.Length) > p Then
            Throw New TsqlError(8152, "String or binary data would be truncated.")
        End If
        ' Text is kept as given: a char(n) value is not padded with blanks up to n, as SQL Server
        ' pads it.
        Return text
    End Function
End Module

''' <summary>
''' tsql(name, args...): the T-SQL functions SQLite lacks. An error is kept in Pending (an exception must not
''' cross SQLite's native frames) and raised by the engine once the statement has run.
''' </summary>
<SqliteFunction(Name:="tsql", Arguments:=-1, FuncType:=FunctionType.Scalar)>
Friend Class TsqlFunction
    Inherits SqliteFunction
    <ThreadStatic> Public Shared Pending As TsqlError

    Public Overrides Function Invoke(args As Object()) As Object
        Try
            Return Calc(CStr(args(0)), args)
        Catch ex As TsqlError
            If Pending Is Nothing Then Pending = ex
        Catch ex As Exception
            If Pending Is Nothing Then Pending = New TsqlError(50000, ex.Message)
        End Try
        Return DBNull.Value
    End Function

    Private Shared Function Calc(f As String, a As Object()) As Object
        If f = "getdate" Then Return Iso(DateTime.Now)
        If f = "cv" Then Return Store(a(1), CStr(a(2)), CLng(a(3)) <> 0)
        If a.Skip(1).Any(Function(v) v Is Nothing OrElse IsDBNull(v)) Then Return DBNull.Value
        Select Case f
            Case "left", "right"
                Dim s = Txt(a(1)), n = CInt(IntOf(a(2), "int"))
                If n < 0 Then Throw New TsqlError(536, "Invalid length parameter passed to the " & f & " function.")
                n = Math.Min(n, s.Length)
                Return If(f = "left", s.Substring(0, n), s.Substring(s.Length - n))
            Case "len" : Return CLng(Txt(a(1)).TrimEnd(" "c).Length)
            Case "convert"
                ' Style 120 writes a date as yyyy-mm-dd hh:mi:ss; the text is cut to the type's length.
                Dim s = If(a.Length > 3 AndAlso CInt(IntOf(a(3), "int")) = 120, ToDate(a(2)).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture), Txt(a(2)))
                Dim b As String = Nothing, n, sc As Integer
                ParseType(CStr(a(1)), b, n, sc)
                ' With no length in the type, n is -1 and the text is not cut, whereas SQL
                ' Server's CONVERT to varchar or nvarchar with no length cuts it to 30 characters.
                Return If(n > 0 AndAlso n < s.Length, s.Substring(0, n), s)
            Case "year" : Return CLng(ToDate(a(1)).Year)
            Case "month" : Return CLng(ToDate(a(1)).Month)
            Case "day" : Return CLng(ToDate(a(1)).Day)
            Case "str"
                Dim len = If(a.Length > 2, CInt(IntOf(a(2), "int")), 10), dec = If(a.Length > 3, CInt(IntOf(a(3), "int")), 0)
                Dim s = Math.Round(Dbl(a(1)), Math.Min(dec, 15), MidpointRounding.AwayFromZero).ToString("F" & dec, CultureInfo.InvariantCulture)
                Return If(s.Length > len, New String("*"c, len), s.PadLeft(len))
            Case "datename", "datepart"
                Dim d = ToDate(a(2)), part = CStr(a(1)).ToLowerInvariant(), v As Integer
                Select Case part
                    Case "yy", "yyyy", "year" : v = d.Year
                    Case "mm", "m", "month" : v = d.Month
                    Case "dd", "d", "day" : v = d.Day
                    Case "qq", "q", "quarter" : v = (d.Month + 2) \ 3
                    Case "dy", "y", "dayofyear" : v = d.DayOfYear
                    Case "dw", "w", "weekday" : v = d.DayOfWeek + 1
                    Case "hh", "hour" : v = d.Hour
                    Case "mi", "n", "minute" : v = d.Minute
                    Case "ss", "s", "second" : v = d.Second
                    Case Else : Throw New TsqlError(155, "'" & part & "' is not a recognized " & f & " option.")
                End Select
                If f = "datepart" Then Return CLng(v)
                ' The session language is Simplified Chinese: months are named by number, 01 to 12.
                If {"mm", "m", "month"}.Contains(part) Then Return v.ToString("00")
                If {"dw", "w", "weekday"}.Contains(part) Then Return "星期" & "日一二三四五六"(d.DayOfWeek)
                Return v.ToString()
        End Select
        Throw New TsqlError(195, "'" & f & "' is not a recognized built-in function name.")
    End Function
End Class

''' <summary>T-SQL LIKE: % _ [set] [^set], case-insensitive, trailing blanks of the value ignored.</summary>
<SqliteFunction(Name:="like", Arguments:=-1, FuncType:=FunctionType.Scalar)>
Friend Class TsqlLike
    Inherits SqliteFunction
    Private Shared ReadOnly Cache As New Dictionary(Of String, Regex)

    Public Overrides Function Invoke(args As Object()) As Object
        If args.Take(2).Any(Function(v) v Is Nothing OrElse IsDBNull(v)) Then Return DBNull.Value
        Dim pattern = Txt(args(0)), rx As Regex = Nothing
        SyncLock Cache
            If Not Cache.TryGetValue(pattern, rx) Then
                If Cache.Count > 1000 Then Cache.Clear()
                rx = New Regex("^" & ToRegex(pattern) & "$", RegexOptions.IgnoreCase Or RegexOptions.CultureInvariant Or RegexOptions.Singleline)
                Cache(pattern) = rx
            End If
        End SyncLock
        Return If(rx.IsMatch(Txt(args(1)).TrimEnd(" "c)), 1L, 0L)
    End Function

    Private Shared Function ToRegex(p As String) As String
        Dim sb As New StringBuilder, i = 0
        While i < p.Length
            Dim e = If(p(i) = "["c, p.IndexOf("]"c, i + 2), -1)
            If p(i) = "%"c Then
                sb.Append(".*")
            ElseIf p(i) = "_"c Then
                sb.Append(".")
            ElseIf e > 0 Then
                Dim body = p.Substring(i + 1, e - i - 1), neg = body.StartsWith("^") AndAlso body.Length > 1
                sb.Append("[" & If(neg, "^", "") & Regex.Escape(If(neg, body.Substring(1), body)) & "]")
                i = e
            Else
                sb.Append(Regex.Escape(p(i).ToString()))
            End If
            i += 1
        End While
        Return sb.ToString()
    End Function
End Class

''' <summary>Chinese_PRC_CI_AS as far as the program needs it: case- and width-insensitive, trailing blanks ignored.</summary>
<SqliteFunction(Name:="TSQLCI", FuncType:=FunctionType.Collation)>
Friend Class TsqlCollation
    Inherits SqliteFunction
    Private Shared ReadOnly Info As CompareInfo = CultureInfo.GetCultureInfo("zh-CN").CompareInfo

    Public Overrides Function Compare(a As String, b As String) As Integer
        Return Info.Compare(a.TrimEnd(" "c), b.TrimEnd(" "c), CompareOptions.IgnoreCase Or CompareOptions.IgnoreKanaType Or CompareOptions.IgnoreWidth)
    End Function
End Class
