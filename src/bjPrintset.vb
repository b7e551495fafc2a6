' Collects the company, sender and receiver details for the document whose number is in bj.txtNO.
' On load it fills the boxes from fields on bj and from three database lookups. It then either
' previews or prints the Crystal Reports layout rptbj.rpt from the report folder. Both button
' handlers run the same chain: check four required boxes, require bj.mySeekNobj to find the
' number, load the layout, bind bj.myGetTable as data and set each named parameter. They differ
' only at the end, where one shows LogPrint as a modal viewer and the other prints directly, and
' each then writes a log entry through mycls.WriteSqlLog.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Public Class bjPrintset
    Private mycls As New sqlset
    ''' <summary>
    ''' Opened and closed only inside the Load handler.
    ''' </summary>
    Private objSqlcnn As New SqlConnection
    Private objSqladp As New SqlDataAdapter
    Private objSqlcmm As New SqlCommand
    ''' <summary>
    ''' One DataSet shared by every lookup in the Load handler, all of which fill the same table
    ''' name.
    ''' </summary>
    Private objDs As New DataSet
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Preview path: builds the report and shows it in the LogPrint viewer instead of printing.
    ''' </summary>
    Private Sub btnReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReport.Click
        ' Checks run in order and stop at the first blank box, so one click sets at most one error
        ' icon and moves focus there; the TextChanged handlers below clear the icon once the box
        ' has text.
        If txtLtdName.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtLtdName, "请输入公司名称......")
            txtLtdName.Focus()
            Exit Sub
        End If
        If txtSenderName.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtSenderName, "请输入发件人......")
            txtSenderName.Focus()
            Exit Sub
        End If
        If txtReceiveName.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtReceiveName, "请输入收件人......")
            txtReceiveName.Focus()
            Exit Sub
        End If
        If txtAbout.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtAbout, "请输入关于...")
            txtAbout.Focus()
            Exit Sub
        End If
        If My.Forms.m_bj Is Nothing Then
            Exit Sub
        End If
        ' Nothing is loaded unless bj.mySeekNobj returns True for the trimmed number; otherwise
        ' the message asks the user to save before printing.
        If bj.mySeekNobj(bj.txtNO.Text.ToString.Trim) Then
            bj.myDisplayDanInDataGridView(bj.txtNO.Text.ToString.Trim)
            Dim rptPath As String = Application.StartupPath & "\" & "report" & "\" & "rptbj.rpt"
            LogPrint.rptView.Enabled = True
            ' Load must come before PrinterSet, SetDataSource and the parameter calls, since they
            ' all act on the loaded layout; each parameter name below must match one defined in
            ' rptbj.rpt.
            reportDoc.Load(rptPath)
            mycls.PrinterSet(reportDoc, "elsedan")
            reportDoc.SetDataSource(bj.myGetTable)
            ' The viewer receives the same document object whose parameters are set below, so
            ' those values are in place by the time ShowDialog displays it.
            LogPrint.rptView.ReportSource = reportDoc
            LogPrint.rptView.ShowRefreshButton = False
            ' The company name is padded with one space on each side, e.g. "ABC" becomes " ABC ".
            reportDoc.SetParameterValue("LtdName", " " & txtLtdName.Text.ToString.Trim & " ")
            reportDoc.SetParameterValue("LtdAddress", "地址：" & txtLtdAddress.Text.ToString.Trim)
            reportDoc.SetParameterValue("SenderName", txtSenderName.Text.ToString.Trim)
            reportDoc.SetParameterValue("SenderFax", txtSenderFax.Text.ToString.Trim)
            Dim MyYMB As New ymb
            ' The amount text from bj.txtJE is passed untrimmed to ymb.getymb, and the result is
            ' placed after a fixed label.
            reportDoc.SetParameterValue("YMB", "人民币大写：" & MyYMB.getymb(bj.txtJE.Text))
            reportDoc.SetParameterValue("SenderTel", txtSenderTel.Text.ToString.Trim)
            reportDoc.SetParameterValue("ReceiveName", txtReceiveName.Text.ToString.Trim)
            reportDoc.SetParameterValue("ReceiveFax", txtReceiveFax.Text.ToString.Trim)
            reportDoc.SetParameterValue("ReceiveTel", txtReceiveTel.Text.ToString.Trim)
            reportDoc.SetParameterValue("About", txtAbout.Text.Trim)
            reportDoc.SetParameterValue("Note", rchNote.Text.Trim)
            Dim dttm As Date = bj.dtp1.Value
            ' Format "D" is the long date pattern of the current culture, so the printed date
            ' follows the machine's regional settings.
            reportDoc.SetParameterValue("FaxDate", dttm.ToString("D"))
            reportDoc.SetParameterValue("NoFax", bj.txtNO.Text.ToString.Trim)
            ' ShowDialog blocks, so the log entry below is written only after the viewer is
            ' closed.
            LogPrint.ShowDialog()
            mycls.WriteSqlLog(SystemLoginName, Date.Now, "报价单：" & bj.txtNO.Text.ToString.Trim & " 打印、查看")
        Else
            MsgBox("系统在数据库中没有找到当前的单据，请先保存，再打印......", MsgBoxStyle.Exclamation, "提示窗口")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same steps as btnReport_Click up to the last parameter, but with no viewer setup; the
    ''' document is sent to the printer without a preview.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If txtLtdName.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtLtdName, "请输入公司名称......")
            txtLtdName.Focus()
            Exit Sub
        End If
        If txtSenderName.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtSenderName, "请输入发件人......")
            txtSenderName.Focus()
            Exit Sub
        End If
        If txtReceiveName.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtReceiveName, "请输入收件人......")
            txtReceiveName.Focus()
            Exit Sub
        End If
        If txtAbout.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtAbout, "请输入关于...")
            txtAbout.Focus()
            Exit Sub
        End If
        If My.Forms.m_bj Is Nothing Then
            Exit Sub
        End If
        If bj.mySeekNobj(bj.txtNO.Text.ToString.Trim) Then
            bj.myDisplayDanInDataGridView(bj.txtNO.Text.ToString.Trim)
            Dim rptPath As String = Application.StartupPath & "\" & "report" & "\" & "rptbj.rpt"
            LogPrint.rptView.Enabled = True
            reportDoc.Load(rptPath)
            mycls.PrinterSet(reportDoc, "elsedan")
            reportDoc.SetDataSource(bj.myGetTable)
            reportDoc.SetParameterValue("LtdName", " " & txtLtdName.Text.ToString.Trim & " ")
            reportDoc.SetParameterValue("LtdAddress", "地址：" & txtLtdAddress.Text.ToString.Trim)
            reportDoc.SetParameterValue("SenderName", txtSenderName.Text.ToString.Trim)
            reportDoc.SetParameterValue("SenderFax", txtSenderFax.Text.ToString.Trim)
            Dim MyYMB As New ymb
            reportDoc.SetParameterValue("YMB", "人民币大写：" & MyYMB.getymb(bj.txtJE.Text))
            reportDoc.SetParameterValue("SenderTel", txtSenderTel.Text.ToString.Trim)
            reportDoc.SetParameterValue("ReceiveName", txtReceiveName.Text.ToString.Trim)
            reportDoc.SetParameterValue("ReceiveFax", txtReceiveFax.Text.ToString.Trim)
            reportDoc.SetParameterValue("ReceiveTel", txtReceiveTel.Text.ToString.Trim)
            reportDoc.SetParameterValue("About", txtAbout.Text.Trim)
            reportDoc.SetParameterValue("Note", rchNote.Text.Trim)
            Dim dttm As Date = bj.dtp1.Value
            reportDoc.SetParameterValue("FaxDate", dttm.ToString("D"))
            reportDoc.SetParameterValue("NoFax", bj.txtNO.Text.ToString.Trim)
            ' Prints one copy, collated, pages 1 through 100; any pages past 100 are not printed.
            reportDoc.PrintToPrinter(1, True, 1, 100)
            mycls.WriteSqlLog(SystemLoginName, Date.Now, "报价单：" & bj.txtNO.Text.ToString.Trim & " 打印")
        Else
            MsgBox("系统在数据库中没有找到当前的单据，请先保存，再打印......", MsgBoxStyle.Exclamation, "提示窗口")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Passing an empty string to SetError removes the icon. The error therefore clears as soon as
    ''' the box holds non-blank text and comes back if the box is emptied again.
    ''' </summary>
    Private Sub txtLtdName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLtdName.TextChanged
        If txtLtdName.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtLtdName, "请输入公司名称......")
        Else
            ErrPro.SetError(txtLtdName, "")
        End If
    End Sub

    Private Sub txtSenderName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSenderName.TextChanged
        If txtSenderName.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtSenderName, "请输入发件人......")
        Else
            ErrPro.SetError(txtSenderName, "")
        End If
    End Sub

    Private Sub txtReceiveName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReceiveName.TextChanged
        If txtReceiveName.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtReceiveName, "请输入收件人......")
        Else
            ErrPro.SetError(txtReceiveName, "")
        End If
    End Sub

    Private Sub txtAbout_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAbout.TextChanged
        If txtAbout.Text.ToString.Trim = String.Empty Then
            ErrPro.SetError(txtAbout, "请输入关于...")
        Else
            ErrPro.SetError(txtAbout, "")
        End If
    End Sub

    ''' <summary>
    ''' Pre-fills the boxes from bj and from the database; anything the user types afterwards
    ''' replaces these values before printing.
    ''' </summary>
    Private Sub bjPrintset_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.txtSenderName.Text = bj.cmbYeWu.Text.ToString.Trim
        ' When the customer type equals the company-customer text, the receiver name gets a fixed
        ' prefix and its phone and fax come from b_ltd. Any other value uses b_individual instead.
        If bj.cmbLui.Text.ToString.Trim = "公司客户" Then
            Me.txtReceiveName.Text = "［姓名］" & bj.txtCustName.Text.ToString.Trim
        Else
            Me.txtReceiveName.Text = bj.txtCustName.Text.ToString.Trim
        End If
        ' Closing first lets ConnectionString be reassigned, which SqlConnection does not allow
        ' while open.
        If objSqlcnn.State = ConnectionState.Open Then objSqlcnn.Close()
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()
        objSqladp.SelectCommand = New SqlCommand("select * from b_bm where BmName=@BmName", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@BmName", bj.cmbBM.Text.ToString.Trim)
        ' Fill appends rows, so each lookup clears the shared table first; without this, Rows(0)
        ' would still be the previous query's row. Columns added by earlier queries stay in the
        ' table but are not read.
        If objDs.Tables("temp_findbm") IsNot Nothing Then objDs.Tables("temp_findbm").Clear()
        objSqladp.Fill(objDs, "temp_findbm")
        If objDs.Tables("temp_findbm").Rows.Count > 0 Then
            ' Only the first matching row is used; with no match, the fax and phone boxes keep
            ' whatever they already held.
            txtSenderFax.Text = objDs.Tables("temp_findbm").Rows(0).Item("Fax").ToString.Trim
            txtSenderTel.Text = objDs.Tables("temp_findbm").Rows(0).Item("Tel").ToString.Trim
        End If
        If bj.cmbLui.Text.ToString.Trim = "公司客户" Then
            objSqladp.SelectCommand = New SqlCommand("select tel1,fax1 from b_ltd where ltdno=@CustNO", objSqlcnn)
            objSqladp.SelectCommand.Parameters.AddWithValue("@CustNO", bj.txtCustNO.Text.ToString.Trim)
            If objDs.Tables("temp_findbm") IsNot Nothing Then objDs.Tables("temp_findbm").Clear()
            objSqladp.Fill(objDs, "temp_findbm")
            If objDs.Tables("temp_findbm").Rows.Count > 0 Then
                txtReceiveFax.Text = objDs.Tables("temp_findbm").Rows(0).Item("fax1").ToString.Trim
                txtReceiveTel.Text = objDs.Tables("temp_findbm").Rows(0).Item("tel1").ToString.Trim
            End If
        Else
            objSqladp.SelectCommand = New SqlCommand("select fax1,tel1 from b_individual where linkmanno=@CustNO", objSqlcnn)
            objSqladp.SelectCommand.Parameters.AddWithValue("@CustNO", bj.txtCustNO.Text.ToString.Trim)
            If objDs.Tables("temp_findbm") IsNot Nothing Then objDs.Tables("temp_findbm").Clear()
            objSqladp.Fill(objDs, "temp_findbm")
            If objDs.Tables("temp_findbm").Rows.Count > 0 Then
                Me.txtReceiveFax.Text = objDs.Tables("temp_findbm").Rows(0).Item("fax1").ToString.Trim
                Me.txtReceiveTel.Text = objDs.Tables("temp_findbm").Rows(0).Item("tel1").ToString.Trim
            End If
        End If
        ' This query has no filter, so the first row of b_myltdinf supplies the company name and
        ' address. DataRow lookups by column name fall back to a case-insensitive match, so
        ' "Address" finds the selected address column.
        objSqladp.SelectCommand = New SqlCommand("select ltdname,address from b_myltdinf", objSqlcnn)
        If objDs.Tables("temp_findbm") IsNot Nothing Then objDs.Tables("temp_findbm").Clear()
        objSqladp.Fill(objDs, "temp_findbm")
        If objDs.Tables("temp_findbm").Rows.Count > 0 Then
            Me.txtLtdName.Text = objDs.Tables("temp_findbm").Rows(0).Item("ltdname").ToString.Trim
            Me.txtLtdAddress.Text = objDs.Tables("temp_findbm").Rows(0).Item("Address").ToString.Trim
        End If
        ' Closed only after the last Fill, so the same open connection serves all four queries.
        objSqlcnn.Close()
    End Sub
End Class
