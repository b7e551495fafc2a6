''' <summary>
''' Splash form: loading runs the sqlset setup, reads each length setting into a same-named
''' variable, shows the version and starts the timer; the single tick then waits, hides the splash
''' and opens login if the drive ID passes RegID or TryID, otherwise the modal reg form.
''' </summary>
Public NotInheritable Class StartScreen
    Dim mycls As New sqlset

    Private Sub StartScreen_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

    End Sub

    Private Sub StartScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' DoAll runs first, so if it throws, no setting is loaded and the timer never starts.
            mycls.DoAll()

            Timer.Enabled = True
            Dim setForm As New mySet()

            LtdNoLong = mySet.myGetlong("LtdNoLong")
            infNoLong = mySet.myGetlong("infNoLong")
            linkmanNoLong = mySet.myGetlong("linkmanNoLong")
            baseNolong = mySet.myGetlong("baseNolong")
            luibaseLong = mySet.myGetlong("luibaseLong")
            UserLong = mySet.myGetlong("UserLong")
            popNoLong = mySet.myGetlong("popNoLong")
            bmNoLong = mySet.myGetlong("bmNoLong", 2)

            LB4.Text = "网络版 For SQL2005 Ver：" + My.Application.Info.Version.ToString
        Catch ex As Exception
            ' A failure here skips the remaining lengths and the version text, so the splash
            ' stops here instead of going on to the registration check.
            Timer.Enabled = False
            MsgBox(ex.Message, MsgBoxStyle.Information, "系统提示")
            Me.Close()
        End Try


    End Sub

    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick
        ' Disabling the timer first makes the tick run only once.
        Timer.Enabled = False
        Application.DoEvents()
        ' Counting past 300000000 blocks the UI thread as a delay, and the DoEvents call just
        ' before lets pending painting finish.
        Dim i As Double = 0
        Do
            i = i + 1
        Loop Until i > 300000000
        Me.Hide()
        Try
            ' With OrElse, TryID runs only when RegID returns False, and ReadPhysicalDrive is
            ' evaluated again for that call.
            If mycls.RegID(ReadPhysicalDrive) = True OrElse mycls.TryID(ReadPhysicalDrive) = True Then
                login.Show()
            Else
                Dim myform As New reg
                myform.ShowDialog()
                ' The splash is closed only on this path; after login.Show it stays hidden.
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "系统提示")
        End Try
    End Sub


End Class
