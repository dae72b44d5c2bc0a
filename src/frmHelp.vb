''' <summary>
''' A help window whose only code closes it from Exit.
''' </summary>
Public Class frmHelp
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub
End Class
