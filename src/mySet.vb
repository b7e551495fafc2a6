Imports Microsoft.Win32
Public Class mySet
    ''' <summary>
    ''' Used here for the connection string, the per-user settings it reads and writes, and the log
    ''' entry written after a save.
    ''' </summary>
    Dim myCls As New sqlset
    ''' <summary>
    ''' Shared by myGetlong and btnSave_Click. Each of them closes it if it is open, resets the
    ''' connection string and reopens it, so it stays open between calls.
    ''' </summary>
    Dim objSqlCnn As New SqlClient.SqlConnection
    Dim objSqlCmm As New SqlClient.SqlCommand
    Dim objSqlAdp As New SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Holds only the table temp_myget, which every myGetlong call reuses.
    ''' </summary>
    Dim objds As New DataSet
    ''' <summary>
    ''' Fills the eight up-down controls from b_long with one query per key, all through myGetlong,
    ''' then sets up the Save button, the startup checkbox and the printer text boxes. Assigning a
    ''' Value outside a NumericUpDown's Minimum..Maximum raises ArgumentOutOfRangeException, so a
    ''' stored length must fit its control's range.
    ''' </summary>
    Private Sub longSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.nUpDown1.Value = myGetlong("LtdNoLong")
        Me.nUpDown2.Value = myGetlong("infNoLong")
        Me.nUpDown3.Value = myGetlong("linkmanNoLong")
        Me.nUpDown4.Value = myGetlong("baseNolong")
        Me.nUpDown5.Value = myGetlong("luibaseLong")
        Me.nUpDown6.Value = myGetlong("UserLong")
        Me.nUpDown7.Value = myGetlong("popNoLong")

        Me.nUpDown8.Value = myGetlong("bmNoLong", 2)

        ' Save is enabled only when the current login passes the permission check. Otherwise a
        ' status message goes to Main.
        If myCls.myReadUserSet(SystemLoginName, myQx.ElseMang.NoAuto.SystemStr) Then
            Me.btnSave.Enabled = True
        Else
            Me.btnSave.Enabled = False
            ' Main can be Nothing, and the guard keeps the message call from raising
            ' NullReferenceException in that case.
            If Not Main Is Nothing Then
                Main.TimerStart("您没有［编号自动生成长度设置］的权限......")
            End If
        End If
        ' Reads back the same TsShow setting that btnSave1_Click writes for this login.
        Me.chkStart.Checked = myCls.myReadUserSet(SystemLoginName, "TsShow")
        ' Loads the nine printer text boxes from the registry, as a tab change does.
        Me.ReadReg()

    End Sub
    ''' <summary>
    ''' Reads one length from b_long by name. If there is no row, or more than one, it returns
    ''' fallback (5, or 2 for bmNoLong, whose control allows only 2) instead of guessing.
    ''' </summary>
    Function myGetlong(ByVal name As String, Optional ByVal fallback As Integer = 5) As Integer
        ' ConnectionString cannot be changed while the connection is open, so it is closed first
        ' and reopened after the string is set.
        If objSqlCnn.State = ConnectionState.Open Then objSqlCnn.Close()
        objSqlCnn.ConnectionString = myCls.SqlCnnTxt
        objSqlCnn.Open()
        ' A new SelectCommand is built on each call, so the single @name parameter is never added
        ' twice to a reused command.
        objSqlAdp.SelectCommand = New SqlClient.SqlCommand("select * from b_long where name=@name", objSqlCnn)
        objSqlAdp.SelectCommand.Parameters.AddWithValue("@name", name.ToString.Trim)
        ' Fill appends to an existing table. Without this Clear, rows from earlier keys would stay
        ' and the Rows.Count = 1 test would fail from the second call on.
        If objds.Tables("temp_myget") Is Nothing = False Then objds.Tables("temp_myget").Clear()
        objSqlAdp.Fill(objds, "temp_myget")
        ' Example: if b_long has one row LtdNoLong/6, the call returns 6. With no row, or two rows
        ' for that name, it returns the fallback.
        If objds.Tables("temp_myget").Rows.Count = 1 Then
            ' The column value comes back as Object and is converted to Integer on return.
            Return (objds.Tables("temp_myget").Rows(0).Item("long"))
        Else
            Return fallback
        End If
    End Function
    ''' <summary>
    ''' Replaces all of b_long. Every row is deleted, then one row is inserted per key, so
    ''' afterwards each name has exactly the single row that myGetlong's Rows.Count = 1 test needs.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If objSqlCnn.State = ConnectionState.Open Then objSqlCnn.Close()
        objSqlCnn.ConnectionString = myCls.SqlCnnTxt
        objSqlCnn.Open()
        ' The adapter only holds the command here. It is run directly with ExecuteNonQuery, not
        ' through Update.
        objSqlAdp.DeleteCommand = New SqlClient.SqlCommand("delete from b_long", objSqlCnn)
        objSqlAdp.DeleteCommand.ExecuteNonQuery()
        ' These names must match the keys passed to myGetlong in longSet_Load, or the value reads
        ' back as myGetlong's fallback.
        objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into  b_long (Name,long) values ('LtdNoLong',@long)", objSqlCnn)
        ' The up-down Value is a Decimal, and AddWithValue takes the parameter type from it.
        objSqlAdp.InsertCommand.Parameters.AddWithValue("@long", Me.nUpDown1.Value)
        objSqlAdp.InsertCommand.ExecuteNonQuery()
        objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into  b_long (Name,long) values ('infNoLong',@long)", objSqlCnn)
        objSqlAdp.InsertCommand.Parameters.AddWithValue("@long", Me.nUpDown2.Value)
        objSqlAdp.InsertCommand.ExecuteNonQuery()
        objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into  b_long (Name,long) values ('linkmanNoLong',@long)", objSqlCnn)
        objSqlAdp.InsertCommand.Parameters.AddWithValue("@long", Me.nUpDown3.Value)
        objSqlAdp.InsertCommand.ExecuteNonQuery()
        objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into  b_long (Name,long) values ('baseNolong',@long)", objSqlCnn)
        objSqlAdp.InsertCommand.Parameters.AddWithValue("@long", Me.nUpDown4.Value)
        objSqlAdp.InsertCommand.ExecuteNonQuery()
        objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into  b_long (Name,long) values ('luibaseLong',@long)", objSqlCnn)
        objSqlAdp.InsertCommand.Parameters.AddWithValue("@long", Me.nUpDown5.Value)
        objSqlAdp.InsertCommand.ExecuteNonQuery()
        objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into  b_long (Name,long) values ('UserLong',@long)", objSqlCnn)
        objSqlAdp.InsertCommand.Parameters.AddWithValue("@long", Me.nUpDown6.Value)
        objSqlAdp.InsertCommand.ExecuteNonQuery()
        objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into  b_long (Name,long) values ('popNoLong',@long)", objSqlCnn)
        objSqlAdp.InsertCommand.Parameters.AddWithValue("@long", Me.nUpDown7.Value)
        objSqlAdp.InsertCommand.ExecuteNonQuery()
        objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into  b_long (Name,long) values ('bmNoLong',@long)", objSqlCnn)
        objSqlAdp.InsertCommand.Parameters.AddWithValue("@long", Me.nUpDown8.Value)
        objSqlAdp.InsertCommand.ExecuteNonQuery()

        ' After the table is written, the same values are copied into the program-wide length
        ' variables, so later code uses the new lengths without reading b_long again.
        LtdNoLong = CInt(Me.nUpDown1.Value)
        infNoLong = CInt(Me.nUpDown2.Value)
        linkmanNoLong = CInt(Me.nUpDown3.Value)
        baseNolong = CInt(Me.nUpDown4.Value)
        luibaseLong = CInt(Me.nUpDown5.Value)
        UserLong = CInt(Me.nUpDown6.Value)
        popNoLong = CInt(Me.nUpDown7.Value)
        bmNoLong = CInt(Me.nUpDown8.Value)
        ' The log entry and the message are reached only if every delete and insert above ran
        ' without an exception.
        myCls.WriteSqlLog("System", System.DateTime.Now, "长度选项数据库表表中的参数修改。")
        MsgBox("保存完成......", MsgBoxStyle.Information, "提示窗口")
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Does the same as btnClose_Click.
    ''' </summary>
    Private Sub btnClose1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves only the startup checkbox, as one of two text values, under the TsShow key for the
    ''' trimmed login name. The length values are saved separately by btnSave_Click.
    ''' </summary>
    Private Sub btnSave1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave1.Click
        Dim myText As String
        If chkStart.Checked Then
            myText = "是"
        Else
            myText = "否"
        End If
        myCls.myWriteUserSet("", SystemLoginName.Trim, "TsShow", myText.Trim, "系统启动时自动加载提醒小精灵 ")
        MsgBox("保存完成......", MsgBoxStyle.Information, "提示窗口")
    End Sub

    ''' <summary>
    ''' The dialog's result is not checked, so Cancel still copies the current printer settings into
    ''' txtSet1..txtSet3.
    ''' </summary>
    Private Sub btnSet1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet1.Click
        Me.PrintDialog.ShowDialog()
        Me.txtSet1.Text = Me.PrintDialog.PrinterSettings.DefaultPageSettings.PrinterSettings.PrinterName.Trim
        Me.txtSet2.Text = Me.PrintDialog.PrinterSettings.DefaultPageSettings.PaperSize.PaperName.Trim
        ' PaperSize.Width and Height are in hundredths of an inch, so /100*2.54 gives centimetres.
        ' Example: a width of 827 becomes 827/100*2.54 = 21.0058, shown as "21.0cm".
        Me.txtSet2.Text &= "  " & (Me.PrintDialog.PrinterSettings.DefaultPageSettings.PaperSize.Width / 100 * 2.54).ToString("#0.0") & "cm"
        Me.txtSet2.Text &= "×" & (Me.PrintDialog.PrinterSettings.DefaultPageSettings.PaperSize.Height / 100 * 2.54).ToString("#0.0") & "cm"
        ' RawKind is the paper size's integer code. It is kept as text and saved to the registry
        ' next to the readable size.
        Me.txtSet3.Text = Me.PrintDialog.PrinterSettings.DefaultPageSettings.PaperSize.RawKind.ToString.Trim

    End Sub

    ''' <summary>
    ''' Same steps as btnSet1_Click, filling the second group's boxes, txtSet4..txtSet6.
    ''' </summary>
    Private Sub btnSet2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet2.Click
        Me.PrintDialog.ShowDialog()
        Me.txtSet4.Text = Me.PrintDialog.PrinterSettings.DefaultPageSettings.PrinterSettings.PrinterName.Trim
        Me.txtSet5.Text = Me.PrintDialog.PrinterSettings.DefaultPageSettings.PaperSize.PaperName.Trim
        Me.txtSet5.Text &= "  " & (Me.PrintDialog.PrinterSettings.DefaultPageSettings.PaperSize.Width / 100 * 2.54).ToString("#0.0") & "cm"
        Me.txtSet5.Text &= "×" & (Me.PrintDialog.PrinterSettings.DefaultPageSettings.PaperSize.Height / 100 * 2.54).ToString("#0.0") & "cm"
        Me.txtSet6.Text = Me.PrintDialog.PrinterSettings.DefaultPageSettings.PaperSize.RawKind.ToString.Trim
    End Sub

    ''' <summary>
    ''' Same steps as btnSet1_Click, filling the third group's boxes, txtSet7..txtSet9.
    ''' </summary>
    Private Sub butSet3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSet3.Click
        Me.PrintDialog.ShowDialog()
        Me.txtSet7.Text = Me.PrintDialog.PrinterSettings.DefaultPageSettings.PrinterSettings.PrinterName.Trim
        Me.txtSet8.Text = Me.PrintDialog.PrinterSettings.DefaultPageSettings.PaperSize.PaperName.Trim
        Me.txtSet8.Text &= "  " & (Me.PrintDialog.PrinterSettings.DefaultPageSettings.PaperSize.Width / 100 * 2.54).ToString("#0.0") & "cm"
        Me.txtSet8.Text &= "×" & (Me.PrintDialog.PrinterSettings.DefaultPageSettings.PaperSize.Height / 100 * 2.54).ToString("#0.0") & "cm"
        Me.txtSet9.Text = Me.PrintDialog.PrinterSettings.DefaultPageSettings.PaperSize.RawKind.ToString.Trim
    End Sub

    ''' <summary>
    ''' Writes three subkeys under HKCU\Software\zaltelix\客户管理系统\打印机设置, one per group box: 出货单, 电话记录单
    ''' and 其它. Each gets PrinterName, PaperSize and PaperSizeRawKind as strings. CreateSubKey opens
    ''' a key that already exists, so repeated saves overwrite the values.
    ''' </summary>
    Private Sub btnSave3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave3.Click
        ' Values are written one by one. If a write fails, the ones already written stay in the
        ' registry, and the exception text is shown instead of the completion message.
        Try
            ' Each chain starts again from CurrentUser, and each CreateSubKey opens the existing
            ' key or creates it. These first six lines make sure the whole path exists before any
            ' value is set.
            My.Computer.Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("zaltelix")
            My.Computer.Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("zaltelix").CreateSubKey("客户管理系统")
            My.Computer.Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("zaltelix").CreateSubKey("客户管理系统").CreateSubKey("打印机设置")
            My.Computer.Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("zaltelix").CreateSubKey("客户管理系统").CreateSubKey("打印机设置").CreateSubKey("出货单")
            My.Computer.Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("zaltelix").CreateSubKey("客户管理系统").CreateSubKey("打印机设置").CreateSubKey("电话记录单")
            My.Computer.Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("zaltelix").CreateSubKey("客户管理系统").CreateSubKey("打印机设置").CreateSubKey("其它")
            ' Values are stored as the trimmed text box contents, so the PaperSize string keeps
            ' its "name  width×height cm" format.
            My.Computer.Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("zaltelix").CreateSubKey("客户管理系统").CreateSubKey("打印机设置").CreateSubKey("出货单").SetValue("PrinterName", Me.txtSet1.Text.Trim)
            My.Computer.Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("zaltelix").CreateSubKey("客户管理系统").CreateSubKey("打印机设置").CreateSubKey("出货单").SetValue("PaperSize", Me.txtSet2.Text.Trim)
            My.Computer.Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("zaltelix").CreateSubKey("客户管理系统").CreateSubKey("打印机设置").CreateSubKey("出货单").SetValue("PaperSizeRawKind", Me.txtSet3.Text.Trim)

            My.Computer.Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("zaltelix").CreateSubKey("客户管理系统").CreateSubKey("打印机设置").CreateSubKey("电话记录单").SetValue("PrinterName", Me.txtSet4.Text.Trim)
            My.Computer.Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("zaltelix").CreateSubKey("客户管理系统").CreateSubKey("打印机设置").CreateSubKey("电话记录单").SetValue("PaperSize", Me.txtSet5.Text.Trim)
            My.Computer.Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("zaltelix").CreateSubKey("客户管理系统").CreateSubKey("打印机设置").CreateSubKey("电话记录单").SetValue("PaperSizeRawKind", Me.txtSet6.Text.Trim)

            My.Computer.Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("zaltelix").CreateSubKey("客户管理系统").CreateSubKey("打印机设置").CreateSubKey("其它").SetValue("PrinterName", Me.txtSet7.Text.Trim)
            My.Computer.Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("zaltelix").CreateSubKey("客户管理系统").CreateSubKey("打印机设置").CreateSubKey("其它").SetValue("PaperSize", Me.txtSet8.Text.Trim)
            My.Computer.Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("zaltelix").CreateSubKey("客户管理系统").CreateSubKey("打印机设置").CreateSubKey("其它").SetValue("PaperSizeRawKind", Me.txtSet9.Text.Trim)

            MsgBox("保存完成......", MsgBoxStyle.Information, "提示窗口")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "系统提示")

        End Try
    End Sub
    ''' <summary>
    ''' Each group is read in its own Try, so a missing group blanks only its own three boxes and
    ''' leaves the others filled.
    ''' </summary>
    Private Sub ReadReg()
        Try
            ' CreateSubKey is also used for reading, so the keys are created empty on first run.
            ' GetValue returns Nothing for a missing value, and the ToString call then throws,
            ' which sends control to the Catch.
            Me.txtSet1.Text = My.Computer.Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("zaltelix").CreateSubKey("客户管理系统").CreateSubKey("打印机设置").CreateSubKey("出货单").GetValue("PrinterName").ToString
            Me.txtSet2.Text = My.Computer.Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("zaltelix").CreateSubKey("客户管理系统").CreateSubKey("打印机设置").CreateSubKey("出货单").GetValue("PaperSize").ToString
            Me.txtSet3.Text = My.Computer.Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("zaltelix").CreateSubKey("客户管理系统").CreateSubKey("打印机设置").CreateSubKey("出货单").GetValue("PaperSizeRawKind").ToString
        Catch ex As Exception
            ' Blanks all three boxes, even if one or two values were read before the failure.
            Me.txtSet1.Text = ""
            Me.txtSet2.Text = ""
            Me.txtSet3.Text = ""
        End Try
        Try
            Me.txtSet4.Text = My.Computer.Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("zaltelix").CreateSubKey("客户管理系统").CreateSubKey("打印机设置").CreateSubKey("电话记录单").GetValue("PrinterName").ToString
            Me.txtSet5.Text = My.Computer.Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("zaltelix").CreateSubKey("客户管理系统").CreateSubKey("打印机设置").CreateSubKey("电话记录单").GetValue("PaperSize").ToString
            Me.txtSet6.Text = My.Computer.Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("zaltelix").CreateSubKey("客户管理系统").CreateSubKey("打印机设置").CreateSubKey("电话记录单").GetValue("PaperSizeRawKind").ToString
        Catch ex As Exception
            Me.txtSet4.Text = ""
            Me.txtSet5.Text = ""
            Me.txtSet6.Text = ""
        End Try
        Try
            Me.txtSet7.Text = My.Computer.Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("zaltelix").CreateSubKey("客户管理系统").CreateSubKey("打印机设置").CreateSubKey("其它").GetValue("PrinterName").ToString
            Me.txtSet8.Text = My.Computer.Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("zaltelix").CreateSubKey("客户管理系统").CreateSubKey("打印机设置").CreateSubKey("其它").GetValue("PaperSize").ToString
            Me.txtSet9.Text = My.Computer.Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("zaltelix").CreateSubKey("客户管理系统").CreateSubKey("打印机设置").CreateSubKey("其它").GetValue("PaperSizeRawKind").ToString
        Catch ex As Exception
            Me.txtSet7.Text = ""
            Me.txtSet8.Text = ""
            Me.txtSet9.Text = ""
        End Try
    End Sub
    ''' <summary>
    ''' Every tab change reloads the printer boxes from the registry, so choices picked with the Set
    ''' buttons but not yet saved with btnSave3 are replaced by the stored values.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Me.ReadReg()
    End Sub
End Class
