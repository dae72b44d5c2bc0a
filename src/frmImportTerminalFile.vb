''' <summary>
''' Imports a terminal capture log chosen by the user and appends its readings to the application's
''' log file. The file dialog's FileOk handler stores the chosen path in a form field, and the
''' import button runs the import only once that field is non-empty. Each usable line is split into
''' an optional bracketed time, a power value and a frequency. These values update the on-screen
''' labels, are written as a padded record, can trigger two sounds and feed a descending ten-entry
''' table of highest powers. DateTimePicker1 supplies the date, takes each parsed time and then
''' stamps both the records and the table entries.
''' </summary>
Public Class frmImportTerminalFile

    ''' <summary>
    ''' Path chosen in the dialog. It stays empty until FileOk fires, and btnImport_Click reads it
    ''' as the signal that a file has been picked.
    ''' </summary>
    Dim strImportFilename As String

    Private Sub btnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFile.Click
        ' The field is cleared first because FileOk only fires on OK, so a cancelled dialog leaves
        ' it empty and the label unchanged.
        strImportFilename = ""
        OpenFileDialog1.Title = "Import Terminal File"
        OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        OpenFileDialog1.FileName = "teraterm.log"
        OpenFileDialog1.Filter = "Log files (*.log)|*.log|Text files (*.txt)|*.txt|All files (*.*)|*.*"
        OpenFileDialog1.ShowDialog()
        If strImportFilename <> "" Then
            lblFilename.Text = strImportFilename
        End If
    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        strImportFilename = OpenFileDialog1.FileName
    End Sub

    Private Sub ImportAndProcessTerminalFile()
        ' The Sound2 trigger value is converted once and compared against each line's frequency
        ' window.
        Dim dblSound2Action As Double = Val(strSound2_Action)
        Dim intLabelWidth As Integer
        Dim strLogReading As String
        Dim strLogTime As String
        Dim intLoc As Integer
        Dim intLoc1 As Integer
        Dim strPower As String
        Dim strColor As String
        Dim dblFrequency As Double
        Dim dblLowEnd As Double
        Dim dblHighEnd As Double
        Dim blnDontSaveRecord As Boolean
        Dim blnTagWritten As Boolean
        Dim blnProcessLine As Boolean
        Dim dtePut As Date
        Dim objLogReaderTextFile As IO.StreamReader = Nothing
        Dim objLogWriterTextFile As IO.StreamWriter = Nothing
        Try
            objLogReaderTextFile = IO.File.OpenText(strImportFilename)
            objLogWriterTextFile = IO.File.AppendText(strLogFileLocation)
            ' The Start marker uses the picker's value before any line has moved its time.
            objLogWriterTextFile.WriteLine(MakeNowSameSize(Me.DateTimePicker1.Value) & " - Start")
            Do Until objLogReaderTextFile.EndOfStream
                blnProcessLine = True
                strLogReading = objLogReaderTextFile.ReadLine()
                ' This exact line is skipped, and so is any line containing "Interval".
                If strLogReading = "0578E-08,0000" Then
                    blnProcessLine = False
                End If
                intLoc = InStr(strLogReading, "Interval", CompareMethod.Binary)
                If intLoc > 0 Then
                    blnProcessLine = False
                End If
                If blnProcessLine Then
                    ' A "]" marks a time prefix. For "[12:34:56.789] 1.5E-06,433.92" the first "."
                    ' is at position 10, so Mid(…, 2, 8) gives "12:34:56".
                    intLoc = InStr(strLogReading, "]", CompareMethod.Binary)
                    If intLoc > 0 Then
                        intLoc1 = InStr(strLogReading, ".", CompareMethod.Binary)
                        If intLoc1 > 0 Then
                            ' The time is taken from the second character up to, not including,
                            ' the first ".", then joined to the picker's date.
                            strLogTime = Mid(strLogReading, 2, intLoc1 - 2)
                            ' The date and time text are joined as a string, and assigning to a
                            ' Date parses it, so an unparseable time raises an exception that the
                            ' Catch below reports.
                            dtePut = DateTimePicker1.Value.Date & " " & strLogTime
                            DateTimePicker1.Value = dtePut
                        End If
                        ' Only the text after "]" is kept for the power and frequency split, for
                        ' example " 1.5E-06,433.92".
                        strLogReading = Mid(strLogReading, intLoc + 1)
                    End If
                    ' Text before the first comma is the power and text after it is the frequency,
                    ' both taken as strings and converted with Val where numbers are needed.
                    intLoc = InStr(strLogReading, ",", CompareMethod.Binary)
                    If intLoc > 0 Then
                        strPower = Mid(strLogReading, 1, intLoc - 1)
                        If strNumberFormat = "D" Then
                            lblPower.Text = MakeNumberNormal(strPower)
                        Else
                            lblPower.Text = strPower
                        End If
                        strColor = DetermineColor(Val(strPower))
                        Select Case strColor
                            Case "Green"
                                lblPower.ForeColor = Color.Green
                            Case "Yellow"
                                lblPower.ForeColor = Color.Yellow
                            Case "Red"
                                lblPower.ForeColor = Color.Red
                        End Select
                        lblFrequency.Text = Mid(strLogReading, intLoc + 1)
                        dblFrequency = Val(lblFrequency.Text)
                        ' The Sound2 window is the frequency plus or minus strSound2_Action_Var.
                        ' With 433.92 and 0.05 it becomes 433.87 to 433.97, inclusive at both
                        ' ends.
                        dblLowEnd = dblFrequency - Val(strSound2_Action_Var)
                        dblHighEnd = dblFrequency + Val(strSound2_Action_Var)
                    Else
                        ' With no comma, the whole remainder is treated as the power and shown in
                        ' black, and the frequency label keeps its previous text.
                        strPower = strLogReading
                        lblPower.Text = strPower
                        lblPower.ForeColor = Color.Black
                        strColor = "Black"
                    End If
                    If strLogReading <> "" Then
                        'write entry to log file
                        If strColor = "Green" And blnDontSaveGreenValues = True Then
                            ' Green readings are left out of the file when blnDontSaveGreenValues
                            ' is set, but they still play sounds and reach the top-ten table.
                            blnDontSaveRecord = True
                        Else
                            blnDontSaveRecord = False
                        End If
                        If blnDontSaveRecord = False Then
                            ' The format code picks which power column or columns are written:
                            ' raw, converted through MakeNumberNormal, or both.
                            Select Case strNumberFormat
                                Case "S"
                                    objLogWriterTextFile.Write(MakeNowSameSize(Me.DateTimePicker1.Value) & "   " & strPower & "   " & MakeFrequencySameSize(lblFrequency.Text) & "   " & MakeColorNameSameSize(strColor))
                                Case "D"
                                    objLogWriterTextFile.Write(MakeNowSameSize(Me.DateTimePicker1.Value) & "   " & MakeNumberNormal(strPower) & "   " & MakeFrequencySameSize(lblFrequency.Text) & "   " & MakeColorNameSameSize(strColor))
                                Case "SD"
                                    objLogWriterTextFile.Write(MakeNowSameSize(Me.DateTimePicker1.Value) & "   " & strPower & "   " & MakeNumberNormal(strPower) & "   " & MakeFrequencySameSize(lblFrequency.Text) & "   " & MakeColorNameSameSize(strColor))
                            End Select
                        End If
                        ' Sound1 plays when the reading's colour name equals the configured
                        ' action, unless that action is "Off".
                        If strSound1_Action <> "Off" Then
                            If strColor = strSound1_Action Then
                                PlaySound1()
                            End If
                        End If
                        blnTagWritten = False
                        ' Sound2 plays whenever the trigger value lies in the window, and the tag
                        ' is written only if the record is being saved.
                        If dblSound2Action >= dblLowEnd And dblSound2Action <= dblHighEnd Then
                            PlaySound2()
                            If blnDontSaveRecord = False Then
                                objLogWriterTextFile.Write("   " & strSound2_Action_Tag)
                                blnTagWritten = True
                            End If
                        End If
                        ' When no tag was written, spaces of the tag's length are written so later
                        ' columns stay aligned. An empty tag gets 5 spaces.
                        If blnTagWritten = False Then
                            If blnDontSaveRecord = False Then
                                intLabelWidth = Len(strSound2_Action_Tag)
                                If intLabelWidth = 0 Then
                                    intLabelWidth = 5
                                End If
                                objLogWriterTextFile.Write("   " & StrDup(intLabelWidth, " "))
                            End If
                        End If
                        If blnDontSaveRecord = False Then
                            objLogWriterTextFile.Write(vbNewLine)
                        End If
                        'adjust topten values if needed
                        TopTenPowerLevels(strPower, lblFrequency.Text)
                    End If
                End If
            Loop
            ' Both streams are closed on success. The Catch closes whichever of them were opened
            ' before the failure.
            objLogReaderTextFile.Close()
            objLogWriterTextFile.Close()
            MsgBox("Data added to log file.", MsgBoxStyle.Information, "Import Terminal File")
        Catch ex As Exception
            If objLogReaderTextFile IsNot Nothing Then objLogReaderTextFile.Close()
            If objLogWriterTextFile IsNot Nothing Then objLogWriterTextFile.Close()
            ' Let the user know what went wrong.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Import Terminal File")
        End Try
    End Sub

    ''' <summary>
    ''' dblTopPowers is kept in descending order, index 0 highest. A new value must beat index 9. A
    ''' value equal to an existing entry is ignored. Insertion shifts the lower entries down and
    ''' drops the old index 9.
    ''' </summary>
    Private Sub TopTenPowerLevels(ByVal strPowerLevel As String, ByVal strFrequency As String)
        Dim x, y As Integer

        ' For example, with entries 9,8,…,0 a value of 5.5 exceeds index 9 (0). It is first found
        ' greater at index 4, so indexes 4–8 shift to 5–9 and 5.5 is placed at 4.
        If Val(strPowerLevel) > dblTopPowers(9) Then
            ' Only indexes 0–8 are checked for duplicates, because a value greater than index 9
            ' cannot equal it.
            For x = 0 To 8
                If Val(strPowerLevel) = dblTopPowers(x) Then
                    Exit Sub
                End If
            Next
            For x = 0 To 9
                If Val(strPowerLevel) > dblTopPowers(x) Then
                    If x < 9 Then
                        ' Shifting runs from the bottom up so each entry is copied before it is
                        ' overwritten. The old index 9 is lost.
                        For y = 9 To (x + 1) Step -1
                            dblTopPowers(y) = dblTopPowers(y - 1)
                            strTopPowers(y) = strTopPowers(y - 1)
                        Next
                    End If
                    dblTopPowers(x) = Val(strPowerLevel)
                    ' The text entry pairs the frequency with the picker's current time, which is
                    ' the time parsed from the line being processed.
                    strTopPowers(x) = strFrequency & "     " & DateTimePicker1.Value
                    Exit Sub
                End If
            Next
        End If
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        ' An import runs only after a file has been accepted in the dialog.
        If strImportFilename <> "" Then
            ImportAndProcessTerminalFile()
        End If
    End Sub

End Class
