''' <summary>
''' Shows the shared top-power list as text, rebuilt on load and on every timer tick while the form
''' is open. It also lets the user save the list to a text file, copy it to the clipboard, or clear
''' it, which resets the shared arrays that other code fills.
''' </summary>
Public Class frmTopPowers

    Private Sub frmTopPowers_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Stops the refresh timer so no tick runs against a closing form.
        Timer1.Enabled = False
    End Sub

    Private Sub frmTopPowers_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Fills the box at once instead of waiting for the first tick.
        UpdateData()
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        UpdateData()
    End Sub

    Private Sub UpdateData()
        Dim intCount As Integer

        txtTopTenPowerLevels.Text = ""

        For intCount = 0 To 9
            ' Skips empty slots marked -1; each line pairs the padded reading with its stored
            ' text.
            If dblTopPowers(intCount) <> -1 Then txtTopTenPowerLevels.Text = txtTopTenPowerLevels.Text & MakeNumberNormal(dblTopPowers(intCount).ToString) & "   " & strTopPowers(intCount) & vbNewLine
        Next intCount
        ' Moves the caret to the end so the newest lines stay in view after each rebuild.
        txtTopTenPowerLevels.SelectionStart = txtTopTenPowerLevels.TextLength
        txtTopTenPowerLevels.ScrollToCaret()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
        If txtTopTenPowerLevels.Text <> "" Then
            SaveFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            SaveFileDialog1.FileName = "Top Ten Power Levels.txt"
            SaveFileDialog1.Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"
            ' The file is written in the FileOk handler, not here, so cancelling the dialog writes
            ' nothing.
            SaveFileDialog1.ShowDialog()
        End If
    End Sub

    Private Sub SaveFileDialog1_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk
        ' The False argument overwrites an existing file rather than appending to it.
        If SaveFileDialog1.FileName <> "" Then My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, txtTopTenPowerLevels.Text, False)
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        If txtTopTenPowerLevels.Text <> "" Then
            Clipboard.Clear()
            Clipboard.SetText(txtTopTenPowerLevels.Text)
        End If
    End Sub

    Private Sub ClearDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearDataToolStripMenuItem.Click
        If txtTopTenPowerLevels.Text <> "" Then
            If MsgBox("Clear top ten power levels?", MsgBoxStyle.YesNo, "Clear Data") = vbYes Then
                'clear data
                Dim x As Integer
                For x = 0 To 9
                    ' Resetting to -1 marks each slot as empty, so UpdateData will skip it.
                    dblTopPowers(x) = -1
                    strTopPowers(x) = ""
                Next x
                txtTopTenPowerLevels.Text = ""
            End If
        End If
    End Sub
End Class
