' Shows a product picker. On load it fills a category combo box from b_luibase and a grid from
' b_chanbase, and btnSeek reloads the grid with a WHERE clause built from the chosen category and
' the code and name boxes. All queries share one connection, one adapter and one DataSet; each
' load closes and reopens the connection and clears its named table before filling it. Picking a
' row, by button or by double-click, writes that row's code, name and unit into the selected row
' of the grid on out or bj, then closes this form.
Option Strict On
Option Explicit On

Imports System.Data
Imports System.Data.SqlClient
Public Class selebase
    Dim mycls As New sqlset

    ''' <summary>
    ''' Shared by both loaders: the connection is reopened on each load and closed when the form
    ''' closes.
    ''' </summary>
    Dim objSqlcnn As New SqlConnection
    Dim objSqladp As New SqlDataAdapter
    Dim objsqlcmm As New SqlCommand
    Dim objDs As New DataSet

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub selebase_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Closes the shared connection if the last load left it open.
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
    End Sub

    Private Sub selebase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call mySetCmblui()
        ' This is the same base query btnSeek uses when no criteria are given, and its four
        ' columns match the widths set in mySetdtgView.
        Call mySetdtgView("select rtrim(ChanNo) as 产品编号,rtrim(ChanName) as 产品名称,DW as 单位,luiname as 所属类别 from b_chanbase")
    End Sub


    Private Sub mySetCmblui()
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If

        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()

        ' displayStr joins the trimmed name and code as "name      [code]". ValueMember is the
        ' name, so btnSeek filters b_chanbase by category name, not by code.
        Dim mysql As String = "select Luino,LuiName,rtrim(LuiName)+ '      [' +rtrim(LuiNO)+']' as displayStr from b_luibase"

        ' Clearing before Fill keeps a reload from appending duplicate rows, and it also drops the
        ' 全部类别 row added on the previous load.
        If objDs.Tables("temp_cmblui") IsNot Nothing Then
            objDs.Tables("temp_cmblui").Clear()
        End If
        objSqladp.SelectCommand = New SqlCommand(mysql, objSqlcnn)
        objSqladp.Fill(objDs, "temp_cmblui")

        cmbLui.DataSource = objDs.Tables("temp_cmblui")

        cmbLui.DisplayMember = "displayStr"
        cmbLui.ValueMember = "LuiName"

        ' This row, with an empty Luino, is appended after binding. Its LuiName 全部类别 is the value
        ' btnSeek tests to skip the category filter, and setting Text makes it the default choice.
        objDs.Tables("temp_cmblui").Rows.Add("", "全部类别", "全部类别")
        cmbLui.Text = "全部类别"
    End Sub

    Private Sub mySetdtgView(ByVal strSqlString As String, ByVal ParamArray sqlParams() As SqlParameter)
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If

        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()

        ' Cleared before refilling so each search replaces the grid contents instead of adding to
        ' them.
        If objDs.Tables("temp_base") IsNot Nothing Then
            objDs.Tables("temp_base").Clear()
        End If
        objSqladp.SelectCommand = New SqlCommand(strSqlString, objSqlcnn)
        ' When only SQL is passed, as from Load, the ParamArray is empty and nothing is added.
        objSqladp.SelectCommand.Parameters.AddRange(sqlParams)
        objSqladp.Fill(objDs, "temp_base")

        dtgView.DataSource = objDs.Tables("temp_base")

        ' Widths are set by index, so they assume the four columns 产品编号, 产品名称, 单位 and 所属类别, in the
        ' order both callers select them.
        dtgView.Columns(0).Width = 80
        dtgView.Columns(1).Width = 220
        dtgView.Columns(2).Width = 60
        dtgView.Columns(3).Width = 80
    End Sub

    Private Sub dtgView_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgView.CellDoubleClick
        ' A double-click acts like the select button.
        btnSelect_Click(sender, e)
    End Sub

    Private Sub dtgView_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgView.CellEnter
        ' Shows the name of whichever row the cursor enters.
        txtSelectName.Text = dtgView.Rows(e.RowIndex).Cells("产品名称").Value.ToString.Trim
    End Sub

    Private Sub btnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSeek.Click
        Dim mystr As String
        Dim myParams As New List(Of SqlParameter)

        ' Each non-empty criterion is ANDed on, and the first one starts the string without " and
        ' ". For example, choosing a category, typing "12" in txtNO and leaving txtName empty
        ' gives "LuiName=@LuiName and ChanNo like @ChanNo" with @ChanNo = "%12%", a substring
        ' match.
        If cmbLui.SelectedValue.ToString.Trim = "全部类别" Then
            mystr = ""
        Else
            mystr = "LuiName=@LuiName"
            myParams.Add(New SqlParameter("@LuiName", cmbLui.SelectedValue.ToString.Trim))
        End If

        If txtNO.Text.ToString.Trim = String.Empty Then
            mystr &= ""
        Else
            If mystr = String.Empty Then
                mystr = "ChanNo like @ChanNo"
            Else
                mystr &= " and ChanNo like @ChanNo"
            End If
            myParams.Add(New SqlParameter("@ChanNo", "%" & txtNO.Text.ToString.Trim & "%"))
        End If

        If txtName.Text.ToString.Trim = String.Empty Then
            mystr &= ""
        Else
            If mystr = String.Empty Then
                mystr = "ChanName like @ChanName"
            Else
                mystr &= " and ChanName like @ChanName"
            End If
            myParams.Add(New SqlParameter("@ChanName", "%" & txtName.Text.ToString.Trim & "%"))
        End If

        ' With no criteria, mystr is empty, so the query has no WHERE and returns every product.
        If mystr = String.Empty Then
            mystr = "select rtrim(ChanNo) as 产品编号,rtrim(ChanName) as 产品名称,DW as 单位,luiname as 所属类别 from b_chanbase" & mystr
        Else
            mystr = "select rtrim(ChanNo) as 产品编号,rtrim(ChanName) as 产品名称,DW as 单位,luiname as 所属类别 from b_chanbase where " & mystr
        End If
        Call mySetdtgView(mystr, myParams.ToArray())
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        NewBase.ShowDialog()
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        If dtgView.SelectedRows.Count > 0 Then
            ' This runs only when out is set and My.Forms.m_out is not disposed. The target row is
            ' the one holding out's first selected cell.
            If out IsNot Nothing AndAlso Not My.Forms.m_out.IsDisposed Then
                Dim mychanno As String = dtgView.SelectedRows(0).Cells("产品编号").Value.ToString.Trim
                Dim mychanname As String = dtgView.SelectedRows(0).Cells("产品名称").Value.ToString.Trim
                Dim mydw As String = dtgView.SelectedRows(0).Cells("单位").Value.ToString.Trim
                Dim rowsindex As Integer = out.dtgView.SelectedCells(0).RowIndex

                out.dtgView.Rows(rowsindex).Cells("编号").Value = mychanno
                out.dtgView.Rows(rowsindex).Cells("品名规格").Value = mychanname
                out.dtgView.Rows(rowsindex).Cells("单位").Value = mydw
                ' Mono does not refresh a cell being edited when its row changes, so moving on would
                ' write the typed text back over the product; the edit is refreshed first.
                out.dtgView.RefreshEdit()
                ' Moves the cursor to column index 3 of the filled row, then closes this form
                ' before focusing the target grid.
                out.dtgView.CurrentCell = out.dtgView.Rows(rowsindex).Cells(3)
                Me.Close()
                out.dtgView.Focus()
            End If

            ' Does the same copy into bj's grid. This check is made separately from the block
            ' above.
            If bj IsNot Nothing AndAlso Not My.Forms.m_bj.IsDisposed Then
                Dim mychanno As String = dtgView.SelectedRows(0).Cells("产品编号").Value.ToString.Trim
                Dim mychanname As String = dtgView.SelectedRows(0).Cells("产品名称").Value.ToString.Trim
                Dim mydw As String = dtgView.SelectedRows(0).Cells("单位").Value.ToString.Trim
                Dim rowsindex As Integer = bj.dtgView.SelectedCells(0).RowIndex

                bj.dtgView.Rows(rowsindex).Cells("编号").Value = mychanno
                bj.dtgView.Rows(rowsindex).Cells("品名规格").Value = mychanname
                bj.dtgView.Rows(rowsindex).Cells("单位").Value = mydw
                bj.dtgView.RefreshEdit()
                bj.dtgView.CurrentCell = bj.dtgView.Rows(rowsindex).Cells(3)
                Me.Close()
                bj.dtgView.Focus()
            End If


        End If
    End Sub
End Class
