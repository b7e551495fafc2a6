Imports System.Data.SqlClient
Imports OleDb

Public Class regsql
    '连接到数据库服务器
    Dim adpSqlreg As New SqlDataAdapter
    Dim cmmSqlreg As New SqlCommand
    Dim cnnSqlreg As New SqlConnection
    Dim dsreg As New DataSet
    '系统信息文件
    Dim cnnstringinf As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\sqlinf.mdb"
    Dim objSqlcnn As New OleDbConnection
    Dim objSqlcmm As New OleDbCommand
    Dim objSqladp As New OleDbDataAdapter
    ''' <summary>
    ''' Used for DoAll after a new database is created and for MyHelp from Button3.
    ''' </summary>
    Dim mycls As New sqlset
    ''' <summary>
    ''' End stops the whole application, not only this form.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        End
    End Sub

    ''' <summary>
    ''' Checks the required fields in order (server, then database, then user), focuses the first
    ''' empty one and stops; the password may be blank. Any exception from SQLSet, including a
    ''' failed open, create or save, is shown in a message box.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If txtServerName.Text.ToString.Trim = String.Empty Then
            MsgBox("请输入ＳＱＬ服务器的名称......", MsgBoxStyle.Information, "提示窗口")
            txtServerName.Focus()
            Exit Sub
        ElseIf txtDatabaseName.Text.ToString.Trim = String.Empty Then
            MsgBox("请输入数据库名称......", MsgBoxStyle.Information, "提示窗口")
            txtDatabaseName.Focus()
            Exit Sub
        ElseIf txtUserName.Text.ToString.Trim = String.Empty Then
            MsgBox("请输入用户名......", MsgBoxStyle.Information, "提示窗口")
            txtUserName.Focus()
            Exit Sub
        Else
            Try
                SQLSet()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information, "提示窗口")
                Exit Sub
            End Try
        End If
    End Sub

    Private Sub SQLSet()
        ' Closing first lets ConnectionString be reassigned on repeated clicks, because it cannot
        ' be changed while the connection is open.
        cnnSqlreg.Close()
        cnnSqlreg.ConnectionString = "Data Source=" & txtServerName.Text.ToString.Trim & ";User ID=" & txtUserName.Text.ToString.Trim & ";Password=" & txtPassword.Text.ToString.Trim
        cmmSqlreg.CommandText = "select * from master..sysdatabases where name=@name"
        ' Clearing stops a second click from adding a duplicate @name parameter.
        cmmSqlreg.Parameters.Clear()
        cmmSqlreg.Parameters.AddWithValue("@name", txtDatabaseName.Text.ToString.Trim)
        cmmSqlreg.Connection = cnnSqlreg
        ' Open sits outside the Try, so a bad server or login throws straight to Button1_Click
        ' without reaching Finally.
        cnnSqlreg.Open()
        Try
        adpSqlreg.SelectCommand = cmmSqlreg
        dsreg.Tables.Clear()
        adpSqlreg.Fill(dsreg, "sysfile")
        ' Zero rows from sysdatabases means no database has that name; it is created only when
        ' clkCreate is checked, otherwise nothing is saved.
        If dsreg.Tables("sysfile").Rows.Count = 0 Then
            If clkCreate.Checked Then
                ' Brackets quote the name, and doubling ] keeps it one identifier, e.g. a]b
                ' becomes [a]]b].
                cmmSqlreg.CommandText = "create database [" & txtDatabaseName.Text.ToString.Trim.Replace("]", "]]") & "]"
                cmmSqlreg.ExecuteNonQuery()
                MsgBox("成功的在服务器中新建数据库......" & Chr(13) & "设置完成。", MsgBoxStyle.Information, "提示窗口")
                SaveSql()
                ' After the settings are saved, DoAll runs and then End exits the program.
                Call mycls.DoAll()
                End
            Else
                MsgBox("系统中没有相关数据库......", MsgBoxStyle.Information, "提示窗口")
            End If
        Else
            ' The database already exists, so only the settings are saved and the form stays open.
            SaveSql()
        End If
        Finally
            cnnSqlreg.Close()
        End Try
    End Sub

    Private Sub SaveSql()
        Dim commtext As String

        objSqlcnn.Close()
        objSqlcnn.ConnectionString = cnnstringinf

        ' Deleting every row first leaves exactly one row after the insert, which is what
        ' regsql_Load reads back.
        objSqladp.DeleteCommand = New OleDbCommand("delete from sqlset", objSqlcnn)
        objSqlcnn.Open()
        objSqladp.DeleteCommand.ExecuteNonQuery()

        ' OleDb binds ? markers by position, not by name, so the four AddWithValue calls must stay
        ' in column order.
        commtext = "insert into sqlset (SqlServerName,DatabaseName,UserName,SqlPassword) values (?,?,?,?)"
        objSqladp.InsertCommand = New OleDbCommand(commtext, objSqlcnn)
        objSqladp.InsertCommand.Parameters.AddWithValue("@SqlServerName", txtServerName.Text.ToString.Trim)
        objSqladp.InsertCommand.Parameters.AddWithValue("@DatabaseName", txtDatabaseName.Text.ToString.Trim)
        objSqladp.InsertCommand.Parameters.AddWithValue("@UserName", txtUserName.Text.ToString.Trim)
        objSqladp.InsertCommand.Parameters.AddWithValue("@SqlPassword", txtPassword.Text.ToString.Trim)
        objSqladp.InsertCommand.ExecuteNonQuery()
        objSqlcnn.Close()
        MsgBox("保存完成......", MsgBoxStyle.Information, "提示窗口")
    End Sub

    ''' <summary>
    ''' Fills the text boxes from the saved settings; if the table holds several rows, the last one
    ''' wins. On any error it shows the message and leaves the fields as they were.
    ''' </summary>
    Private Sub regsql_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            '连接信息文件
            objSqlcnn.Close()
            objSqlcnn.ConnectionString = cnnstringinf
            objSqladp.SelectCommand = New OleDbCommand("select * from sqlset", objSqlcnn)
            objSqlcnn.Open()

            dsreg.Tables.Clear()
            objSqladp.Fill(dsreg, "sqlset")
            If dsreg.Tables("sqlset").Rows.Count > 0 Then
                For Each dr As DataRow In dsreg.Tables("sqlset").Rows
                    txtServerName.Text = dr("SqlServerName").ToString
                    txtDatabaseName.Text = dr("DatabaseName").ToString
                    txtUserName.Text = dr("UserName").ToString
                    txtPassword.Text = dr("SqlPassword").ToString
                Next
            End If

            dsreg.Tables.Clear()
            objSqlcnn.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "提示窗口")
            Exit Sub
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.mycls.MyHelp()
    End Sub
End Class
