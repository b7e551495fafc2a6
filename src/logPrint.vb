''' <summary>
''' 打印预览: shows the report handed to rptView.ReportSource by the print jobs.
''' </summary>
Public Class logPrint

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
