''' <summary>regsql keeps the SQL Server settings in sqlinf.mdb; every sqlset builds its connection from them.</summary>
Public Class SettingsTests
    <Fact>
    Public Sub RegsqlSaveIsReadBackBySqlCnnTxt()
        ' Every test here calls Database.Ready before it touches sqlset or regsql, so the stored
        ' settings equal Database.ConnectionText when the test starts.
        Database.Ready()
        ' What regsql saved in sqlinf.mdb must come back unchanged as the connection text that a
        ' fresh sqlset builds.
        Assert.Equal(Database.ConnectionText, New sqlset().SqlCnnTxt)
    End Sub

    <Fact>
    Public Sub RegsqlRefusesAnEmptyServerName()
        Database.Ready()
        Dim said As String = Ui.Said(Sub()
                                         Dim setup As New regsql
                                         setup.Show()
                                         ' A single space is expected to count as no name, so the
                                         ' name is trimmed before the emptiness check.
                                         setup.txtServerName.Text = " "
                                         setup.Button1.PerformClick()
                                         setup.Close()
                                     End Sub)
        Assert.Equal("请输入ＳＱＬ服务器的名称......", said)
        ' The refusal leaves the saved settings untouched.
        Assert.Equal(Database.ConnectionText, New sqlset().SqlCnnTxt)
    End Sub

    <Fact>
    Public Sub RegsqlStaysOpenAfterItsHelpBeforeAnySettingsExist()
        Database.Ready()
        Dim mdb As String = IO.Path.Combine(Application.StartupPath, "sqlinf.mdb")
        ' The delete below empties the settings table, so the whole file is kept here and written
        ' back in Finally, even when an assertion fails.
        Dim kept As Byte() = IO.File.ReadAllBytes(mdb)
        Dim open As Boolean = False
        ' The handler runs once regsql appears: it clicks the help button and records whether
        ' regsql and the help window are both still visible.
        Ui.WhenShown(Of regsql)(Sub(f)
                                    f.Button3.PerformClick()
                                    open = f.Visible AndAlso App.help.Visible
                                    App.help.Close()
                                    f.Close()
                                End Sub)
        Try
            Using cnn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & mdb)
                cnn.Open()
                Call New Mono.Data.Sqlite.SqliteCommand("delete from sqlset", cnn).ExecuteNonQuery()
            End Using
            ' As at the first start: no Main yet.
            Ui.Run(Sub() App.Main = Nothing)
            ' With the table empty, SqlCnnTxt returns an empty string and shows the not-set-up
            ' message; regsql appears during this call, which is why open is asserted only
            ' afterwards.
            Assert.Equal("您还没有设置好ＳＱＬ数据库的信息......", Ui.Said(Sub() Assert.Equal("", New sqlset().SqlCnnTxt)))
            Assert.True(open)
        Finally
            IO.File.WriteAllBytes(mdb, kept)
        End Try
    End Sub
End Class
