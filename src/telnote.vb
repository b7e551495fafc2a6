' Fetches the TelNote text for one b_tel row by its no value and appends it to the rich text box,
' reusing one connection, adapter and DataSet across calls.
Imports System.Data.SqlClient
Public Class telnote
    Dim objSqlcnn As New SqlConnection
    Dim objSqlcmm As New SqlCommand
    Dim objSqladp As New SqlDataAdapter
    Dim objDs As New DataSet
    Dim mycls As New sqlset

    Private Sub telnote_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Public Sub mydisp(ByVal no As String)
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()
        objSqladp.SelectCommand = New SqlClient.SqlCommand("select TelNote from b_tel where no=@no", objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@no", no.ToString.Trim)
        ' Clearing the cached table makes Fill replace earlier results instead of adding to them,
        ' so Rows(0) below belongs to this lookup.
        If objDs.Tables("temp_dd") Is Nothing = False Then
            objDs.Tables("temp_dd").Clear()
        End If
        objSqladp.Fill(objDs, "temp_dd")
        objSqlcnn.Close()
        If objDs.Tables("temp_dd").Rows.Count > 0 Then
            ' Each note is appended after two carriage returns; only the first matching row is
            ' used, and nothing changes when no row matches.
            rich.Text = rich.Text + Chr(13) + Chr(13) + objDs.Tables("temp_dd").Rows(0).Item("telnote").ToString
        End If
    End Sub
End Class
