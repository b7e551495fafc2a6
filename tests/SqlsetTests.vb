''' <summary>sqlset, the class every screen reads and writes through, against the SQL Server stand-in.</summary>
Public Class SqlsetTests
    ''' <summary>
    ''' xUnit creates a fresh instance per test, so each test works with its own sqlset.
    ''' </summary>
    Private ReadOnly cls As New sqlset

    Public Sub New()
        Database.Ready()
    End Sub

    <Fact>
    Public Sub DoAllMadeEveryTableWithItsSeedRows()
        For Each table As String In {"b_SqlLog", "b_lui", "b_HangYe", "b_Area", "b_LinkMan", "b_ltd", "b_Individual", "b_bm", "b_yewu",
                                     "b_users", "b_tellui", "b_tel", "b_luibase", "b_chanbase", "b_dw", "b_out", "b_FKFS", "b_bj",
                                     "b_long", "b_myltdinf", "b_set", "syslogin"}
            ' The table name is passed as the failure message, so a failure names the missing
            ' table.
            Assert.True(cls.FindTable(table), table)
        Next
        ' Six unit rows, numbered 001 to 006, come with the schema.
        Assert.Equal(6, Database.Rows("select * from b_dw where dwNO in ('001','002','003','004','005','006')").Count)
        ' admin is seeded with ID 201.
        Assert.Equal("201", Database.Rows("select ID from b_users where UserName='admin'")(0)(0).ToString.Trim)
        ' Running DoAll again over existing tables must not add a second admin.
        cls.DoAll()
        Assert.Equal(1, Database.Rows("select * from b_users where UserName='admin'").Count)
    End Sub

    <Fact>
    Public Sub MyGetNOPadsTheNextNumber()
        ' Rows from an earlier run are removed first, so the maximum is the number inserted here.
        Database.Exec("delete from b_luibase where LuiName like '编号测试%'")
        Database.Exec("insert into b_luibase (LuiNO,LuiName) values ('99941','编号测试')")
        ' The largest number is 99941, so the next is 99941 + 1 = 99942, padded to the given width
        ' of 5.
        Assert.Equal("99942", cls.myGetNO("select max(cast(luino as int)) as ltdno from b_luibase", 5))
        Database.Exec("delete from b_luibase where LuiName like '编号测试%'")
    End Sub

    <Fact>
    Public Sub RightsAreReadAsWrittenAndAdminHasAllButTheReminderOption()
        ' admin holds the delete-customer right but not TsShow.
        Assert.True(cls.myReadUserSet("admin", myQx.CustMang.DelCust.SystemStr))
        Assert.False(cls.myReadUserSet("admin", "TsShow"))
        ' A user with no rows has no rights.
        Assert.False(cls.myReadUserSet("rights", myQx.CustMang.DelCust.SystemStr))
        cls.myWriteUserSet("", "rights", myQx.CustMang.DelCust.SystemStr, "是", myQx.CustMang.DelCust.BZstr)
        Assert.True(cls.myReadUserSet("rights", myQx.CustMang.DelCust.SystemStr))
        ' Writing 否 revokes the right, and the two writes leave a single row for the user, so a
        ' write updates in place rather than appending.
        cls.myWriteUserSet("", "rights", myQx.CustMang.DelCust.SystemStr, "否", myQx.CustMang.DelCust.BZstr)
        Assert.False(cls.myReadUserSet("rights", myQx.CustMang.DelCust.SystemStr))
        Assert.Equal(1, Database.Rows("select * from b_set where UserName='rights'").Count)
    End Sub

    <Fact>
    Public Sub WriteSqlLogStampsTheServerTime()
        ' A second of margin on each side allows for rounding of the stored time.
        Dim before As Date = Date.Now.AddSeconds(-1)
        cls.WriteSqlLog("logtest", Date.Now, "写日志测试")
        Dim row As DataRow = Database.Rows("select * from b_SqlLog where 用户名='logtest'")(0)
        Assert.Equal("写日志测试", row("操作内容").ToString.Trim)
        Assert.InRange(CDate(row("日期时间")), before, Date.Now.AddSeconds(1))
    End Sub
End Class
