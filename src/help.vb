''' <summary>
''' Help window that shows a local HTML page and moves between its topics by calling script
''' functions in that page. Tree selection and most toolbar buttons call a function named "my" plus
''' a topic name, while the reload button resets the page to its start.
''' </summary>
Public Class help

    Private Sub help_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        treView.ExpandAll()
        ' The page is read from a HelpWeb folder beside the executable.
        WebBrow.Url = New Uri(Application.StartupPath & "\HelpWeb\help.htm")
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        WebBrow.ShowPrintPreviewDialog()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Reruns the load handler, which expands the tree again and sends the browser back to
        ' help.htm.
        Call help_Load(sender, e)
    End Sub

    Private Sub help_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Checks the backing field rather than Main itself, so closing help doesn't create a new
        ' main form.
        If Not My.Forms.m_Main Is Nothing Then
            My.Forms.Main.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If WebBrow.Document IsNot Nothing Then WebBrow.Document.InvokeScript("my关于中国火炬软件")
    End Sub

    Private Sub treView_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treView.AfterSelect
        ' Builds the script name from the node's Name, so a node named "Intro " calls "myIntro".
        ' Without a loaded document nothing is called.
        If WebBrow.Document IsNot Nothing Then WebBrow.Document.InvokeScript("my" & treView.SelectedNode.Name.Trim)
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If WebBrow.Document IsNot Nothing Then WebBrow.Document.InvokeScript("my产品说明")
    End Sub
End Class
