''' <summary>
''' Lets the user choose a value with TrackBar1, starting from the height of the first row of
''' tsShow.dtgView. The value goes to tsShow.mysetdtgView on every scroll while chk is checked, or
''' only once when the form closes if it is not.
''' </summary>
Public Class hi

    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        If chk.Checked = True Then
            tsShow.mysetdtgView(TrackBar1.Value)
        End If
    End Sub

    Private Sub hi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With no rows in the grid, the slider keeps its designer value.
        If tsShow.dtgView.Rows.Count > 0 Then
            Dim x As Integer = tsShow.dtgView.Rows(0).Height
            ' The height is capped, so a first row 250 high starts the slider at 200.
            If x > 200 Then
                x = 200
            End If
            TrackBar1.Value = x
        End If
    End Sub

    Private Sub hi_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If chk.Checked = False Then
            tsShow.mysetdtgView(TrackBar1.Value)
        End If

    End Sub
End Class
