' Stand-in for System.Data.OleDb with the Jet provider, which Mono lacks: the .mdb named in the
' connection string is a SQLite database, and each statement is handed on to it through
' Mono.Data.Sqlite, with the ? placeholders bound in order.
Imports Mono.Data.Sqlite

Namespace OleDb
    Public Class OleDbConnection
        Private sqlite As SqliteConnection

        Public Property ConnectionString As String = ""

        Public Sub Open()
            Dim file As String = ""
            For Each part As String In ConnectionString.Split(";"c)
                Dim pair() As String = part.Split(New Char() {"="c}, 2)
                If pair.Length = 2 AndAlso pair(0).Trim.ToLower = "data source" Then file = pair(1).Trim
            Next
            Dim folder As String = If(TryCast(AppDomain.CurrentDomain.GetData("DataDirectory"), String), AppDomain.CurrentDomain.BaseDirectory)
            file = file.Replace("|DataDirectory|", folder).Replace("\", IO.Path.DirectorySeparatorChar)
            If Not IO.File.Exists(file) Then Throw New IO.FileNotFoundException("找不到文件 '" & file & "'。", file)
            sqlite = New SqliteConnection("Data Source=" & file & ";Version=3")
            sqlite.Open()
        End Sub

        Public Sub Close()
            If sqlite IsNot Nothing Then sqlite.Close()
            sqlite = Nothing
        End Sub

        Friend Function Command(ByVal text As String, ByVal values As OleDbParameterCollection) As SqliteCommand
            If sqlite Is Nothing Then Throw New InvalidOperationException("ExecuteReader 要求已打开且可用的连接。连接的当前状态为已关闭。")
            Dim sql As New SqliteCommand(sqlite)
            Dim parts() As String = text.Split("?"c)
            sql.CommandText = parts(0)
            For i As Integer = 1 To parts.Length - 1
                sql.CommandText &= "@p" & i & parts(i)
                sql.Parameters.AddWithValue("@p" & i, values(i - 1))
            Next
            Return sql
        End Function
    End Class

    Public Class OleDbParameterCollection
        Inherits List(Of Object)

        ''' <summary>
        ''' parameterName is ignored and the value itself is returned, whereas System.Data.OleDb
        ''' returns an OleDbParameter; binding by position is the same.
        ''' </summary>
        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As Object
            Add(value)
            Return value
        End Function
    End Class

    Public Class OleDbCommand
        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Return Connection.Command(CommandText, Parameters).ExecuteNonQuery()
        End Function
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand
        Public Property InsertCommand As OleDbCommand
        Public Property DeleteCommand As OleDbCommand

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            ' OleDbDataAdapter opens a closed connection for the fill and closes it again, but
            ' this throws unless Open was called first.
            Return New SqliteDataAdapter(SelectCommand.Connection.Command(SelectCommand.CommandText, SelectCommand.Parameters)).Fill(dataSet, srcTable)
        End Function
    End Class
End Namespace
