''' <summary>
''' The program's main window. ToolStripButton2 opens Form1, which hides the button while it is open.
''' </summary>
Public Class Abb

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Form1.Show()
    End Sub
End Class
