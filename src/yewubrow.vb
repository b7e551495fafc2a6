' Shows the b_yewu staff records in a grid and lets the user refresh, add, delete and print them,
' with toolbar buttons and context-menu items sharing the same handlers. Every action reopens the
' single shared connection with mycls.SqlCnnTxt before querying, and the shared adapter and
' dataset hold the grid table temp_yewu and the print table cont_temp. Add, delete and print each
' first ask mycls.myReadUserSet whether the logged-in user holds the matching permission. Deletion
' reads ids from the selected grid rows and then reloads the grid, while printing builds a
' DataTable from the selection or from the whole table and hands it to myPrtView.
Imports System.Data.SqlClient

Public Class yewubrow
    Dim mycls As New sqlset
    ''' <summary>
    ''' Shared by every method; the connection stays open between calls until the next method closes
    ''' and reopens it or the form closes.
    ''' </summary>
    Dim objSqlcnn As New SqlConnection
    Dim objSqlcmm As New SqlCommand
    Dim objSqladp As New SqlDataAdapter
    Dim objDs As New DataSet


    Private Sub yewubrow_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '载入数据,并显示在dtgview
        Call mySetDtgView()
    End Sub
    Public Sub mySetDtgView()
        ' A connection string can't be changed while the connection is open, so it is closed
        ' first; each method here repeats this pattern.
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        Dim strSql As String = "select ywNo as 编号,ywName as 姓名,Xb as 性别,zhiwu as 职务,bmName as 所属部门,tel as 联系电话 from b_yewu"
        objSqladp.SelectCommand = New SqlCommand(strSql, objSqlcnn)
        objSqlcnn.Open()
        ' Clearing before Fill makes a refresh replace rows rather than append them: two refreshes
        ' of a 10-row table still show 10 rows, not 20.
        If objDs.Tables("temp_yewu") IsNot Nothing Then objDs.Tables("temp_yewu").Clear()
        objSqladp.Fill(objDs, "temp_yewu")

        dtgView.DataSource = objDs.Tables("temp_yewu")
        dtgView.RowHeadersWidth = 25
        dtgView.SelectionMode = DataGridViewSelectionMode.FullRowSelect


    End Sub

    Private Sub myDelData()
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()

        Dim tmpsql As String
        Dim tmpyw As String
        Dim tmprow As DataGridViewRow

        For Each tmprow In dtgView.SelectedRows
            ' Reads the "编号" alias from the select in mySetDtgView, so renaming that alias breaks
            ' deletion. Rows are matched by ywno, so only the selected person is deleted.
            tmpyw = tmprow.Cells("编号").Value.ToString.Trim
            tmpsql = "delete from b_yewu where ywno=@ywno"
            ' Each row gets its own command with its own @ywno parameter, so the id is sent as a
            ' value and needs no quoting; each delete runs on its own, so rows removed before a
            ' failure stay removed.
            objSqladp.DeleteCommand = New SqlCommand(tmpsql, objSqlcnn)
            objSqladp.DeleteCommand.Parameters.AddWithValue("@ywno", tmpyw)

            objSqladp.DeleteCommand.ExecuteNonQuery()
        Next


    End Sub


    Private Sub yewubrow_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        mySetDtgView()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' A denied user gets a message through Main.TimerStart only when the main form exists;
        ' otherwise the click does nothing.
        If mycls.myReadUserSet(SystemLoginName, myQx.YeWuMang.NewYeWu.SystemStr.Trim) = False Then
            If My.Forms.m_Main IsNot Nothing Then
                Main.TimerStart("您没有［新建业务员／销售员］的权限......")
                Exit Sub
            End If
        Else
            ' The form opens as an MDI child of Main when that form exists, and as a standalone
            ' window otherwise.
            If My.Forms.m_Main IsNot Nothing Then pepinf.MdiParent = Main

            pepinf.Show()
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If mycls.myReadUserSet(SystemLoginName, myQx.YeWuMang.DelYeWu.SystemStr.Trim) = False Then
            If My.Forms.m_Main IsNot Nothing Then
                Main.TimerStart("您没有［删除业务员／销售员］的权限......")
                Exit Sub
            End If
        Else
            Dim result As DialogResult

            ' With full-row selection any selected cell means a selected row, so this count guards
            ' the loop in myDelData.
            If dtgView.SelectedCells.Count = 0 Then
                MsgBox("您没有选择要删除的记录......", MsgBoxStyle.Information, "提示窗口")
                Exit Sub
            End If

            result = MessageBox.Show("真的要删除选择的记录吗？......", " 提示窗口", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If result = System.Windows.Forms.DialogResult.Yes Then
                ' If a delete throws, the message is shown and the grid is not reloaded.
                Try
                    myDelData()
                    mySetDtgView()
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Information, "系统提示")
                End Try
            End If
        End If

    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        '关闭
        Me.Close()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        mycls.MyHelp()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Dim datTable As DataTable
        Dim tmprow As DataGridViewRow


        If mycls.myReadUserSet(SystemLoginName, myQx.YeWuMang.PrintYeWu.SystemStr.Trim) = False Then
            If My.Forms.m_Main IsNot Nothing Then
                Main.TimerStart("您没有［打印业务员／销售员信息］的权限......")
                Exit Sub
            End If
        Else
            If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
            objSqlcnn.ConnectionString = mycls.SqlCnnTxt
            objSqlcnn.Open()

            datTable = New DataTable


            ' With rows selected only those are printed; with none the whole table is.
            If dtgView.SelectedRows.Count > 0 Then
                MsgBox("当前您选择要打印的记录有：" & dtgView.SelectedRows.Count.ToString.Trim & "条。" & vbCr & vbCr & "如果不选择记录，则打印全部记录...", MsgBoxStyle.Information, "提示窗口")

                ' This query is used only for b_yewu's column layout, which Clone copies without
                ' any rows.
                objSqladp.SelectCommand = New SqlCommand("select * from b_yewu where ywno=''", objSqlcnn)
                objSqladp.Fill(objDs, "cont_temp")
                datTable = objDs.Tables("cont_temp").Clone

                For Each tmprow In dtgView.SelectedRows
                    ' Values are added by position, so the six grid columns from mySetDtgView must
                    ' follow the same order as b_yewu's columns; a cell whose Value is Nothing
                    ' makes ToString throw.
                    datTable.Rows.Add(tmprow.Cells(0).Value.ToString.Trim, tmprow.Cells(1).Value.ToString.Trim, tmprow.Cells(2).Value.ToString.Trim, tmprow.Cells(3).Value.ToString.Trim, tmprow.Cells(4).Value.ToString.Trim, tmprow.Cells(5).Value.ToString.Trim)
                Next
            Else
                objSqladp.SelectCommand = New SqlCommand("select * from b_yewu", objSqlcnn)
                ' The table is cleared first so that the copy holds a single set of rows even
                ' after several prints.
                If objDs.Tables("cont_temp") IsNot Nothing Then objDs.Tables("cont_temp").Clear()
                objSqladp.Fill(objDs, "cont_temp")

                ' Copy takes the rows as well as the schema, so the report's table does not change
                ' with later fills of cont_temp.
                datTable = objDs.Tables("cont_temp").Copy
            End If

            Call myPrtView(datTable)
        End If

    End Sub

    ''' <summary>
    ''' Binds the given table to rptYw.rpt in the report folder under the startup path, passes the
    ''' company name from mycls.GetLtdName as ltdName, and shows the result in logPrint.
    ''' </summary>
    Sub myPrtView(ByVal table As DataTable)
        Dim reportPath As String
        Dim ltdName As String


        reportPath = Application.StartupPath & "\report\rptYw.rpt"
        logPrint.rptView.Enabled = True


        reportDoc.Load(reportPath)
        mycls.PrinterSet(reportDoc, "elsedan")
        reportDoc.SetDataSource(table)
        logPrint.rptView.ReportSource = reportDoc
        logPrint.rptView.ShowRefreshButton = False

        ltdName = mycls.GetLtdName
        reportDoc.SetParameterValue("ltdName", ltdName)

        ' ShowDialog blocks, so the log entry below is written only after the viewer closes.
        logPrint.ShowDialog()

        mycls.WriteSqlLog(SystemLoginName, Date.Now, "销售员／业务员的信息打印、查看")

    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Selecting all rows lets the delete and print actions act on every row.
        dtgView.SelectAll()

    End Sub

    ''' <summary>
    ''' The menu items call the toolbar handlers, so the permission checks and prompts are the same
    ''' either way.
    ''' </summary>
    Private Sub 新增ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 新增ToolStripMenuItem.Click
        ToolStripButton1_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ToolStripButton2_Click(sender, e)
    End Sub

    Private Sub 刷新RToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 刷新RToolStripMenuItem.Click
        ToolStripButton3_Click(sender, e)
    End Sub

    Private Sub 打印PToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打印PToolStripMenuItem.Click
        ToolStripButton4_Click(sender, e)
    End Sub
End Class
