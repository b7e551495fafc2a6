Imports System.Data.SqlClient

''' <summary>
''' One SQL Server stand-in for the whole run, on a free port with a fresh data folder. The
''' program's settings (sqlinf.mdb beside the runner) are saved through regsql, and its tables are
''' made by sqlset.DoAll, as a first start does.
''' </summary>
Friend Module Database
    Private server As SqlServer.TdsServer
    Public ConnectionText As String

    Public Sub Ready()
        If server IsNot Nothing Then Exit Sub
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "cust-tests-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        server = New SqlServer.TdsServer(0, folder)
        server.Start()
        ' The screens leave their connections open, and under Mono a closed Main and its child windows
        ' are never collected, so a long run needs more pooled connections than the default 100.
        Dim source As String = "127.0.0.1," & server.Port & ";Max Pool Size=1000"
        ConnectionText = "Data Source=" & source & "; Initial Catalog=cust;User ID=sa;Password="
        Using master As New SqlConnection("Data Source=" & source & ";User ID=sa;Password=")
            master.Open()
            Call New SqlCommand("create database [cust]", master).ExecuteNonQuery()
        End Using
        Ui.Run(Sub()
                   Dim setup As New regsql
                   setup.Show()
                   setup.txtServerName.Text = source
                   setup.txtDatabaseName.Text = "cust"
                   setup.txtUserName.Text = "sa"
                   setup.txtPassword.Text = ""
                   setup.Button1.PerformClick()
                   setup.Close()
                   Call New sqlset().DoAll()
               End Sub)
    End Sub

    ''' <summary>Runs a statement of the test's own on the program's database.</summary>
    Public Function Exec(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
        Using cnn As New SqlConnection(ConnectionText)
            cnn.Open()
            Dim cmd As New SqlCommand(sql, cnn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>Reads a table of the program's database.</summary>
    Public Function Rows(ByVal sql As String, ByVal ParamArray values() As Object) As DataRowCollection
        Using cnn As New SqlConnection(ConnectionText)
            Dim cmd As New SqlCommand(sql, cnn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Dim table As New DataTable
            Call New SqlDataAdapter(cmd).Fill(table)
            Return table.Rows
        End Using
    End Function
End Module
