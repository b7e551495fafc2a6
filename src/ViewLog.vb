Imports System.Data.SqlClient
''' <summary>
''' 操作日志: the entries sqlset.WriteSqlLog keeps in b_SqlLog, newest first.
''' </summary>
Public Class ViewLog
    ''' <summary>
    ''' Only MyDataGridViewSet uses the connection, adapter and DataSet, and it rebuilds them on
    ''' each load.
    ''' </summary>
    Dim MyCls As New sqlset
    Dim objSqlcnn As New SqlConnection
    Dim objSqladp As New SqlDataAdapter
    Dim objDs As New DataSet

    Private Sub ViewLog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MyDataGridViewSet()
    End Sub

    ''' <summary>
    ''' Clearing all tables keeps a refresh from appending the log a second time. The connection is
    ''' opened before Fill, so Fill leaves it open, and the next call's State check closes it.
    ''' </summary>
    Private Sub MyDataGridViewSet()
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = MyCls.SqlCnnTxt
        objSqladp.SelectCommand = New SqlCommand("select 用户名,日期时间,操作内容 from b_SqlLog order by 日期时间 desc", objSqlcnn)
        objDs.Tables.Clear()
        objSqlcnn.Open()
        objSqladp.Fill(objDs, "b_SqlLog")
        dtgView.DataSource = objDs.Tables("b_SqlLog")
        ' Columns are taken by position: 1 is 日期时间, shown to the second, and 2 is 操作内容, which
        ' takes the remaining width.
        dtgView.Columns(1).DefaultCellStyle.Format = "yyyy-MM-dd HH:mm:ss"
        dtgView.Columns(1).Width = 130
        dtgView.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        lblCount.Text = "共有 " & objDs.Tables("b_SqlLog").Rows.Count & " 条日志记录。"
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        MyDataGridViewSet()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
