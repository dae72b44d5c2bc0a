''' <summary>
''' Lets the user choose where the generated HTML page goes, held in the shared strHTMLfileLocation.
''' Load shows the current path and clears the save flag. Change opens a save dialog whose FileOk
''' handler updates the shared path, shows it and sets the flag. Closing writes the path to the
''' current user's registry only when the flag is set. A registry error is shown in a message box
''' and the form still closes.
''' </summary>
Public Class frmHTMLfileLocation
    Dim blnSaveToRegistry As Boolean

    Private Sub frmHTMLfileLocation_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'save HTML file location to registry
        Try
            ' Only a file pick sets this flag, so closing without one leaves the registry untouched.
            If blnSaveToRegistry = True Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Telvelia.com\Meter Info\HTMLFile", "Name", strHTMLfileLocation)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Save Registry Setting")
        End Try
    End Sub

    Private Sub frmHTMLfileLocation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        blnSaveToRegistry = False
        lblNewLocation.Visible = False
        lblLocation.Text = "Current Location: " & strHTMLfileLocation
        ToolTip1.SetToolTip(lblLocation, strHTMLfileLocation)
    End Sub

    Private Sub btnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange.Click
        SaveFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        SaveFileDialog1.FileName = "Meter Info.htm"
        SaveFileDialog1.Filter = "HTML files (*.htm)|*.htm"
        ' The FileOk handler does all the work.
        SaveFileDialog1.ShowDialog()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub SaveFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk
        lblNewLocation.Visible = True
        lblNewLocation.Text = "New Location: " & SaveFileDialog1.FileName
        ToolTip1.SetToolTip(lblNewLocation, SaveFileDialog1.FileName)
        ' The shared path changes at once, so the rest of the program uses the pick this session
        ' even if saving it at closing fails.
        strHTMLfileLocation = SaveFileDialog1.FileName
        blnSaveToRegistry = True
    End Sub
End Class
