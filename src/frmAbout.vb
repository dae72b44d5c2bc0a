''' <summary>
''' Handles the about box's two interactions: a click on the website label hands a web address to
''' the shell, and Escape closes the form.
''' </summary>
Public Class frmAbout
    Private Sub lblWebsite_Click(sender As Object, e As EventArgs) Handles lblWebsite.Click
        System.Diagnostics.Process.Start("https://www.telvelia.com")
    End Sub

    Private Sub frmAbout_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then Me.Close()
    End Sub
End Class
