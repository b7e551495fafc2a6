''' <summary>
''' Reads SQL Server connection details from a local Access file, then uses them for the
''' application's other database work: creating its tables on first run, writing an operation log,
''' issuing zero-padded sequence numbers, reading and writing per-user option flags, counting trial
''' uses and checking a registration code. All SQL Server methods share one connection, adapter and
''' DataSet, so connection state carries from one call to the next, and several methods open the
''' connection only when it is closed and then leave it open. SqlCnnTxt re-reads the Access file
''' every time it is read. The other data methods query tables that DoAll creates, so they fail
''' against a database where DoAll has not run. DoAll creates the log table first because every
''' later creation step writes a log row. The remaining members lay out the help window, build an
''' in-memory table schema and apply saved printer settings to a Crystal Reports document.
''' </summary>
Public Class sqlset
    'Access数据库写入地址
    Dim objDs As New DataSet
    ''' <summary>
    ''' Used only for the local Access file. ReadSQLcnnTxt closes it before and after each read.
    ''' </summary>
    Dim objCnn As New OleDb.OleDbConnection
    Dim objCmm As New OleDb.OleDbCommand
    Dim objAdp As New OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Uses the Jet 4.0 OLE DB provider, which only 32-bit processes can load. The file is expected
    ''' beside the executable.
    ''' </summary>
    Dim txtCnnString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Application.StartupPath + "\sqlinf.mdb"

    '------SQLServer 数据库专用变量
    'SqlServer地址设置
    Dim objSqlCnn As New SqlClient.SqlConnection
    ''' <summary>
    ''' Its Select, Insert and Update commands are replaced on each use. Insert and update commands
    ''' are run directly with ExecuteNonQuery, not through the adapter's Update.
    ''' </summary>
    Dim objSqlAdp As New SqlClient.SqlDataAdapter
    Dim objSqlCmm As New SqlClient.SqlCommand
    ''' <summary>
    ''' Used only by FindTable, which removes all its tables before and after each lookup.
    ''' </summary>
    Dim objSqlDs As New DataSet


    ''' <summary>
    ''' Builds a SQL Server connection string from the sqlset table in the Access file. Every SQL
    ''' Server method obtains its connection string through this method, directly or via SqlCnnTxt.
    ''' </summary>
    Public Function ReadSQLcnnTxt() As String
        Dim myStr As String = ""
        ' Closing first lets the connection string be reassigned even if an earlier call left the
        ' connection open.
        objCnn.Close()
        objCnn.ConnectionString = txtCnnString
        objAdp.SelectCommand = New OleDb.OleDbCommand("select * from sqlset", objCnn)
        ' The open happens outside the Try, so a missing or locked sqlinf.mdb throws to the caller
        ' without the Finally running.
        objCnn.Open()
        Try
        ' DataSet.Clear empties every table in objDs, including tables filled earlier by the SQL
        ' Server methods.
        objDs.Clear()
        objAdp.Fill(objDs, "sqlset")
        If objDs.Tables("sqlset").Rows.Count > 0 Then
            Dim myRaw As DataRow
            Dim SqlServerName As String = ""
            Dim DatabaseName As String = ""
            Dim UserName As String = ""
            Dim SqlPassword As String = ""

            ' Each row overwrites all four values, so when several rows exist the last one wins.
            For Each myRaw In objDs.Tables("sqlset").Rows
                SqlServerName = myRaw("SqlServerName").ToString.Trim
                DatabaseName = myRaw("DatabaseName").ToString.Trim
                UserName = myRaw("UserName").ToString.Trim
                SqlPassword = myRaw("SqlPassword").ToString.Trim
            Next
            ' Example: server SRV, database CRM, user u1 and password pw give "Data Source=SRV;
            ' Initial Catalog=CRM;User ID=u1;Password=pw". Stored values are trimmed before use.
            myStr = "Data Source=" + SqlServerName + "; Initial Catalog=" + DatabaseName + ";User ID=" + UserName + ";Password=" + SqlPassword
        Else
            ' With no row, the message is shown and regsql opens modally. This call still returns
            ' an empty string because the file is not read again after the dialog closes.
            MsgBox("您还没有设置好ＳＱＬ数据库的信息......", MsgBoxStyle.Information, "提示窗口")
            regsql.ShowDialog()
        End If
        ' Empties the table so stale rows do not reach the next call's Fill.
        objDs.Tables("sqlset").Clear()
        Finally
            objCnn.Close()
        End Try
        Return myStr
    End Function
    ''' <summary>
    ''' Not cached: each read opens and queries the Access file again and may show the setup dialog.
    ''' </summary>
    Public ReadOnly Property SqlCnnTxt() As String
        Get
            Return ReadSQLcnnTxt()
        End Get
    End Property
    ''' <summary>
    ''' Returns True when sysobjects holds an object with the trimmed name. sysobjects lists objects
    ''' of every kind, so a view or procedure with that name also counts as found. The connection is
    ''' left open on return, and DoAll closes it before reusing it.
    ''' </summary>
    Public Function FindTable(ByVal name As String) As Boolean
        objSqlCnn.Close()
        objSqlCnn.ConnectionString = ReadSQLcnnTxt()
        objSqlAdp.SelectCommand = New SqlClient.SqlCommand("select name from sysobjects where name=@name", objSqlCnn)
        objSqlAdp.SelectCommand.Parameters.AddWithValue("@name", name.ToString.Trim)
        objSqlCnn.Open()
        ' Removing the tables lets Fill create FileNameSQL fresh. The tables are removed again on
        ' both branches, so nothing remains between calls.
        objSqlDs.Tables.Clear()
        objSqlAdp.Fill(objSqlDs, "FileNameSQL")
        If objSqlDs.Tables("FileNameSQL").Rows.Count > 0 Then
            objSqlDs.Tables.Clear()
            Return True
        Else
            objSqlDs.Tables.Clear()
            Return False
        End If
    End Function
    ''' <summary>
    ''' Appends one row to b_SqlLog using a freshly read connection string.
    ''' </summary>
    Public Sub WriteSqlLog(ByVal UserName As String, ByVal DateTime As DateTime, ByVal SQLtxt As String)
        Dim aa As String = SqlCnnTxt
        objSqlCnn.Close()
        objSqlCnn.ConnectionString = aa
        Dim sqlstr1 As String
        ' The timestamp comes from the SQL Server clock through getdate().
        sqlstr1 = "INSERT INTO b_SqlLog(用户名,日期时间,操作内容) VALUES(@UserName,getdate(),@SQLtxt)"
        objSqlAdp.InsertCommand = New SqlClient.SqlCommand(sqlstr1, objSqlCnn)
        ' If() turns Nothing into an empty string, so a null user or text still inserts a row. The
        ' target columns are nchar(10) and nchar(100), as DoAll creates them.
        objSqlAdp.InsertCommand.Parameters.AddWithValue("@UserName", If(UserName, ""))
        objSqlAdp.InsertCommand.Parameters.AddWithValue("@SQLtxt", If(SQLtxt, ""))
        ' The connection stays open afterwards. The next DoAll block closes it before running its
        ' own command.
        If objSqlCnn.State = ConnectionState.Closed Then objSqlCnn.Open()
        objSqlAdp.InsertCommand.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Creates each missing application table, seeds some of them with default rows, and logs each
    ''' creation. Tables that already exist are left untouched, so repeated runs add nothing.
    ''' </summary>
    Public Sub DoAll()
        Dim aa As String = SqlCnnTxt
        objSqlCnn.Close()
        objSqlCnn.ConnectionString = aa
        '如果没有日志文件表，建立日志文件表
        If FindTable("b_SqlLog") = False Then
            objSqlCmm.CommandText = "create table b_SqlLog (用户名 nchar(10),日期时间 datetime,操作内容 nchar(100))"
            objSqlCmm.Connection = objSqlCnn
            ' FindTable left the connection open, so this test skips Open.
            If objSqlCnn.State = ConnectionState.Closed Then objSqlCnn.Open()
            objSqlCmm.ExecuteNonQuery()
            objSqlCnn.Close()
            WriteSqlLog("System", Date.Now, "在数据库中建立日志文件表［b_SqlLog］")
        End If

        '如果没有客户类别回报表，建立客户类别回报表
        If FindTable("b_lui") = False Then
            ' Every later block uses the same sequence: close, set CommandText, reopen, create,
            ' optionally seed rows on the open connection, close, then log. The connection string
            ' is not reassigned here because FindTable already set the same string.
            objSqlCnn.Close()
            objSqlCmm.CommandText = "create table b_lui (LuiNo nchar(10),LuiName nchar(20))"
            objSqlCmm.Connection = objSqlCnn
            If objSqlCnn.State = ConnectionState.Closed Then objSqlCnn.Open()
            objSqlCmm.ExecuteNonQuery()
            objSqlCnn.Close()
            WriteSqlLog("System", Date.Now, "在数据库中建立客户类别表［b_lui］")
        End If

        '如果没有客户行业回报表，建立客户行业回报表
        If FindTable("b_HangYe") = False Then
            objSqlCnn.Close()
            objSqlCmm.CommandText = "create table b_HangYe (HangYeNo nchar(10),HangYeName nchar(20))"
            objSqlCmm.Connection = objSqlCnn
            If objSqlCnn.State = ConnectionState.Closed Then objSqlCnn.Open()
            objSqlCmm.ExecuteNonQuery()
            objSqlCnn.Close()
            WriteSqlLog("System", Date.Now, "在数据库中建立客户行业表［b_HangYe］")
        End If
        '如果没有区域回报表，建立区域回报表
        If FindTable("b_Area") = False Then
            objSqlCnn.Close()
            objSqlCmm.CommandText = "create table b_Area (AreaNo nchar(10),AreaName nchar(20))"
            objSqlCmm.Connection = objSqlCnn
            If objSqlCnn.State = ConnectionState.Closed Then objSqlCnn.Open()
            objSqlCmm.ExecuteNonQuery()
            objSqlCnn.Close()
            WriteSqlLog("System", Date.Now, "在数据库中建立区域表［b_Area］")
        End If

        '如果没有客户联系人表，建立客户的联系人表 
        If FindTable("b_LinkMan") = False Then
            objSqlCnn.Close()
            objSqlCmm.CommandText = "create table b_LinkMan (LinkManNo nchar(10),LinkMan nchar(10),ZhiWu nchar(10)," & _
                                    "Bm nchar(10),Tel1 nchar(20),Tel2 nchar(20),Fax1 nchar(20),Fax2 nchar(20),Mobile nchar(18)," & _
                                    "Mail nchar(20),MyLike ntext,Birthday datetime ,Remind nchar(2),ParentNo nchar(10))"
            objSqlCmm.Connection = objSqlCnn
            If objSqlCnn.State = ConnectionState.Closed Then objSqlCnn.Open()
            objSqlCmm.ExecuteNonQuery()
            objSqlCnn.Close()
            WriteSqlLog("System", Date.Now, "在数据库中建立联系人表［b_LinkMan］")
        End If

        '如果没有公司客户表，建立公司客户表
        If FindTable("b_ltd") = False Then
            objSqlCnn.Close()
            objSqlCmm.CommandText = "create table b_ltd (bmName nchar(10), ywName nchar(10),LtdNo nchar(10),LtdName nchar(20),Address nchar(30),Tel1 nchar(20),Tel2 nchar(20)," & _
                                    "Fax1 nchar(20),Fax2 nchar(20),PostNo nchar(6),Mail nchar(20),WebName nchar(30),Domain nchar(20)," & _
                                    "CustLui nchar(20),CustWay nchar(20),CustSource nchar(10),CustState nchar(10),OpenBank nchar(30),Accounts nchar(30),Remark ntext)"
            objSqlCmm.Connection = objSqlCnn
            If objSqlCnn.State = ConnectionState.Closed Then objSqlCnn.Open()
            objSqlCmm.ExecuteNonQuery()
            objSqlCnn.Close()
            WriteSqlLog("System", Date.Now, "在数据库中建立公司客户表［b_ltd］")
        End If

        '如果没有个人客户表,建立个人客户表
        If FindTable("b_Individual") = False Then
            objSqlCnn.Close()
            objSqlCmm.CommandText = "create table b_Individual (bmName nchar(10),ywName nchar(10),LinkManNo nchar(10),LinkManName nchar(20),Address nchar(30),Tel1 nchar(20),Tel2 nchar(20)," & _
                                    "Fax1 nchar(20),Fax2 nchar(20),PostNo nchar(6),Mail nchar(20),WebName nchar(30),Domain nchar(20)," & _
                                    "CustLui nchar(20),CustWay nchar(20),CustSource nchar(10),CustState nchar(10),OpenBank nchar(30),Accounts nchar(30),Remark ntext,BMof nchar(10),OperationOf nchar(10))"
            objSqlCmm.Connection = objSqlCnn
            If objSqlCnn.State = ConnectionState.Closed Then objSqlCnn.Open()
            objSqlCmm.ExecuteNonQuery()
            objSqlCnn.Close()
            WriteSqlLog("System", Date.Now, "在数据库中建立个人客户表［b_Individual］")
        End If

        '如果没有部门数据库表，建立部门数据库表
        If FindTable("b_bm") = False Then
            objSqlCnn.Close()
            objSqlCmm.CommandText = "create table b_bm (BmNo nchar(10),BmName nchar(10),Tel nchar(20),Fax nchar(20))"
            objSqlCmm.Connection = objSqlCnn
            If objSqlCnn.State = ConnectionState.Closed Then objSqlCnn.Open()
            objSqlCmm.ExecuteNonQuery()
            objSqlCnn.Close()
            WriteSqlLog("System", Date.Now, "在数据库中建立部门数据库表［b_bm］")
        End If

        '如果没有业务员数据库表，建立业务员数据库表
        If FindTable("b_yewu") = False Then
            objSqlCnn.Close()
            objSqlCmm.CommandText = "create table b_yewu(ywNo nchar(10),ywName nchar(10),Xb nchar(2),zhiwu nchar(20),bmName nchar(10),tel nchar(20))"
            objSqlCmm.Connection = objSqlCnn
            If objSqlCnn.State = ConnectionState.Closed Then objSqlCnn.Open()
            objSqlCmm.ExecuteNonQuery()
            objSqlCnn.Close()
            WriteSqlLog("System", Date.Now, "在数据库中建立部门业务员数据库表［b_yewu］")
        End If

        '如果没的用户数据库表，建立用户数据库表，并初始化一个超级用户admin
        If FindTable("b_users") = False Then
            objSqlCnn.Close()
            Dim usertable As String = "create table b_users(UserNo nchar(10),UserName nchar(10),ID nchar(30),BmName nchar(10),qx nchar(2))"
            objSqlCmm.CommandText = usertable
            objSqlCmm.Connection = objSqlCnn
            If objSqlCnn.State = ConnectionState.Closed Then objSqlCnn.Open()
            objSqlCmm.ExecuteNonQuery()
            '初始化一个超级用户admin
            objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into  b_users (userNO,userName,ID) values ('001','admin','" & IDto("") & "')", objSqlCnn)
            objSqlAdp.InsertCommand.ExecuteNonQuery()
            objSqlCnn.Close()
            WriteSqlLog("System", Date.Now, "在数据库中建立用户数据库表［b_Users］，并初始化超级用户admin。")
        End If

        '建立电话回访类别数据库表
        If FindTable("b_tellui") = False Then
            objSqlCnn.Close()
            Dim usertable As String = "create Table b_tellui(luiNo nchar(10),luiName nchar(15))"
            objSqlCmm.CommandText = usertable
            objSqlCmm.Connection = objSqlCnn
            If objSqlCnn.State = ConnectionState.Closed Then objSqlCnn.Open()
            objSqlCmm.ExecuteNonQuery()

            ' Four seed rows with fixed codes 001 to 004 run on the connection opened for the
            ' CREATE, before it is closed.
            objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into  b_tellui (luiNo,luiName) values ('001','销售跟踪回访')", objSqlCnn)
            objSqlAdp.InsertCommand.ExecuteNonQuery()
            objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into  b_tellui (luiNo,luiName) values ('002','服务跟踪回访')", objSqlCnn)
            objSqlAdp.InsertCommand.ExecuteNonQuery()
            objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into  b_tellui (luiNo,luiName) values ('003','客户报修来电')", objSqlCnn)
            objSqlAdp.InsertCommand.ExecuteNonQuery()
            objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into  b_tellui (luiNo,luiName) values ('004','融洽关系回访')", objSqlCnn)
            objSqlAdp.InsertCommand.ExecuteNonQuery()
            objSqlCnn.Close()
            WriteSqlLog("System", Date.Now, "在数据库中建立电话回访类别数据库表［b_tellui］，并初始化常用类型")
        End If

        '电话回访数据库表
        If FindTable("b_tel") = False Then
            objSqlCnn.Close()
            Dim msqlstr As String = "create table b_tel (date datetime,TelLui nchar(15),CustLui nchar(10),CustNo nchar(10),CustName nchar(20),CustLinkMan nchar(10),CustLinkBM nchar(10),yewuBM nchar(10),yewuName nchar(10),NextYesOrNo nchar(3),NextTelTime datetime,TelStr nchar(20),TelNote nvarchar(2000),No nchar(10))"
            objSqlCmm.CommandText = msqlstr
            objSqlCmm.Connection = objSqlCnn
            If objSqlCnn.State = ConnectionState.Closed Then objSqlCnn.Open()
            objSqlCmm.ExecuteNonQuery()
            objSqlCnn.Close()
            WriteSqlLog("System", Date.Now, "在数据库中建立电话回访数据库表［b_tel］。")
        End If
        '产品类别数据库表
        If FindTable("b_luibase") = False Then
            objSqlCnn.Close()
            Dim msqlstr As String = "create table b_luibase (LuiNO nchar(10) , LuiName  nchar(15))"
            objSqlCmm.CommandText = msqlstr
            objSqlCmm.Connection = objSqlCnn
            If objSqlCnn.State = ConnectionState.Closed Then objSqlCnn.Open()
            objSqlCmm.ExecuteNonQuery()
            objSqlCnn.Close()
            WriteSqlLog("System", Date.Now, "在数据库中建立产品类别数据库表［b_luibase］。")
        End If

        '产品信息数据库表 
        If FindTable("b_chanbase") = False Then
            objSqlCnn.Close()
            Dim msqlstr As String = "create table b_chanbase (ChanNO nchar(10),ChanName nchar(30),DW nchar(8) ,luiname nchar(15))"
            objSqlCmm.CommandText = msqlstr
            objSqlCmm.Connection = objSqlCnn
            If objSqlCnn.State = ConnectionState.Closed Then objSqlCnn.Open()
            objSqlCmm.ExecuteNonQuery()
            objSqlCnn.Close()
            WriteSqlLog("System", Date.Now, "在数据库中建立产品信息数据库表［b_chanbase］。")
        End If
        '计量单位数据库表
        If FindTable("b_dw") = False Then
            objSqlCnn.Close()
            Dim msqlstr As String = "CREATE TABLE b_dw (dwNO nchar(10),dwName nchar(8))"
            objSqlCmm.CommandText = msqlstr
            objSqlCmm.Connection = objSqlCnn
            If objSqlCnn.State = ConnectionState.Closed Then objSqlCnn.Open()
            objSqlCmm.ExecuteNonQuery()
            ' Six common units are seeded with codes 001 to 006 before the connection closes.
            objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into  b_dw (dwNO,dwName) values ('001','米')", objSqlCnn)
            objSqlAdp.InsertCommand.ExecuteNonQuery()
            objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into  b_dw (dwNO,dwName) values ('002','千克')", objSqlCnn)
            objSqlAdp.InsertCommand.ExecuteNonQuery()
            objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into  b_dw (dwNO,dwName) values ('003','条')", objSqlCnn)
            objSqlAdp.InsertCommand.ExecuteNonQuery()
            objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into  b_dw (dwNO,dwName) values ('004','个')", objSqlCnn)
            objSqlAdp.InsertCommand.ExecuteNonQuery()
            objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into  b_dw (dwNO,dwName) values ('005','台')", objSqlCnn)
            objSqlAdp.InsertCommand.ExecuteNonQuery()
            objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into  b_dw (dwNO,dwName) values ('006','件')", objSqlCnn)
            objSqlAdp.InsertCommand.ExecuteNonQuery()
            objSqlCnn.Close()
            WriteSqlLog("System", Date.Now, "在数据库中建立计量单位数据库表［b_dw］ ，并设置常用的计量单位。")
        End If
        '销售数据库表
        If FindTable("b_out") = False Then
            objSqlCnn.Close()
            ' Column names are Chinese identifiers. Quantity is numeric(10,2), and price, amount
            ' and profit use money.
            objSqlCmm.CommandText = "CREATE table b_out (客户类别 nchar(10),客户编号 nchar(10),收货单位 nchar(20),出库性质 nchar(20),单号 nchar(10),日期  datetime,编号  nchar(10) ,品名规格  nchar(30),单位 nchar(8),数量  numeric(10,2),单价  money,金额  money,收款方式  nchar(20),发货单位  nchar(10),发货人  nchar(10),收货人  nchar(10),利润 money)"
            objSqlCmm.Connection = objSqlCnn
            If objSqlCnn.State = ConnectionState.Closed Then objSqlCnn.Open()
            objSqlCmm.ExecuteNonQuery()
            objSqlCnn.Close()
            WriteSqlLog("System", Date.Now, "在数据库中建立销售数据库表［b_out］")
        End If
        '付款方式数据库表
        If FindTable("b_FKFS") = False Then
            objSqlCnn.Close()
            Dim msqlstr As String = "CREATE TABLE b_FKFS (Name nchar(15))"
            objSqlCmm.CommandText = msqlstr
            objSqlCmm.Connection = objSqlCnn
            If objSqlCnn.State = ConnectionState.Closed Then objSqlCnn.Open()
            objSqlCmm.ExecuteNonQuery()
            '初始化常用的付款方式
            objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into  b_FKFS (Name) values ('现金')", objSqlCnn)
            objSqlAdp.InsertCommand.ExecuteNonQuery()
            objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into  b_FKFS (Name) values ('月结30天')", objSqlCnn)
            objSqlAdp.InsertCommand.ExecuteNonQuery()
            objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into  b_FKFS (Name) values ('周结')", objSqlCnn)
            objSqlAdp.InsertCommand.ExecuteNonQuery()
            objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into  b_FKFS (Name) values ('现金支票')", objSqlCnn)
            objSqlAdp.InsertCommand.ExecuteNonQuery()
            objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into  b_FKFS (Name) values ('转帐支票')", objSqlCnn)
            objSqlAdp.InsertCommand.ExecuteNonQuery()
            objSqlCnn.Close()
            WriteSqlLog("System", Date.Now, "在数据库中建立付款方式数据库表［b_FKFS］ ，并初始常用的付款方式。")
        End If
        '产品报价数据库表 
        If FindTable("b_bj") = False Then
            objSqlCnn.Close()
            ' Same customer and item columns as b_out, plus cost price, reminder status, reminder
            ' date and an integer deal index.
            Dim msqlstr As String = "CREATE TABLE b_bj(客户类别 nchar(10),客户编号 nchar(10),收货单位 nchar(20),	单号 nchar(10),	日期 datetime ,	编号 nchar(10),	品名规格 nchar(30),	单位 nchar(8),	数量 numeric(10, 2),单价 money,	金额 money,成本单价 money,	发货单位 nchar(10),	报价人 nchar(10),提醒状况 nchar(3),提醒日期 datetime,成交指数 int)"
            objSqlCmm.CommandText = msqlstr
            objSqlCmm.Connection = objSqlCnn
            If objSqlCnn.State = ConnectionState.Closed Then objSqlCnn.Open()
            objSqlCmm.ExecuteNonQuery()
            objSqlCnn.Close()
            WriteSqlLog("System", Date.Now, "在数据库中建立产品报价数据库表［b_bj］。")
        End If

        '长度选项数据库表
        If FindTable("b_long") = False Then
            objSqlCnn.Close()
            Dim msqlstr As String = "CREATE TABLE b_long(name nchar(20),long int)"
            objSqlCmm.CommandText = msqlstr
            objSqlCmm.Connection = objSqlCnn
            If objSqlCnn.State = ConnectionState.Closed Then objSqlCnn.Open()
            objSqlCmm.ExecuteNonQuery()
            '初始默认值
            objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into  b_long (Name,long) values ('LtdNoLong',5)", objSqlCnn)
            objSqlAdp.InsertCommand.ExecuteNonQuery()
            objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into  b_long (Name,long) values ('infNoLong',5)", objSqlCnn)
            objSqlAdp.InsertCommand.ExecuteNonQuery()
            objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into  b_long (Name,long) values ('linkmanNoLong',5)", objSqlCnn)
            objSqlAdp.InsertCommand.ExecuteNonQuery()
            objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into  b_long (Name,long) values ('baseNolong',5)", objSqlCnn)
            objSqlAdp.InsertCommand.ExecuteNonQuery()
            objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into  b_long (Name,long) values ('luibaseLong',5)", objSqlCnn)
            objSqlAdp.InsertCommand.ExecuteNonQuery()
            objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into  b_long (Name,long) values ('UserLong',3)", objSqlCnn)
            objSqlAdp.InsertCommand.ExecuteNonQuery()
            objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into  b_long (Name,long) values ('popNoLong',3)", objSqlCnn)
            objSqlAdp.InsertCommand.ExecuteNonQuery()
            objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into  b_long (Name,long) values ('bmNoLong',2)", objSqlCnn)
            objSqlAdp.InsertCommand.ExecuteNonQuery()
            objSqlCnn.Close()
            WriteSqlLog("System", Date.Now, "在数据库中建立长度选项数据库表［b_long］，并初始默认值。")
        End If

        '公司信息数据库表
        If FindTable("b_myltdinf") = False Then
            objSqlCnn.Close()
            Dim msqlstr As String = "create table b_myltdinf(LtdName nchar(20),Address nchar(30),tel1 nchar(20),tel2 nchar(20),fax1 nchar(20),fax2 nchar(20))"
            objSqlCmm.CommandText = msqlstr
            objSqlCmm.Connection = objSqlCnn
            If objSqlCnn.State = ConnectionState.Closed Then objSqlCnn.Open()
            objSqlCmm.ExecuteNonQuery()
            objSqlCnn.Close()
            WriteSqlLog("System", Date.Now, "在数据库中建立公司信息数据库表［b_myltdinf］。")
        End If
        If FindTable("b_set") = False Then
            objSqlCnn.Close()
            Dim msqlstr As String = "create table b_set (UserNo nchar(10),UserName nchar(10),SystemStr nchar(20),YesOrNo nchar(3),BZstr nchar(30))"
            objSqlCmm.CommandText = msqlstr
            objSqlCmm.Connection = objSqlCnn
            If objSqlCnn.State = ConnectionState.Closed Then objSqlCnn.Open()
            objSqlCmm.ExecuteNonQuery()
            objSqlCnn.Close()
            WriteSqlLog("System", Date.Now, "在数据库中建立系统选项权限数据库表［b_set］。")
        End If

        '系统注册数据库表
        If FindTable("syslogin") = False Then
            objSqlCnn.Close()
            Dim msqlstr As String = "CREATE TABLE syslogin (expname char(150),expt char(50),explogin char(50),exptohdd char(50))"
            objSqlCmm.CommandText = msqlstr
            objSqlCmm.Connection = objSqlCnn
            If objSqlCnn.State = ConnectionState.Closed Then objSqlCnn.Open()
            objSqlCmm.ExecuteNonQuery()
            objSqlCnn.Close()
        End If

    End Sub
    ''' <summary>
    ''' Sums the Asc codes of the characters, adds 3 and multiplies by 67. Example: "ab" gives 97 +
    ''' 98 = 195, then (195 + 3) * 67 = 13266, returned as "13266". A character sum above about 32
    ''' million overflows Integer and throws.
    ''' </summary>
    Public Function IDto(ByVal ID As String) As String
        Dim myint1 As Integer
        Dim myint2, myint3 As Integer
        myint2 = ID.Length
        myint1 = 0
        For myint3 = 1 To myint2
            myint1 = myint1 + Asc(Mid(ID, myint3, 1))
        Next
        myint1 = (myint1 + 3) * 67
        ' The trimmed string is converted straight back into the Integer, and Return converts it
        ' to String again, which relies on implicit conversions.
        myint1 = myint1.ToString.Trim
        Return myint1
    End Function

    ''' <summary>
    ''' Shows the help form docked to the right edge of the working area and fits the main form into
    ''' the remaining space on the left.
    ''' </summary>
    Public Sub MyHelp()
        客户管理.help.Show()
        If Main IsNot Nothing Then
            Main.Left = 0
            Main.Top = 0
            ' Main is narrowed by the help form's width, so the two forms sit side by side without
            ' overlapping.
            Main.Width = My.Computer.Screen.WorkingArea.Width - 客户管理.help.Width
            Main.Height = My.Computer.Screen.WorkingArea.Height
            Main.WindowState = FormWindowState.Normal
        End If
        客户管理.help.Top = 0
        客户管理.help.Left = My.Computer.Screen.WorkingArea.Width - 客户管理.help.Width
        客户管理.help.Height = My.Computer.Screen.WorkingArea.Height
    End Sub

    ''' <summary>
    ''' Returns the trimmed ltdName from the first b_myltdinf row, or a fixed built-in name when the
    ''' table is empty. RegID feeds this value into the registration code, so changing the company
    ''' name changes the code that is expected.
    ''' </summary>
    Public Function GetLtdName() As String
        '获取公司信息的函数，为报价单时用
        If objSqlCnn.State = ConnectionState.Open Then objSqlCnn.Close()
        objSqlCnn.ConnectionString = SqlCnnTxt
        objSqlCnn.Open()

        '获取自己公司的抬头 
        objSqlAdp.SelectCommand = New SqlClient.SqlCommand("select * from b_myltdinf", objSqlCnn)
        If objDs.Tables("ltd_temp") IsNot Nothing Then objDs.Tables("ltd_temp").Clear()
        objSqlAdp.Fill(objDs, "ltd_temp")
        Dim LtdName As String = ""
        If objDs.Tables("ltd_temp").Rows.Count > 0 Then
            LtdName = objDs.Tables("ltd_temp").Rows(0)("ltdName").ToString.Trim
        Else
            LtdName = "zaltelix"
        End If
        Return LtdName
    End Function

    ''' <summary>
    ''' Runs sqlMaxString as given and reads the first cell of the first row as the current highest
    ''' number. It returns that number plus one, left-padded with zeros to NoLong characters. It
    ''' returns an empty string when the query gives no rows or when any step throws.
    ''' </summary>
    Public Function myGetNO(ByVal sqlMaxString As String _
                 , ByVal NoLong As Integer _
                  ) As String
        Dim returnstr As String = ""
        Try
            Dim sqlstrading As String = sqlMaxString
            If objSqlCnn.State = ConnectionState.Open Then objSqlCnn.Close()
            objSqlCnn.ConnectionString = SqlCnnTxt
            objSqlCnn.Open()
            If objDs.Tables("temp_get") IsNot Nothing Then objDs.Tables("temp_get").Clear()

            objSqlAdp.SelectCommand = New SqlClient.SqlCommand(sqlstrading, objSqlCnn)
            objSqlAdp.Fill(objDs, "temp_get")
            If objDs.Tables("temp_get").Rows.Count > 0 Then
                returnstr = objDs.Tables("temp_get").Rows(0).Item(0).ToString.Trim
                If returnstr.ToString.Trim = String.Empty Then
                    ' An empty or NULL cell (DBNull.ToString is empty) yields NoLong zeros, for
                    ' example "00000" when NoLong is 5.
                    returnstr = Left("0000000000000000000000000000000000000", NoLong)
                Else
                    Dim strlong2 As Integer = returnstr.Length
                    ' String plus Integer is numeric addition here, so "00012" becomes 13, which
                    ' has 2 characters. With NoLong 5, three zeros are prefixed, giving "00013".
                    ' If the number is already longer than NoLong, Left gets a negative length and
                    ' throws, and control ends in the Catch.
                    returnstr = returnstr + 1
                    Dim strlong1 As Integer = NoLong - returnstr.Length
                    returnstr = Left("0000000000000000000000000000000000000", strlong1) + returnstr
                End If
            End If
        Catch ex As Exception
            ' Any failure, including SQL errors and non-numeric values, shows the message and
            ' returns an empty string instead of propagating.
            MsgBox("系统在自动生成编号时出现意外，请把这一情况告诉开发者......", MsgBoxStyle.Exclamation, "系统信息")
            returnstr = String.Empty
        End Try
        Return returnstr
    End Function
    ''' <summary>
    ''' Returns a new empty DataTable on each call. MaxLength makes the table reject a longer string
    ''' with an exception when the value is set. 内容 has no length limit.
    ''' </summary>
    Public Function myNewDataset() As DataTable
        Dim newdt As New DataTable
        newdt.Columns.Add("类型", Type.GetType("System.String"))
        newdt.Columns("类型").MaxLength = 4

        newdt.Columns.Add("单号/序列号", Type.GetType("System.String"))
        newdt.Columns("单号/序列号").MaxLength = 10
        newdt.Columns.Add("内容", Type.GetType("System.String"))

        newdt.Columns.Add("所属部门", Type.GetType("System.String"))
        newdt.Columns("所属部门").MaxLength = 10
        newdt.Columns.Add("报价人/回访人", Type.GetType("System.String"))
        newdt.Columns("报价人/回访人").MaxLength = 10
        '提醒信息
        newdt.Columns.Add("提醒日期", Type.GetType("System.DateTime"))
        newdt.Columns.Add("提醒状况", Type.GetType("System.String"))
        newdt.Columns("提醒状况").MaxLength = 3
        newdt.Columns.Add("提醒关键词", Type.GetType("System.String"))
        newdt.Columns("提醒关键词").MaxLength = 20
        Return newdt
    End Function
    ''' <summary>
    ''' Returns whether a user has a named option enabled in b_set.
    ''' </summary>
    Public Function myReadUserSet(ByVal UserName As String, ByVal SystemStr As String) As Boolean
        Dim returnstr As Boolean = False
        ' admin is granted every option except TsShow, which is looked up like any other.
        ' SystemStr is trimmed for this test, but UserName must equal "admin" exactly.
        If UserName = "admin" AndAlso SystemStr.Trim <> "TsShow" Then
            returnstr = True
        Else
            ' The connection is opened only if it is closed, so an open connection keeps the
            ' string it already has.
            If objSqlCnn.State = ConnectionState.Closed Then
                objSqlCnn.ConnectionString = SqlCnnTxt
                objSqlCnn.Open()
            End If
            objSqlAdp.SelectCommand = New SqlClient.SqlCommand("select yesorno from  b_set where username=@UserName and SystemStr=@SystemStr", objSqlCnn)
            objSqlAdp.SelectCommand.Parameters.AddWithValue("@UserName", UserName.Trim)
            objSqlAdp.SelectCommand.Parameters.AddWithValue("@SystemStr", SystemStr.Trim)
            If objDs.Tables("temp_qxset") IsNot Nothing Then objDs.Tables("temp_qxset").Clear()
            objSqlAdp.Fill(objDs, "temp_qxset")
            If objDs.Tables("temp_qxset").Rows.Count > 0 Then
                ' Only a stored value of 是 grants the option. Any other value, or no matching row,
                ' gives False.
                If objDs.Tables("temp_qxset").Rows(0)("yesorno").ToString.Trim = "是" Then
                    returnstr = True
                Else
                    returnstr = False
                End If
            Else
                returnstr = False
            End If
        End If
        Return returnstr
    End Function

    ''' <summary>
    ''' Upserts one b_set row keyed by the trimmed UserName and SystemStr. Every argument is
    ''' trimmed, so a Nothing argument throws before the lookup runs.
    ''' </summary>
    Public Sub myWriteUserSet(ByVal UserNo As String, ByVal UserName As String, ByVal SystemStr As String, ByVal YesOrNo As String, ByVal BZstr As String)
        If objSqlCnn.State = ConnectionState.Closed Then
            objSqlCnn.ConnectionString = SqlCnnTxt
            objSqlCnn.Open()
        End If
        objSqlAdp.SelectCommand = New SqlClient.SqlCommand("select yesorno from  b_set where username=@UserName and SystemStr=@SystemStr", objSqlCnn)
        objSqlAdp.SelectCommand.Parameters.AddWithValue("@UserName", UserName.Trim)
        objSqlAdp.SelectCommand.Parameters.AddWithValue("@SystemStr", SystemStr.Trim)
        If objDs.Tables("temp_qxset") IsNot Nothing Then objDs.Tables("temp_qxset").Clear()
        objSqlAdp.Fill(objDs, "temp_qxset")
        If objDs.Tables("temp_qxset").Rows.Count > 0 Then
            ' The UPDATE rewrites every matching row, so duplicate rows for the same user and
            ' option all receive the new values.
            objSqlAdp.UpdateCommand = New SqlClient.SqlCommand("update  b_set set UserNo=@UserNo,UserName=@UserName,SystemStr=@SystemStr,YesOrNo=@YesOrNo,BZstr=@BZstr where UserName=@UserName and SystemStr=@SystemStr", objSqlCnn)
            objSqlAdp.UpdateCommand.Parameters.AddWithValue("@UserNo", UserNo.Trim)
            objSqlAdp.UpdateCommand.Parameters.AddWithValue("@UserName", UserName.Trim)
            objSqlAdp.UpdateCommand.Parameters.AddWithValue("@SystemStr", SystemStr.Trim)
            objSqlAdp.UpdateCommand.Parameters.AddWithValue("@YesOrNo", YesOrNo.Trim)
            objSqlAdp.UpdateCommand.Parameters.AddWithValue("@BZstr", BZstr.Trim)
            objSqlAdp.UpdateCommand.ExecuteNonQuery()
        Else
            objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into b_set (UserNo,UserName,SystemStr,YesOrNo,BZstr) values (@UserNo,@UserName,@SystemStr,@YesOrNo,@BZstr)", objSqlCnn)
            objSqlAdp.InsertCommand.Parameters.AddWithValue("@UserNo", UserNo.Trim)
            objSqlAdp.InsertCommand.Parameters.AddWithValue("@UserName", UserName.Trim)
            objSqlAdp.InsertCommand.Parameters.AddWithValue("@SystemStr", SystemStr.Trim)
            objSqlAdp.InsertCommand.Parameters.AddWithValue("@YesOrNo", YesOrNo.Trim)
            objSqlAdp.InsertCommand.Parameters.AddWithValue("@BZstr", BZstr.Trim)
            objSqlAdp.InsertCommand.ExecuteNonQuery()
        End If

    End Sub

    ''' <summary>
    ''' Tracks a per-key use counter in syslogin and returns whether use is still allowed.
    ''' </summary>
    Public Function TryID(ByVal HDDID As String) As Boolean
        '默认情况下无法使用
        Dim returnstr As Boolean = False
        If objSqlCnn.State = ConnectionState.Closed Then
            objSqlCnn.ConnectionString = SqlCnnTxt
            objSqlCnn.Open()
        End If
        objSqlAdp.SelectCommand = New SqlClient.SqlCommand("select * from syslogin where expname=@expname", objSqlCnn)
        objSqlAdp.SelectCommand.Parameters.AddWithValue("@expname", HDDID.ToString.Trim)
        If objDs.Tables("tryID") IsNot Nothing Then objDs.Tables("tryID").Clear()
        objSqlAdp.Fill(objDs, "tryID")
        If objDs.Tables("tryID").Rows.Count > 0 Then
            ' expt is stored as text. Comparing it with 300 converts it to a number. The test runs
            ' before the increment, so a stored 300 is allowed and becomes 301, and the next call
            ' is refused.
            If objDs.Tables("tryID").Rows(0)("expt").ToString.Trim > 300 Then
                '如果是点击次数大于300次则不让用
                returnstr = False
            Else
                '反之，则给可以使用
                returnstr = True
            End If
            ' The counter is incremented on every call, including refused ones.
            Dim tmp1 As Double = objDs.Tables("tryID").Rows(0)("expt").ToString.Trim + 1
            objSqlAdp.UpdateCommand = New SqlClient.SqlCommand("update  syslogin set expt='" + tmp1.ToString.Trim + "' where expname=@expname", objSqlCnn)
            objSqlAdp.UpdateCommand.Parameters.AddWithValue("@expname", HDDID.Trim)
            objSqlAdp.UpdateCommand.ExecuteNonQuery()
        Else
            ' A key not yet present gets a row with expt "1" and empty explogin and exptohdd, and
            ' is allowed.
            objSqlAdp.InsertCommand = New SqlClient.SqlCommand("insert into syslogin (expname,expt,explogin,exptohdd) values(@expname,'1','','')", objSqlCnn)
            objSqlAdp.InsertCommand.Parameters.AddWithValue("@expname", HDDID.ToString.Trim)
            objSqlAdp.InsertCommand.ExecuteNonQuery()
            returnstr = True
        End If
        ' Regardless of the counter, more than 100 rows in b_ltd makes the result False. The query
        ' requires b_ltd to exist.
        objSqlAdp.SelectCommand = New SqlClient.SqlCommand("select ltdno from b_ltd", objSqlCnn)
        If objDs.Tables("tryID") IsNot Nothing Then objDs.Tables("tryID").Clear()
        objSqlAdp.Fill(objDs, "tryID")
        If objDs.Tables("tryID").Rows.Count > 100 Then
            returnstr = False
        End If
        Return returnstr
    End Function
    ''' <summary>
    ''' Derives an 8-character code from a string. It keeps the last decimal digit of each
    ''' character's Unicode code, for example "AB" gives codes 65 and 66 and so digits "56". It then
    ''' scales that number by a fixed factor, removes '.' and '+' from its text form, and keeps the
    ''' last 8 characters after a fixed prefix.
    ''' </summary>
    Public Function idtoreg(ByVal str As String) As String
        Dim returnstr As String = ""
        Try
            Dim i, strlong As Integer
            ' The loop count comes from the trimmed length, but characters are read from the
            ' untrimmed string starting at position 1.
            strlong = Len(str.Trim)
            Dim str1 As String = ""
            For i = 1 To strlong
                str1 = str1 + CDbl(Right(AscW(Mid(str, i, 1)).ToString.Trim, 1)).ToString.Trim
            Next
            ' Large digit strings print in exponent form, such as 1.2345E+20. Removing '.' and '+'
            ' keeps the mantissa digits, the E and the exponent.
            str1 = (CDbl(str1) * 2.11212345678).ToString.Trim
            For i = 1 To Len(str1)
                If Mid(str1, i, 1) <> "." AndAlso Mid(str1, i, 1) <> "+" Then
                    returnstr = returnstr + Mid(str1, i, 1)
                End If
            Next
            ' Because the last 8 characters are taken after the fixed prefix, a result shorter
            ' than 8 characters is filled from the end of the prefix.
            returnstr = Right("W2F48258KT7S3M9SY25" + returnstr.Trim, 8)
        Catch ex As Exception
            ' A conversion failure shows the exception text and returns whatever was built so far.
            ' A failure before the digit-copy loop returns an empty string.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "提示窗口")
        End Try
        Return returnstr
    End Function
    ''' <summary>
    ''' Returns True only when syslogin holds a row for the key and its explogin equals the expected
    ''' code.
    ''' </summary>
    Public Function RegID(ByVal HDDID As String) As Boolean
        Dim returnstr As Boolean = False
        If objSqlCnn.State = ConnectionState.Closed Then
            objSqlCnn.ConnectionString = SqlCnnTxt
            objSqlCnn.Open()
        End If
        objSqlAdp.SelectCommand = New SqlClient.SqlCommand("select * from syslogin where expname=@expname", objSqlCnn)
        objSqlAdp.SelectCommand.Parameters.AddWithValue("@expname", HDDID.ToString.Trim)
        If objDs.Tables("tryIDs") IsNot Nothing Then objDs.Tables("tryIDs").Clear()
        objSqlAdp.Fill(objDs, "tryIDs")
        If objDs.Tables("tryIDs").Rows.Count > 0 Then

            Dim sqllogin As String = objDs.Tables("tryIDs").Rows(0)("explogin").ToString.Trim '获取已经登记的用户登记串

            ' The expected code applies idtoreg twice: first to the company name from GetLtdName,
            ' then to that result joined with ReadPhysicalDrive's value. explogin is trimmed and
            ' compared exactly.
            If idtoreg(idtoreg(GetLtdName.Trim) + ReadPhysicalDrive().Trim) = sqllogin Then
                '如果用户串等于序列号则是注册用户
                returnstr = True
            Else
                returnstr = False
            End If
        Else
            '如果找不到则是无注册用户
            returnstr = False
        End If
        Return returnstr
    End Function


    '打印机设置
    Public Sub PrinterSet(ByRef reportDoc As CrystalDecisions.CrystalReports.Engine.ReportDocument, ByVal TeldanOrOutdanOrElsedan As String)
        '读取打印设置
        Try
            ' The kind is trimmed and matched case-insensitively against OUTDAN, TELDAN or
            ' ELSEDAN. Any other value leaves reportDoc unchanged.
            If TeldanOrOutdanOrElsedan.Trim.ToUpper = "OUTDAN" Then
                Dim printer As String = My.Computer.Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("zaltelix").CreateSubKey("客户管理系统").CreateSubKey("打印机设置").CreateSubKey("出货单").GetValue("PrinterName").ToString
                ' The stored string is converted implicitly to Integer and then to the PaperSize
                ' enum. A missing value makes GetValue return Nothing, and ToString then throws
                ' into the Catch.
                Dim Papername As Integer = My.Computer.Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("zaltelix").CreateSubKey("客户管理系统").CreateSubKey("打印机设置").CreateSubKey("出货单").GetValue("PaperSizeRawKind").ToString
                reportDoc.PrintOptions.PrinterName = printer
                reportDoc.PrintOptions.PaperSize = Papername
            ElseIf TeldanOrOutdanOrElsedan.Trim.ToUpper = "TELDAN" Then
                Dim printer As String = My.Computer.Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("zaltelix").CreateSubKey("客户管理系统").CreateSubKey("打印机设置").CreateSubKey("电话记录单").GetValue("PrinterName").ToString
                Dim Papername As Integer = My.Computer.Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("zaltelix").CreateSubKey("客户管理系统").CreateSubKey("打印机设置").CreateSubKey("电话记录单").GetValue("PaperSizeRawKind").ToString
                reportDoc.PrintOptions.PrinterName = printer
                reportDoc.PrintOptions.PaperSize = Papername
            ElseIf TeldanOrOutdanOrElsedan.Trim.ToUpper = "ELSEDAN" Then
                Dim printer As String = My.Computer.Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("zaltelix").CreateSubKey("客户管理系统").CreateSubKey("打印机设置").CreateSubKey("其它").GetValue("PrinterName").ToString
                Dim Papername As Integer = My.Computer.Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("zaltelix").CreateSubKey("客户管理系统").CreateSubKey("打印机设置").CreateSubKey("其它").GetValue("PaperSizeRawKind").ToString
                reportDoc.PrintOptions.PrinterName = printer
                reportDoc.PrintOptions.PaperSize = Papername
            End If
        Catch ex As Exception
            '未设置打印机时，使用默认打印机
        End Try

    End Sub


End Class
