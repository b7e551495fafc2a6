''' <summary>regsql keeps the SQL Server settings in sqlinf.mdb; every sqlset builds its connection from them.</summary>
Public Class SettingsTests
    <Fact>
    Public Sub RegsqlSaveIsReadBackBySqlCnnTxt()
        Database.Ready()
        Assert.Equal(Database.ConnectionText, New sqlset().SqlCnnTxt)
    End Sub

    <Fact>
    Public Sub RegsqlRefusesAnEmptyServerName()
        Database.Ready()
        Dim said As String = Ui.Said(Sub()
                                         Dim setup As New regsql
                                         setup.Show()
                                         setup.txtServerName.Text = " "
                                         setup.Button1.PerformClick()
                                         setup.Close()
                                     End Sub)
        Assert.Equal("请输入ＳＱＬ服务器的名称......", said)
        Assert.Equal(Database.ConnectionText, New sqlset().SqlCnnTxt)
    End Sub
End Class
