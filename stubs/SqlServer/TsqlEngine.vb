' Stand-in for SQL Server, for this program's runs and tests: runs each T-SQL statement on SQLite, one file per database.

Friend Class TsqlError
    Inherits Exception
    Public ReadOnly Number As Integer
    Public Sub New(number As Integer, message As String)
        MyBase.New(message)
        Me.Number = number
    End Sub
End Class

''' <summary>A result column: Kind is nchar, nvarchar, max, int, bigint, float, datetime, money, decimal or bit.</summary>
Friend Class Col
    Public Name, Kind As String
    Public Size, Prec, Scale As Integer
End Class

''' <summary>What one statement gave: a result set (Cols and Rows), a row count, or an error.</summary>
Friend Class Outcome
    Public Cols As List(Of Col)
    Public Rows As New List(Of Object())
    Public Count As Integer = -1
    Public Err As TsqlError
End Class

Friend Class TsqlEngine
    Private ReadOnly folder As String
    Private ReadOnly conns As New Dictionary(Of String, SqliteConnection)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly gate As New Object

    Shared Sub New()
        SqliteFunction.RegisterFunction(GetType(TsqlFunction))
        SqliteFunction.RegisterFunction(GetType(TsqlLike))
        SqliteFunction.RegisterFunction(GetType(TsqlCollation))
    End Sub

    Public Sub New(dataFolder As String)
        folder = Path.GetFullPath(dataFolder)
        Directory.CreateDirectory(folder)
    End Sub

    Public Function Exists(db As String) As Boolean
        Return db.Equals("master", StringComparison.OrdinalIgnoreCase) OrElse (ValidName(db) AndAlso File.Exists(FileOf(db)))
    End Function

    Private Shared Function ValidName(db As String) As Boolean
        Return db.Trim() <> "" AndAlso db.IndexOfAny(Path.GetInvalidFileNameChars()) < 0 AndAlso Not db.StartsWith(".")
    End Function

    Private Function Databases() As IEnumerable(Of String)
        Return Directory.GetFiles(folder, "*.db").Select(Function(f) Path.GetFileNameWithoutExtension(f))
    End Function

    Private Function FileOf(db As String) As String
        Dim found = Databases().FirstOrDefault(Function(n) n.Equals(db, StringComparison.OrdinalIgnoreCase))
        Return Path.Combine(folder, If(found, db) & ".db")
    End Function

    Private Function Conn(db As String) As SqliteConnection
        Dim c As SqliteConnection = Nothing
        If Not conns.TryGetValue(db, c) Then
            c = New SqliteConnection("Data Source=" & FileOf(db) & ";Version=3")
            c.Open()
            conns(db) = c
        End If
        Return c
    End Function

    Public Sub Close()
        SyncLock gate
            For Each c In conns.Values
                c.Close()
            Next
            conns.Clear()
        End SyncLock
    End Sub

    ''' <summary>A session's transaction, on a connection of its own, so that others see none of it before it commits.</summary>
    Public Function Begin(db As String) As SqliteTransaction
        SyncLock gate
            Dim c As New SqliteConnection("Data Source=" & FileOf(db) & ";Version=3")
            c.Open()
            Return c.BeginTransaction()
        End SyncLock
    End Function

    Public Sub Finish(tx As SqliteTransaction, commit As Boolean)
        SyncLock gate
            Dim c = tx.Connection
            If commit Then tx.Commit() Else tx.Rollback()
            c.Close()
        End SyncLock
    End Sub

    ''' <summary>Runs a batch, inside tx where the session began one; stops at the first error, which becomes the last outcome.</summary>
    Public Function Execute(db As String, sql As String, params As Dictionary(Of String, Object), Optional tx As SqliteTransaction = Nothing) As List(Of Outcome)
        Dim results As New List(Of Outcome)
        SyncLock gate
            Try
                For Each stmt In Split(Tokenize(sql))
                    results.Add(Run(db, stmt, If(params, New Dictionary(Of String, Object)), tx))
                Next
            Catch ex As TsqlError
                results.Add(New Outcome With {.Err = ex})
            Catch ex As SqliteException
                results.Add(New Outcome With {.Err = FromSqlite(ex)})
            Catch ex As Exception
                results.Add(New Outcome With {.Err = New TsqlError(50000, ex.Message)})
            End Try
        End SyncLock
        Return results
    End Function

    Private Function Run(db As String, t As List(Of Tok), params As Dictionary(Of String, Object), tx As SqliteTransaction) As Outcome
        Dim o As New Outcome, verb = t(0).Text.ToLowerInvariant()
        ' Every SET statement is skipped and gives an empty outcome, so options such as SET
        ' NOCOUNT ON have no effect here, unlike SQL Server.
        If verb = "set" Then Return o
        If verb = "create" AndAlso t.Count = 3 AndAlso t(1).Kw("database") Then
            If Not ValidName(t(2).Text) Then Throw New TsqlError(102, "Incorrect syntax near '" & t(2).Text & "'.")
            If Exists(t(2).Text) Then Throw New TsqlError(1801, "Database '" & t(2).Text & "' already exists. Choose a different database name.")
            File.WriteAllBytes(FileOf(t(2).Text), New Byte() {})
            Return o
        End If
        Dim c = If(tx Is Nothing, Conn(db), tx.Connection)
        Dim names = t.Where(Function(x) x.IsName).Select(Function(x) x.Text.ToLowerInvariant()).ToList()
        If names.Contains("sysobjects") Then
            ' Object ids here come from SQLite's root page numbers, and every view gets 0, where
            ' SQL Server gives each object its own id.
            Exec(c, "CREATE TEMP TABLE IF NOT EXISTS sysobjects (name nvarchar(128) COLLATE TSQLCI, id int, xtype nchar(2), type nchar(2));" &
                    "DELETE FROM temp.sysobjects; INSERT INTO temp.sysobjects SELECT name, rootpage, k, k FROM " &
                    "(SELECT name, rootpage, CASE type WHEN 'view' THEN 'V' ELSE 'U' END AS k FROM main.sqlite_master WHERE type IN ('table', 'view'))")
        End If
        If names.Contains("sysdatabases") Then
            Exec(c, "CREATE TEMP TABLE IF NOT EXISTS sysdatabases (name nvarchar(128) COLLATE TSQLCI, dbid int, filename nvarchar(260)); DELETE FROM temp.sysdatabases")
            Dim all = {"master"}.Concat(Databases().Where(Function(n) Not n.Equals("master", StringComparison.OrdinalIgnoreCase))).ToList()
            For k = 0 To all.Count - 1
                Exec(c, "INSERT INTO temp.sysdatabases VALUES (@p0, @p1, @p2)", all(k), k + 1, FileOf(all(k)))
            Next
        End If
        Dim tr As New Translator(t, c, params)
        TsqlFunction.Pending = Nothing
        Using cmd = c.CreateCommand()
            cmd.CommandText = tr.Text()
            For Each p In tr.Used
                cmd.Parameters.AddWithValue(p, Bindable(params(p)))
            Next
            If verb = "select" OrElse verb = "with" Then
                o = Query(cmd)
                If TsqlFunction.Pending IsNot Nothing Then Throw TsqlFunction.Pending
                Return o
            End If
            ' A failed statement is undone alone; a session's transaction goes on.
            Dim own = If(tx Is Nothing, c.BeginTransaction(), Nothing)
            cmd.Transaction = If(tx, own)
            Exec(c, "SAVEPOINT stmt")
            Try
                Dim n = cmd.ExecuteNonQuery()
                If TsqlFunction.Pending IsNot Nothing Then Throw TsqlFunction.Pending
                Exec(c, "RELEASE stmt")
                If own IsNot Nothing Then own.Commit()
                If verb = "insert" OrElse verb = "update" OrElse verb = "delete" Then o.Count = n
            Catch
                Exec(c, "ROLLBACK TO stmt")
                Exec(c, "RELEASE stmt")
                If own IsNot Nothing Then own.Rollback()
                Throw
            End Try
        End Using
        Return o
    End Function

    Private Shared Sub Exec(c As SqliteConnection, sql As String, ParamArray values As Object())
        Using cmd = c.CreateCommand()
            cmd.CommandText = sql
            For k = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & k, values(k))
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Function Bindable(v As Object) As Object
        If TypeOf v Is DateTime Then Return Iso(CDate(v))
        If TypeOf v Is Decimal OrElse TypeOf v Is Single Then Return CDbl(v)
        If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
        If TypeOf v Is Guid Then Return v.ToString()
        Return If(v, DBNull.Value)
    End Function

    Private Shared Function Query(cmd As SqliteCommand) As Outcome
        Dim o As New Outcome With {.Cols = New List(Of Col)}, decls As New List(Of String)
        Using r = cmd.ExecuteReader()
            For i = 0 To r.FieldCount - 1
                Dim name = r.GetName(i)
                o.Cols.Add(New Col With {.Name = If(name.StartsWith(ChrW(1)), "", name)})
                decls.Add(If(r.GetDataTypeName(i), ""))
            Next
            While r.Read()
                Dim row(r.FieldCount - 1) As Object
                For i = 0 To row.Length - 1
                    Try
                        row(i) = r.GetValue(i)
                    Catch ex As Exception
                        row(i) = r.GetString(i)
                    End Try
                Next
                o.Rows.Add(row)
            End While
        End Using
        For c = 0 To o.Cols.Count - 1
            Dim i = c
            Describe(o.Cols(i), decls(i), o.Rows.Select(Function(row) row(i)).Where(Function(v) Not IsDBNull(v) AndAlso v IsNot Nothing).ToList())
            For Each row In o.Rows
                row(i) = Coerce(row(i), o.Cols(i))
            Next
        Next
        Return o
    End Function

    ''' <summary>Column type from its declared type; expression columns are typed by their values.</summary>
    Private Shared Sub Describe(c As Col, decl As String, values As List(Of Object))
        Dim base As String = Nothing, p, s As Integer
        ParseType(decl, base, p, s)
        Select Case base
            Case "nchar", "char" : c.Kind = "nchar" : c.Size = Math.Max(p, 1)
            ' Any varchar is treated like nvarchar, so a size over 4000 is reported as max; SQL
            ' Server keeps varchar up to 8000 as a sized column.
            Case "nvarchar", "varchar" : If p > 0 AndAlso p <= 4000 Then c.Kind = "nvarchar" : c.Size = p Else c.Kind = "max"
            Case "ntext", "text" : c.Kind = "max"
            Case "datetime", "smalldatetime", "date", "datetime2" : c.Kind = "datetime"
            Case "money", "smallmoney" : c.Kind = "money"
            Case "numeric", "decimal" : c.Kind = "decimal" : c.Prec = If(p > 0, p, 18) : c.Scale = Math.Max(s, 0)
            ' smallint and tinyint are reported as int here, where SQL Server reports their own
            ' types.
            Case "int", "integer", "smallint", "tinyint" : c.Kind = "int"
            Case "bigint" : c.Kind = "bigint"
            Case "float", "real" : c.Kind = "float"
            Case "bit" : c.Kind = "bit"
            Case Else
                ' An expression column is typed from the values it happened to return, so with no
                ' rows, or only nulls, it becomes nvarchar; SQL Server types it from the
                ' expression whatever the rows.
                If values.Count > 0 AndAlso values.All(Function(v) TypeOf v Is Long OrElse TypeOf v Is Integer) Then
                    c.Kind = If(values.All(Function(v) CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue), "int", "bigint")
                ElseIf values.Count > 0 AndAlso values.All(Function(v) TypeOf v Is Long OrElse TypeOf v Is Integer OrElse TypeOf v Is Double) Then
                    c.Kind = "float"
                ElseIf values.Count > 0 AndAlso values.All(Function(v) TypeOf v Is DateTime) Then
                    c.Kind = "datetime"
                Else
                    c.Kind = If(values.Any(Function(v) Txt(v).Length > 4000), "max", "nvarchar") : c.Size = 4000
                End If
        End Select
    End Sub

    Private Shared Function Coerce(v As Object, c As Col) As Object
        If v Is Nothing OrElse IsDBNull(v) Then Return DBNull.Value
        Select Case c.Kind
            Case "nchar" : Return Txt(v).PadRight(c.Size)
            Case "nvarchar", "max" : Return Txt(v)
            Case "int" : Return CInt(IntOf(v, "int"))
            Case "bigint" : Return IntOf(v, "bigint")
            Case "float" : Return Dbl(v)
            Case "datetime" : Return ToDate(v)
            Case "money", "decimal" : Return Dec(v, c.Kind)
            Case Else : Return Dbl(v) <> 0
        End Select
    End Function

    Private Shared Function FromSqlite(ex As SqliteException) As TsqlError
        Dim m = ex.Message.Split({vbLf, vbCr}, StringSplitOptions.RemoveEmptyEntries).Last().Trim()
        Dim g = Regex.Match(m, "^no such table: (?:\w+\.)?(.+)$")
        If g.Success Then Return New TsqlError(208, "Invalid object name '" & g.Groups(1).Value & "'.")
        g = Regex.Match(m, "^no such column: (.+)$")
        If g.Success Then Return New TsqlError(207, "Invalid column name '" & g.Groups(1).Value & "'.")
        g = Regex.Match(m, "^table ""?(.+?)""? already exists$")
        If g.Success Then Return New TsqlError(2714, "There is already an object named '" & g.Groups(1).Value & "' in the database.")
        Return New TsqlError(If(m.Contains("syntax error"), 102, 50000), m)
    End Function
End Class
