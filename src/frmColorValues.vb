''' <summary>
''' Edits the green and yellow values held in strGreenValue and strYellowValue: loading copies them
''' into the text boxes, and closing corrects the entries, stores them back into those variables and
''' writes both to the current user's registry.
''' </summary>
Public Class frmColorValues
    Private Sub frmColorValues_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Val yields 0 for blank or non-numeric text, so such entries become 0.1.
        If Val(txtGreen.Text) = 0 Then txtGreen.Text = "0.1"
        If Val(txtYellow.Text) = 0 Then txtYellow.Text = "0.1"
        If Val(txtGreen.Text) > 1998 Then txtGreen.Text = "1998"
        If Val(txtYellow.Text) > 1999 Then txtYellow.Text = "1999"
        ' Yellow must exceed green: green 6, yellow 5.8 gives yellow 7. Green stops at 1998 so that
        ' yellow stays within 1999.
        If Val(txtYellow.Text) <= Val(txtGreen.Text) Then
            txtYellow.Text = Val(txtGreen.Text) + 1
            txtYellow.Text = txtYellow.Text.Trim
        End If
        strGreenValue = txtGreen.Text
        strYellowValue = txtYellow.Text


        'save new values into the system registry
        Try
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Telvelia.com\Meter Info\Color", "Green", strGreenValue)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Telvelia.com\Meter Info\Color", "Yellow", strYellowValue)
        Catch ex As Exception
            ' A registry failure is only reported, and the form still closes with the shared
            ' variables already updated.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Save Color Value Settings")
        End Try
    End Sub

    Private Sub frmColorValues_Load(sender As Object, e As EventArgs) Handles Me.Load
        txtGreen.Text = strGreenValue
        txtYellow.Text = strYellowValue
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        ' Closing raises FormClosing, so exiting from the menu also corrects and saves the values.
        Me.Close()
    End Sub
End Class
