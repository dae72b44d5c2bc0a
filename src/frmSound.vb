''' <summary>
''' Lets the user choose two sounds, held in strSound1 and strSound2, each either a system sound
''' name from the list or the path of a WAV file picked through one of two file buttons. For each
''' slot there are three check boxes that behave as one-of-three choices: "a" takes the list
''' selection, "b" the first file label and "c" the second. Loading fills the list and shows the
''' current values. Closing writes any non-empty value to the current user's registry.
''' </summary>
Public Class frmSound

    Private Sub frmSound_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try

            ' A slot is written only when it is non-empty, so an unset slot leaves any earlier
            ' registry value as it was. A failure only shows a message; closing is not cancelled.
            If strSound1 <> "" Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & _
                "Telvelia.com\Meter Info\Sound", "Sound1", strSound1)

            If strSound2 <> "" Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & _
                "Telvelia.com\Meter Info\Sound", "Sound2", strSound2)

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Save Sound Settings")

        End Try

    End Sub

    Private Sub frmSound_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The list is filled only when it is empty. The index order here (0 Asterisk to 4
        ' Question) must match the Select Case blocks in btnPlay_Click, chkSound1a_CheckedChanged
        ' and chkSound2a_CheckedChanged, so adding or reordering an entry means changing all
        ' three.
        If Me.lstSounds.Items.Count = 0 Then

            Me.lstSounds.Items.Add("Asterisk")
            Me.lstSounds.Items.Add("Beep")
            Me.lstSounds.Items.Add("Exclamation")
            Me.lstSounds.Items.Add("Hand")
            Me.lstSounds.Items.Add("Question")

        End If

        Me.lblWaveSound1.Text = "Sound 1: " & strSound1
        Me.lblWaveSound2.Text = "Sound 2: " & strSound2

    End Sub

    Private Sub btnPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlay.Click

        ' With nothing selected, SelectedIndex is -1, which matches no case, so nothing plays.
        Select Case Me.lstSounds.SelectedIndex

            Case 0
                My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Asterisk)
            Case 1
                My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Beep)
            Case 2
                My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Exclamation)
            Case 3
                My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Hand)
            Case 4
                My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Question)

        End Select

    End Sub

    Private Sub btnFindWavFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindWavFile.Click

        OpenFileDialog1.Title = "Open WAV file"
        OpenFileDialog1.Filter = "Wave files (*.wav)|*.wav"
        ' The name is cleared before the dialog opens so that a cancelled dialog leaves it empty
        ' and the If below skips. Without this, a cancel would reuse the previous path. The test
        ' on the name takes the place of checking the ShowDialog result.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.ShowDialog()

        If OpenFileDialog1.FileName <> "" Then

            lblWaveFile.Text = OpenFileDialog1.FileName
            ' The play button and the "b" check boxes appear only once a file exists, because they
            ' read lblWaveFile.Text.
            Me.btnPlayCustomWav.Visible = True
            Me.chkSound1b.Visible = True
            Me.chkSound2b.Visible = True

            Try

                ' The chosen file plays at once as a preview. A file that cannot be played shows a
                ' message instead of throwing.
                My.Computer.Audio.Play(OpenFileDialog1.FileName)

            Catch ex As Exception

                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Play WAV File")

            End Try

        End If

    End Sub

    Private Sub btnPlayCustomWav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlayCustomWav.Click

        Try

            ' The label text is the only place the first file's path is kept.
            My.Computer.Audio.Play(lblWaveFile.Text)

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Play WAV File")

        End Try

    End Sub

    ''' <summary>
    ''' Same as btnFindWavFile_Click, but it fills lblWaveFile2 and shows the "c" check boxes.
    ''' </summary>
    Private Sub btnFindWavFile2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindWavFile2.Click

        OpenFileDialog1.Title = "Open WAV file"
        OpenFileDialog1.Filter = "Wave files (*.wav)|*.wav"
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.ShowDialog()

        If OpenFileDialog1.FileName <> "" Then

            lblWaveFile2.Text = OpenFileDialog1.FileName
            Me.btnPlayCustomWav2.Visible = True
            Me.chkSound1c.Visible = True
            Me.chkSound2c.Visible = True

            Try

                My.Computer.Audio.Play(OpenFileDialog1.FileName)

            Catch ex As Exception

                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Play WAV File")

            End Try

        End If

    End Sub

    Private Sub btnPlayCustomWav2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlayCustomWav2.Click

        Try

            My.Computer.Audio.Play(lblWaveFile2.Text)

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Play WAV File")

        End Try

    End Sub

    ''' <summary>
    ''' Checking this box sets slot 1 to the list entry's name at the same index; for example, index
    ''' 2 gives "Exclamation". Unchecking leaves strSound1 unchanged and only refreshes the label.
    ''' </summary>
    Private Sub chkSound1a_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSound1a.CheckedChanged

        If Me.chkSound1a.Checked Then

            Dim index As Integer = Me.lstSounds.SelectedIndex

            If index = -1 Then

                MsgBox("No sound selected", MsgBoxStyle.Exclamation, "Set sound 1")
                ' Unchecking here raises this handler again with Checked False, which only
                ' refreshes the label. Exit Sub then stops the outer call.
                Me.chkSound1a.Checked = False
                Exit Sub

            Else

                Select Case index

                    Case 0
                        strSound1 = "Asterisk"
                    Case 1
                        strSound1 = "Beep"
                    Case 2
                        strSound1 = "Exclamation"
                    Case 3
                        strSound1 = "Hand"
                    Case 4
                        strSound1 = "Question"

                End Select

                ' Clearing the other two boxes raises their handlers. They see Checked False and
                ' only refresh the label, so exactly one source stays checked per slot.
                Me.chkSound1b.Checked = False
                Me.chkSound1c.Checked = False

            End If

        End If

        Me.lblWaveSound1.Text = "Sound 1: " & strSound1

    End Sub

    Private Sub chkSound1b_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSound1b.CheckedChanged

        If Me.chkSound1b.Checked Then

            ' Slot 1 takes whatever path is currently in the first file label.
            strSound1 = Me.lblWaveFile.Text

            Me.chkSound1a.Checked = False
            Me.chkSound1c.Checked = False

        End If

        Me.lblWaveSound1.Text = "Sound 1: " & strSound1

    End Sub

    Private Sub chkSound1c_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSound1c.CheckedChanged

        If Me.chkSound1c.Checked Then

            ' Slot 1 takes the path from the second file label.
            strSound1 = Me.lblWaveFile2.Text

            Me.chkSound1a.Checked = False
            Me.chkSound1b.Checked = False

        End If

        Me.lblWaveSound1.Text = "Sound 1: " & strSound1

    End Sub

    ''' <summary>
    ''' Mirrors chkSound1a_CheckedChanged for slot 2, with the same index-to-name mapping and the
    ''' same rule for an empty selection.
    ''' </summary>
    Private Sub chkSound2a_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSound2a.CheckedChanged

        If Me.chkSound2a.Checked Then

            Dim index As Integer = Me.lstSounds.SelectedIndex

            If index = -1 Then

                MsgBox("No sound selected", MsgBoxStyle.Exclamation, "Set sound 2")
                Me.chkSound2a.Checked = False
                Exit Sub

            Else

                Select Case index

                    Case 0
                        strSound2 = "Asterisk"
                    Case 1
                        strSound2 = "Beep"
                    Case 2
                        strSound2 = "Exclamation"
                    Case 3
                        strSound2 = "Hand"
                    Case 4
                        strSound2 = "Question"

                End Select

                Me.chkSound2b.Checked = False
                Me.chkSound2c.Checked = False

            End If

        End If

        Me.lblWaveSound2.Text = "Sound 2: " & strSound2

    End Sub

    Private Sub chkSound2b_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSound2b.CheckedChanged

        If Me.chkSound2b.Checked Then

            ' Slot 2 takes the first file path.
            strSound2 = Me.lblWaveFile.Text

            Me.chkSound2a.Checked = False
            Me.chkSound2c.Checked = False

        End If

        Me.lblWaveSound2.Text = "Sound 2: " & strSound2

    End Sub

    Private Sub chkSound2c_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSound2c.CheckedChanged

        If Me.chkSound2c.Checked Then

            ' Slot 2 takes the second file path.
            strSound2 = Me.lblWaveFile2.Text

            Me.chkSound2a.Checked = False
            Me.chkSound2b.Checked = False

        End If

        Me.lblWaveSound2.Text = "Sound 2: " & strSound2

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click

        ' Closing raises FormClosing, so leaving through this menu item also saves the settings.
        Me.Close()

    End Sub

    Private Sub Sound1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sound1ToolStripMenuItem.Click

        PlaySound1()

    End Sub

    Private Sub Sound2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sound2ToolStripMenuItem.Click

        PlaySound2()

    End Sub

End Class
