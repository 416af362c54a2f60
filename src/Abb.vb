''' <summary>
''' The program's main window. ToolStripButton2 opens Form1, which hides the button while it is open,
''' and ToolStripButton1 opens NewVar.
''' </summary>
Public Class Abb

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Form1.Show()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        NewVar.Show()
    End Sub
End Class
