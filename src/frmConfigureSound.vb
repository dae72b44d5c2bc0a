''' <summary>
''' Lets the user choose which power level (Green, Yellow, Red or Off) plays sound 1, and enter a
''' frequency, a plus-or-minus value and a tag for sound 2. On load it fills the list, defaults to
''' Red, then applies any non-empty values already held in the shared strSound variables. On closing
''' it clamps both numbers to 0–9999, copies the controls back into those variables and writes them
''' to the current user's registry.
''' </summary>
Public Class frmConfigureSound
    Private Sub frmConfigureSound_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' set the power level that plays sound 1
        strSound1_Action = lstSounds.SelectedItem

        ' Val reads only a leading number, so "-5" becomes "0" and "12000" becomes "9999", while
        ' text such as "abc" gives 0 and is kept as typed.
        If Val(txtFrequency.Text) < 0 Then txtFrequency.Text = "0"
        If Val(txtFrequency.Text) > 9999 Then txtFrequency.Text = "9999"
        strSound2_Action = txtFrequency.Text

        If Val(txtPlusOrMinus.Text) < 0 Then txtPlusOrMinus.Text = "0"
        If Val(txtPlusOrMinus.Text) > 9999 Then txtPlusOrMinus.Text = "9999"
        strSound2_Action_Var = txtPlusOrMinus.Text


        strSound2_Action_Tag = txtTag.Text

        ' An exception skips the remaining writes and only shows a message, so the form still
        ' closes with the variables already updated.
        Try
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Telvelia.com\Meter Info\Sound", "Sound1 Action", strSound1_Action)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Telvelia.com\Meter Info\Sound", "Sound2 Action", strSound2_Action)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Telvelia.com\Meter Info\Sound", "Sound2 Action Var", strSound2_Action_Var)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Telvelia.com\Meter Info\Sound", "Sound2 Action Tag", strSound2_Action_Tag)


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Save Sound Settings")
        End Try

    End Sub

    Private Sub frmConfigureSound_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' initialize the list box
        If lstSounds.Items.Count = 0 Then
            lstSounds.Items.Add("Green")
            lstSounds.Items.Add("Yellow")
            lstSounds.Items.Add("Red")
            lstSounds.Items.Add("Off")
        End If
        ' default setting
        lstSounds.SelectedIndex = 2  ' set red as the default sound

        ' retrieve the settings
        If strSound1_Action <> "" Then
            ' Matching is on exact text, so a stored value not in the list leaves Red selected.
            For i = 0 To lstSounds.Items.Count - 1
                If strSound1_Action = lstSounds.Items(i) Then
                    lstSounds.SelectedIndex = i
                End If
            Next
        End If

        If strSound2_Action <> "" Then
            txtFrequency.Text = strSound2_Action
        End If

        If strSound2_Action_Var <> "" Then
            txtPlusOrMinus.Text = strSound2_Action_Var
        End If

        If strSound2_Action_Tag <> "" Then
            txtTag.Text = strSound2_Action_Tag
        End If

        If lstSounds.SelectedItem <> "Off" Then
            lblSound1.Text = "Play sound 1 on " & lstSounds.SelectedItem & " power level."
        Else
            lblSound1.Text = "Sound 1 is off."
        End If

    End Sub

    Private Sub lstSounds_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSounds.SelectedIndexChanged
        ' Any colour builds a sentence, e.g. "Yellow" gives "Play sound 1 on Yellow power level."
        If lstSounds.SelectedItem <> "Off" Then
            lblSound1.Text = "Play sound 1 on " & lstSounds.SelectedItem & " power level."
        Else
            lblSound1.Text = "Sound 1 is off."
        End If
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Closing raises FormClosing, which saves the settings.
        Me.Close()

    End Sub
End Class
