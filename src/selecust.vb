''' <summary>
''' A customer picker form that lists either company or individual customers in a grid and hands the
''' chosen one back to whichever caller forms are open. On load and on each search, a SELECT string
''' is built, optionally with LIKE filters passed as parameters. mySetdtgView runs it into the
''' shared DataSet table "temp_cust" and binds that table to the grid. Both tables are queried with
''' the same column aliases, so the grid layout and the double-click handler work for either
''' category. Double-clicking a row copies its number, name and category into the open target forms
''' and closes this form.
''' </summary>
Public Class selecust

    Dim mycls As New sqlset
    Dim objSqladp As New SqlClient.SqlDataAdapter
    Dim objSqlcnn As New SqlClient.SqlConnection
    Dim objSqlcmm As New SqlClient.SqlCommand
    ''' <summary>
    ''' Holds the reused "temp_cust" table, so each query replaces the previous grid contents rather
    ''' than creating a new table.
    ''' </summary>
    Dim objDs As New DataSet

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()

    End Sub

    Private Sub btnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSeek.Click
        Dim strsql As String = ""
        Dim sqlParams As New List(Of SqlClient.SqlParameter)
        ' Only the two category texts are handled; any other combo text runs no query and leaves
        ' the grid unchanged.
        If cmblui.Text.ToString.Trim = "公司客户" Then
            If txtCustNO.Text.ToString.Trim = String.Empty Then
                strsql = strsql + ""
            Else
                strsql = "ltdNO like @custNO"
                sqlParams.Add(New SqlClient.SqlParameter("@custNO", "%" + txtCustNO.Text.ToString.Trim + "%"))
            End If

            If txtCustName.Text.ToString.Trim = String.Empty Then
                strsql = strsql + ""
            Else
                ' The "and" is prefixed only when a number condition already exists, so a
                ' name-only search still yields a valid "where ltdname like ..." clause.
                If strsql.Trim = String.Empty Then
                    strsql = "ltdname like @custName"
                Else
                    strsql = strsql + " and ltdname like @custName"
                End If
                sqlParams.Add(New SqlClient.SqlParameter("@custName", "%" + txtCustName.Text.ToString.Trim + "%"))

            End If
            If strsql.Trim = String.Empty Then
                strsql = "select ltdNo as 客户编号,ltdname as 客户名称,Custlui as 客户类别,custway as 所属行业, address as 地址 from b_ltd"
            Else
                strsql = "select ltdNo as 客户编号,ltdname as 客户名称,Custlui as 客户类别,custway as 所属行业, address as 地址 from b_ltd" + " where " + strsql
            End If
            mySetdtgView(strsql, sqlParams)

        ElseIf cmblui.Text.ToString.Trim = "个人客户" Then
            If txtCustNO.Text.ToString.Trim = String.Empty Then
                strsql = strsql + ""
            Else
                strsql = "LinkManNO like @custNO"
                sqlParams.Add(New SqlClient.SqlParameter("@custNO", "%" + txtCustNO.Text.ToString.Trim + "%"))
            End If

            If txtCustName.Text.ToString.Trim = String.Empty Then
                strsql = strsql + ""
            Else
                If strsql.Trim = String.Empty Then
                    strsql = "LinkManName like @custName"
                Else
                    strsql = strsql + " and LinkManName like @custName"
                End If
                sqlParams.Add(New SqlClient.SqlParameter("@custName", "%" + txtCustName.Text.ToString.Trim + "%"))
            End If
            If strsql.Trim = String.Empty Then
                ' The individual columns are aliased to the same names as the company query,
                ' because the grid sizing and the double-click lookup depend on those names.
                strsql = "select LinkManNO as 客户编号,LinkManName as 客户名称,Custlui as 客户类别,custway as 所属行业, Address as 地址 from b_individual"
            Else
                strsql = "select LinkManNO as 客户编号,LinkManName as 客户名称,Custlui as 客户类别,custway as 所属行业, Address as 地址 from b_individual" + " where " + strsql
            End If
            mySetdtgView(strsql, sqlParams)
        End If

    End Sub

    Private Sub selecust_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting the combo first keeps the category that a double-click reports consistent with
        ' the company rows loaded here.
        cmblui.Text = "公司客户"
        mySetdtgView("select ltdNo as 客户编号,ltdname as 客户名称,Custlui as 客户类别,custway as 所属行业, address as 地址 from b_ltd")
    End Sub

    Private Sub mySetdtgView(ByVal sqlString As String, Optional ByVal sqlParams As List(Of SqlClient.SqlParameter) = Nothing)
        ' ConnectionString cannot be changed while the connection is open, so any connection left
        ' open by an earlier call is closed first.
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()
        If Not (objDs.Tables("temp_cust") Is Nothing) Then
            ' Fill appends rows to an existing table, so without this clear each search would add
            ' to the previous results.
            objDs.Tables("temp_cust").Clear()
        End If
        objSqladp.SelectCommand = New SqlClient.SqlCommand(sqlString, objSqlcnn)
        If sqlParams IsNot Nothing Then
            ' A SqlParameter can belong to only one command's collection; each search builds a
            ' fresh list, so the parameters are never reused.
            objSqladp.SelectCommand.Parameters.AddRange(sqlParams.ToArray())
        End If

        ' The connection was opened explicitly, so Fill leaves it open afterwards; the next call
        ' closes it.
        objSqladp.Fill(objDs, "temp_cust")
        dtgView.DataSource = objDs.Tables("temp_cust")
        ' Every query shown returns five columns with number first and name second, so indexes 0
        ' and 1 always exist and refer to those columns.
        dtgView.Columns(1).Frozen = True
        dtgView.Columns(0).Width = 80
        dtgView.Columns(1).Width = 150
    End Sub

    Private Sub dtgView_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgView.CellDoubleClick
        Dim strName As String
        Dim strNO As String
        Dim strLui As String
        ' Only a fully selected row counts; if only a cell is selected, nothing is copied and the
        ' form stays open.
        If dtgView.SelectedRows.Count > 0 Then
            strLui = cmblui.Text.ToString.Trim
            ' Cells are found by their alias names, so renaming an alias in any query breaks this
            ' lookup.
            strNO = dtgView.SelectedRows.Item(0).Cells("客户编号").Value.ToString.Trim
            strName = dtgView.SelectedRows.Item(0).Cells("客户名称").Value.ToString.Trim

            ' Checking the My.Forms backing field rather than the form property means only forms
            ' that are open get the values; reading My.Forms.out here would create a new, hidden
            ' instance, and so would a closed (disposed) one.
            If Not (My.Forms.m_out Is Nothing) AndAlso Not My.Forms.m_out.IsDisposed Then
                My.Forms.out.cmbLui.Text = strLui
                My.Forms.out.txtCustNO.Text = strNO
                My.Forms.out.txtCustName.Text = strName
            End If

            If Not (My.Forms.m_bj Is Nothing) AndAlso Not My.Forms.m_bj.IsDisposed Then
                客户管理.bj.cmbLui.Text = strLui
                客户管理.bj.txtCustNO.Text = strNO
                客户管理.bj.txtCustName.Text = strName
            End If

            If Not (My.Forms.m_TelUse Is Nothing) AndAlso Not My.Forms.m_TelUse.IsDisposed Then
                ' The company tab is index 0 and every other category goes to tab 1; the LostFocus
                ' handler is then called directly so TelUse runs its follow-up for the new values.
                If strLui = "公司客户" Then
                    TelUse.TabCust.SelectTab(0)
                    TelUse.txtltdno.Text = strNO
                    TelUse.txtltdName.Text = strName
                    TelUse.txtltdName_LostFocus(sender, e)
                Else
                    TelUse.TabCust.SelectTab(1)
                    TelUse.txtinfNo.Text = strNO
                    TelUse.txtinfName.Text = strName
                    TelUse.txtinfName_LostFocus(sender, e)
                End If
            End If

            If Not (My.Forms.m_linkman Is Nothing) AndAlso Not My.Forms.m_linkman.IsDisposed Then
                ' This form receives only the number and name, whatever the category.
                linkman.txtLtdNo.Text = strNO
                linkman.txtLtdName.Text = strName
            End If
            ' The form closes after a row is chosen, even if none of the target forms was open.
            Me.Close()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The add dialog is chosen by category and shown modally; the grid is not re-queried
        ' afterwards, so a new customer appears only after the next search.
        If cmblui.Text.ToString.Trim = "公司客户" Then
            客户管理.AddLtd.ShowDialog()
        Else
            客户管理.Individual.ShowDialog()
        End If
    End Sub
End Class
