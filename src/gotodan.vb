' Checks a typed document number and looks it up in the table behind whichever list window is
' open. On a match, it has that window show the document and then closes itself. No query runs
' unless the number is non-blank and starts with the two-character SystemBMNO prefix. The
' connection and DataSet are form fields; the connection is reopened on each click and closed at
' the end. txtDanNO_TextChanged keeps the error marker in step with whether the box is empty.
Imports System.Data.SqlClient

''' <summary>
''' Finds a document number in b_out when the [out] window is open, or in b_bj when bj is open, and
''' hands the number to that window to display.
''' </summary>
Public Class gotodan
    Private mycls As New sqlset
    Private objSqlcnn As New SqlConnection
    Private objSqlcmm As New SqlCommand
    Private objSqladp As New SqlDataAdapter
    Private objDs As New DataSet

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        '关闭
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        '定位到单据
        If txtDanNO.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtDanNO, "请输入要指定到单据的单号......")
            txtDanNO.Focus()
            Exit Sub
        End If

        ' Strings.Left returns at most two characters. For example, "AB1234" yields "AB", which
        ' must equal the trimmed SystemBMNO.
        If Strings.Left(txtDanNO.Text.ToString.Trim, 2) <> SystemBMNO.Trim Then
            ErrPro.SetError(txtDanNO, "单据号的前两位要为：" & SystemBMNO)
            txtDanNO.Focus()
            Exit Sub
        End If

        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()
        ' Clearing temp_finddan makes the row count below reflect only the current search.
        If Not objDs.Tables("temp_finddan") Is Nothing Then objDs.Tables("temp_finddan").Clear()

        ' The condition tests both the form variable and the default My.Forms instance, so a
        ' window that has been closed and disposed is skipped.
        If Not [out] Is Nothing AndAlso Not My.Forms.m_out.IsDisposed Then
            '寻找
            objSqladp.SelectCommand = New SqlCommand("select DISTINCT 单号 from b_out  where 单号=@danno", objSqlcnn)
            objSqladp.SelectCommand.Parameters.AddWithValue("@danno", txtDanNO.Text.ToString.Trim)
            objSqladp.Fill(objDs, "temp_finddan")
            ' Only existence matters here. With DISTINCT, a match yields exactly one row, and any
            ' count above zero is treated as found.
            If objDs.Tables("temp_finddan").Rows.Count > 0 Then
                '找到了
                [out].myDisplayDanInDataGridView(txtDanNO.Text.ToString.Trim)
                Me.Close()
            Else
                '没找到
                MsgBox("没有找到这个报价单，此报价在数据库中不存在，请重新输入......", MsgBoxStyle.Exclamation, "提示窗口")
                txtDanNO.Focus()
            End If
        End If

        ' The same lookup runs against b_bj when the bj window is open.
        If Not bj Is Nothing AndAlso Not My.Forms.m_bj.IsDisposed Then
            '寻找
            objSqladp.SelectCommand = New SqlCommand("select DISTINCT 单号 from b_bj  where 单号=@danno", objSqlcnn)
            objSqladp.SelectCommand.Parameters.AddWithValue("@danno", txtDanNO.Text.ToString.Trim)
            objSqladp.Fill(objDs, "temp_finddan")
            If objDs.Tables("temp_finddan").Rows.Count > 0 Then
                '找到了
                bj.myDisplayDanInDataGridView(txtDanNO.Text.ToString.Trim)
                Me.Close()
            Else
                '没找到
                MsgBox("没有找到这个报价单，此报价在数据库中不存在，请重新输入......", MsgBoxStyle.Exclamation, "提示窗口")
                txtDanNO.Focus()
            End If
        End If
        objSqlcnn.Close()
    End Sub

    ''' <summary>
    ''' Passing an empty string to SetError removes the marker. Any other text shows the prompt
    ''' beside the box.
    ''' </summary>
    Private Sub txtDanNO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDanNO.TextChanged
        If txtDanNO.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtDanNO, "请输入单据号......")
            Exit Sub
        Else
            ErrPro.SetError(txtDanNO, "")
            Exit Sub
        End If
    End Sub
End Class
