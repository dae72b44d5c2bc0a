' Lets the user choose a new text file for the log and stores its path in the shared
' strLogFileLocation. A file is accepted only after a timestamped test line is appended to it. The
' blnSaveToRegistry flag, cleared on load and set only after that write succeeds, decides whether
' closing the form saves the path under the current user's registry key.
Imports Microsoft.Win32
Imports System.IO
Public Class frmLogLocation
    ''' <summary>
    ''' True only after a successful test write while this form is open.
    ''' </summary>
    Dim blnSaveToRegistry As Boolean

    Private Sub frmLogLocation_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'save log file location to registry
        Try
            If blnSaveToRegistry = True Then
                ' Runs whenever the form closes, by the Exit menu item or the window, if the flag
                ' is set.
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Telvelia.com\Meter Info\LogFile", "Name", strLogFileLocation)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Save Registry Setting")
        End Try
    End Sub

    Private Sub frmLogLocation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reset on each load, so reopening the form and closing it without choosing a file writes
        ' nothing.
        blnSaveToRegistry = False
        lblNewLocation.Visible = False
        lblLocation.Text = "Current Location: " & strLogFileLocation
        ToolTip1.SetToolTip(lblLocation, strLogFileLocation)
    End Sub

    Private Sub btnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange.Click
        SaveFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        SaveFileDialog1.FileName = "Meter Info.txt"
        SaveFileDialog1.Filter = "Text files (*.txt)|*.txt"
        ' The dialog's result is not used; the work happens in FileOk, which runs only when a name
        ' is confirmed, so Cancel changes nothing.
        SaveFileDialog1.ShowDialog()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub SaveFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk
        Try
            If SaveFileDialog1.FileName <> "" Then
                ' AppendText creates a missing file and keeps existing text, so choosing the
                ' current log does not erase it.
                Dim sw As StreamWriter = File.AppendText(SaveFileDialog1.FileName)
                sw.WriteLine(MakeNowSameSize(Now) & " - Test write.")
                sw.Close()
                ' Label, path and flag change only after the test line is written, so a failed
                ' write leaves the old location and nothing is saved.
                lblNewLocation.Visible = True
                lblNewLocation.Text = "New Location: " & SaveFileDialog1.FileName
                ToolTip1.SetToolTip(lblNewLocation, SaveFileDialog1.FileName)
                strLogFileLocation = SaveFileDialog1.FileName
                blnSaveToRegistry = True
            End If
        Catch ex As Exception
            ' The event is not cancelled, so the dialog still closes and the previous location
            ' stays in effect.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error writing to file")
        End Try
    End Sub
End Class
