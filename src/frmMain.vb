''' <summary>
''' Reads "power,frequency" lines from a meter on a serial port, shows each reading in colour,
''' appends fixed-column records to a text log, plays sounds and keeps a top-ten list. frmMain_Load
''' restores settings from the registry and fills the port and baud lists, then runs
''' CheckRegistration. It starts either Timer1, which refreshes the port list, or Timer2, which
''' starts a session on its own in autostart mode. The open button or Timer2 calls
''' ConnectAndDisplayData, which loops on the UI thread until blnContinue is cleared. The close
''' button, several menu items, FormClosing or an error can clear it, and they are only handled
''' during the loop's DoEvents calls. Settings such as strNumberFormat, blnDontSaveGreenValues and
''' the top-ten arrays are shared with the rest of the program, and port and baud are saved back
''' when the form closes.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' Keeps the read loop going; it is set True just before ConnectAndDisplayData is called and
    ''' cleared by the close button, several menu items, form closing, the end of a meter download
    ''' or an exception.
    ''' </summary>
    Dim blnContinue As Boolean
    ''' <summary>
    ''' Set by the marker menu while a session runs, so the loop writes the marker through its own
    ''' open writer after the current record and then resets it.
    ''' </summary>
    Dim blnInsertMarker As Boolean
    ''' <summary>
    ''' Stops both sounds but not logging or the top-ten update; it is not saved, and frmMain_Load
    ''' sets it back to False.
    ''' </summary>
    Dim blnMute As Boolean
    ''' <summary>
    ''' Loaded from the registry in frmMain_Load and written back in FormClosing, together with
    ''' strBaud.
    ''' </summary>
    Dim strPort As String
    Dim strBaud As String

    Private Sub btnOpenComPort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenComPort.Click

        ' An empty port list makes the click do nothing, with no message.
        If lstComPorts.Items.Count > 0 Then
            If lstComPorts.SelectedIndex <> -1 Then
                ' Port-list polling stops for the session; ConnectAndDisplayData turns Timer1 back
                ' on when it returns, normally or through its Catch.
                Timer1.Enabled = False
                btnOpenComPort.Enabled = False
                ' Blank labels let tmrComPortTimeout_Tick tell that no reading has arrived yet.
                lblPower.Text = ""
                lblFrequency.Text = ""
                ' Drops a marker request left over from an earlier session.
                blnInsertMarker = False
                blnContinue = True
                ' This handler does not return until the read loop ends.
                ConnectAndDisplayData()
            Else
                MsgBox("Please select COM port.", MsgBoxStyle.Information, "Open COM Port")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs one read session: opens the selected port at the selected baud rate, then reads a line,
    ''' updates the labels and colour, writes a log record, plays sounds and updates the top ten,
    ''' until blnContinue is False. Any exception, including a read timeout, ends the session
    ''' through the Catch, which shows the message and resets the buttons and timers.
    ''' </summary>
    Private Sub ConnectAndDisplayData()

        Dim strPowerTotal As String
        Dim intCount As Integer
        Dim intComma As Integer
        Dim strPowerLevel As String
        Dim strColor As String
        Dim dblLowEnd As Double
        Dim dblHighEnd As Double
        Dim dblSound2Action As Double
        Dim intLabelWidth As Integer
        Dim blnTagWritten As Boolean
        Dim blnDontSaveRecord As Boolean

        ' Declared outside the Try so the Catch can close the log writer if the port fails to open
        ' or a read fails.
        Dim fs As System.IO.StreamWriter = Nothing

        Try
            ' The log is opened before the port, and AppendText creates the file if it is missing.
            fs = System.IO.File.AppendText(strLogFileLocation)
            intCount = 0
            ' Target frequency for sound 2; Val returns 0 for text that is not numeric.
            dblSound2Action = Val(strSound2_Action)
            lblTimeout.Visible = True
            ' Shows the timeout notice until tmrComPortTimeout_Tick sees the first reading.
            tmrComPortTimeout.Enabled = True
            ' Using disposes the port even when ReadLine throws and control jumps to the Catch.
            Using sp As IO.Ports.SerialPort = My.Computer.Ports.OpenSerialPort(lstComPorts.SelectedItem, lstBaudRate.SelectedItem)
                If chkDownloadFromMeter.Checked Then
                    ' In download mode the short timeout ends the session about 5 seconds after
                    ' the meter stops sending: ReadLine throws TimeoutException, which goes to the
                    ' Catch.
                    sp.ReadTimeout = 5000
                    lblTimeout.Text = "COM port timeout is 5 seconds."
                Else
                    sp.ReadTimeout = 60000
                    lblTimeout.Text = "COM port timeout is 1 minute."
                End If
                ' Lets the cleared labels and timeout text repaint before the first blocking
                ' ReadLine.
                Application.DoEvents()
                ' Marks the start of each session in the log.
                fs.WriteLine(MakeNowSameSize(Now) & " - " & "Start")
                Do While blnContinue
                    ' Blocks until a full line arrives or ReadTimeout passes; while it waits, no
                    ' clicks are handled.
                    strPowerTotal = sp.ReadLine
                    If chkDownloadFromMeter.Checked Then
                        ' Counts every line read in download mode, including blank ones.
                        intCount = intCount + 1
                    End If
                    ' InStr is 1-based and returns 0 when there is no comma. Example:
                    ' "1.2E-3,2450" gives 7, so power is "1.2E-3" and frequency is "2450".
                    intComma = InStr(strPowerTotal, ",")
                    If intComma > 0 Then
                        strPowerLevel = Mid(strPowerTotal, 1, intComma - 1)
                        If strNumberFormat = "D" Then
                            ' Only "D" format shows the normalised number on screen; "S" and "SD"
                            ' show the raw text.
                            lblPower.Text = MakeNumberNormal(strPowerLevel)
                        Else
                            lblPower.Text = strPowerLevel
                        End If
                        ' Val also reads exponent notation, so "1.2E-3" is compared as 0.0012. A
                        ' colour name not listed below leaves the previous ForeColor.
                        strColor = DetermineColor(Val(strPowerLevel))
                        Select Case strColor
                            Case "Green"
                                lblPower.ForeColor = System.Drawing.Color.Green
                            Case "Yellow"
                                lblPower.ForeColor = System.Drawing.Color.Yellow
                            Case "Red"
                                lblPower.ForeColor = System.Drawing.Color.Red
                        End Select
                        ' Frequency is everything after the first comma.
                        lblFrequency.Text = Mid(strPowerTotal, intComma + 1)
                        ' The sound-2 window is frequency ± variation. With the defaults (target
                        ' 2448, variation 47), a reading at 2420 gives 2373 to 2467, which
                        ' contains 2448, so sound 2 fires.
                        dblLowEnd = Val(lblFrequency.Text) - Val(strSound2_Action_Var)
                        dblHighEnd = Val(lblFrequency.Text) + Val(strSound2_Action_Var)
                    Else
                        ' A line with no comma is treated as power only. The frequency label and
                        ' the sound-2 window keep the values from the last comma line, or blank
                        ' and 0 before any comma line has arrived.
                        strPowerLevel = strPowerTotal
                        lblPower.Text = strPowerLevel
                        lblPower.ForeColor = System.Drawing.Color.Black
                        strColor = "Black"
                    End If

                    ' Blank lines skip logging, sounds and the top ten, but still reach the marker
                    ' check, DoEvents and the download count.
                    If strPowerTotal <> "" Then

                        ' With the setting on, a green reading skips the whole log line, including
                        ' tag, GPS and newline, but still sounds and counts for the top ten.
                        If strColor = "Green" And blnDontSaveGreenValues Then
                            blnDontSaveRecord = True
                        Else
                            blnDontSaveRecord = False
                        End If

                        If Not blnDontSaveRecord Then
                            ' "S" writes the raw power, "D" the normalised one, and "SD" both
                            ' columns. Any other value writes no record body, but the tag, GPS
                            ' data and newline below are still written.
                            Select Case strNumberFormat
                                Case "S"
                                    ' Fields are separated by three spaces and padded by the
                                    ' SameSize helpers, so columns keep fixed positions;
                                    ' AddCommasToLogFileToolStripMenuItem_Click relies on those
                                    ' positions.
                                    fs.Write(MakeNowSameSize(Now) & "   " & strPowerLevel & "   " & MakeFrequencySameSize(lblFrequency.Text) & "   " & MakeColorNameSameSize(strColor))
                                Case "D"
                                    fs.Write(MakeNowSameSize(Now) & "   " & MakeNumberNormal(strPowerLevel) & "   " & MakeFrequencySameSize(lblFrequency.Text) & "   " & MakeColorNameSameSize(strColor))
                                Case "SD"
                                    fs.Write(MakeNowSameSize(Now) & "   " & strPowerLevel & "   " & MakeNumberNormal(strPowerLevel) & "   " & MakeFrequencySameSize(lblFrequency.Text) & "   " & MakeColorNameSameSize(strColor))
                            End Select
                        End If

                        ' "Off" turns sound 1 off; any other value is matched against the colour
                        ' name, including "Black" for lines without a comma.
                        If strSound1_Action <> "Off" Then
                            If strColor = strSound1_Action And Not blnMute Then
                                PlaySound1()
                            End If
                        End If

                        ' Reset for every line, so padding is written whenever the tag was not.
                        blnTagWritten = False
                        ' Bounds are inclusive, so a target exactly at either end of the window
                        ' still triggers.
                        If dblSound2Action >= dblLowEnd And dblSound2Action <= dblHighEnd Then
                            If Not blnMute Then
                                PlaySound2()
                            End If
                            If Not blnDontSaveRecord Then
                                fs.Write("   " & strSound2_Action_Tag)
                                blnTagWritten = True
                            End If
                        End If

                        ' Writes spaces as wide as the tag so the GPS column lines up. Example:
                        ' tag "Wi-Fi" gives three spaces plus five spaces; an empty tag is also
                        ' padded to five.
                        If Not blnTagWritten Then
                            If Not blnDontSaveRecord Then
                                intLabelWidth = Len(strSound2_Action_Tag)
                                If intLabelWidth = 0 Then
                                    intLabelWidth = 5
                                End If
                                fs.Write("   " & StrDup(intLabelWidth, " "))
                            End If
                        End If

                        ' strCoordinate1 and strCoordinate2 are shared values; this code only
                        ' copies them into the record.
                        If blnGetGPSdata And Not blnDontSaveRecord Then
                            fs.Write("   " & strCoordinate1 & " " & strCoordinate2)
                        End If

                        If Not blnDontSaveRecord Then
                            fs.Write(vbNewLine)
                        End If

                        ' Runs for every non-blank line, including green lines that were not
                        ' logged and lines without a comma.
                        TopTenPowerLevels(strPowerLevel, lblFrequency.Text)

                    End If

                    ' Checked after the record is complete, so a marker never splits a record
                    ' line.
                    If blnInsertMarker Then
                        fs.WriteLine(MakeNowSameSize(Now) & " - " & "Marker")
                        blnInsertMarker = False
                        ' Shown non-modally so the loop keeps running.
                        frmPopup.Show()
                    End If

                    ' Close and menu clicks are processed here; without this call blnContinue
                    ' could not be cleared and the window would not respond. A click made during
                    ' ReadLine only takes effect once that read returns.
                    Application.DoEvents()

                    If chkDownloadFromMeter.Checked Then
                        ' The count is tested after the line is processed, so the 1025th line is
                        ' logged before the download stops.
                        If intCount = 1025 Then
                            blnContinue = False
                            MsgBox("Download from meter complete.", MsgBoxStyle.Information, "Download From Meter")
                        End If
                    End If

                Loop
                sp.Close()
                fs.Close()
            End Using
            ' Restores the controls so another session can be started.
            btnOpenComPort.Enabled = True
            Timer1.Enabled = True
        Catch ex As Exception
            ' Covers a failed port open, a read timeout and file errors, and leaves the form in
            ' the same state as a normal end.
            tmrComPortTimeout.Enabled = False
            lblTimeout.Visible = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Open COM Port")
            ' With the flag cleared, a later marker request writes straight to the file instead of
            ' waiting for the loop.
            blnContinue = False
            btnOpenComPort.Enabled = True
            Timer1.Enabled = True
            If fs IsNot Nothing Then fs.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Keeps dblTopPowers in descending order with index 0 the strongest, and strTopPowers parallel
    ''' to it. Empty slots hold -1 from frmMain_Load. Example: [50,40,30,-1,...] plus 35 gives
    ''' [50,40,35,30,...], and the old tenth entry drops off.
    ''' </summary>
    Private Sub TopTenPowerLevels(ByVal strPowerLevel As String, ByVal strFrequency As String)

        Dim intArrayNumber As Integer
        Dim intShiftDown As Integer

        ' Only a value strictly greater than the tenth entry is considered, so a tie with the
        ' tenth, or any value not above -1 in an unused slot, is ignored.
        If Val(strPowerLevel) > dblTopPowers(9) Then

            'If value is not already in list, see if is top ten and put in correct place
            For intArrayNumber = 0 To 8
                ' A value equal to an existing entry is dropped, so each level appears only once.
                ' Slot 9 does not need checking because the value already exceeds it.
                If Val(strPowerLevel) = dblTopPowers(intArrayNumber) Then
                    Exit Sub
                End If
            Next

            ' The first slot holding a smaller value is the insertion point; one always exists
            ' because the value is above slot 9.
            For intArrayNumber = 0 To 9
                If Val(strPowerLevel) > dblTopPowers(intArrayNumber) Then
                    If intArrayNumber < 9 Then
                        'Shift values down
                        For intShiftDown = 9 To intArrayNumber + 1 Step -1
                            dblTopPowers(intShiftDown) = dblTopPowers(intShiftDown - 1)
                            strTopPowers(intShiftDown) = strTopPowers(intShiftDown - 1)
                        Next
                    End If
                    'Add in new value
                    dblTopPowers(intArrayNumber) = Val(strPowerLevel)
                    ' Stores frequency and time as display text; Now is converted using the
                    ' current culture.
                    strTopPowers(intArrayNumber) = strFrequency & "     " & Now
                    Exit For
                End If
            Next

        End If

    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Closes the non-modal GPS and top-ten windows together with the main form.
        frmGPS.Close()
        frmTopPowers.Close()

        ' A running read loop sees this at its next check and closes the port and log.
        blnContinue = False

        ' If ports exist but none is selected, the value loaded at startup is saved again; an
        ' empty list saves an empty port.
        If lstComPorts.Items.Count > 0 Then
            If lstComPorts.SelectedIndex <> -1 Then
                strPort = lstComPorts.SelectedItem
            End If
        Else
            strPort = ""
        End If

        strBaud = lstBaudRate.SelectedItem

        Try
            ' Stored per user under HKEY_CURRENT_USER, and read back by frmMain_Load.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & "Telvelia.com\Meter Info\ComPort", "Port", strPort)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & "Telvelia.com\Meter Info\ComPort", "Baud", strBaud)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Save Settings")
        End Try

    End Sub

    ''' <summary>
    ''' Order matters: reset the state, fill the lists, read the registry, fill in blank defaults,
    ''' sync the menu checks, reselect the saved port and baud, start a timer, and finally check
    ''' registration, which may close the form.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim strComPort As String
        Dim idx As Int32
        Dim intArrayNumber As Integer


        ' GPS capture is off at the start of every run.
        blnGetGPSdata = False
        blnMute = False

        'Initialize top powers
        For intArrayNumber = 0 To 9
            dblTopPowers(intArrayNumber) = -1
            strTopPowers(intArrayNumber) = ""
        Next

        lstComPorts.Items.Clear()
        ' The first port is selected by default, and replaced below if the saved port is present.
        For Each strComPort In My.Computer.Ports.SerialPortNames
            lstComPorts.Items.Add(strComPort)
        Next
        If lstComPorts.Items.Count > 0 Then
            lstComPorts.SelectedIndex = 0
        End If

        lstBaudRate.Items.Clear()
        ' Fixed list; a saved baud rate is selected only if it matches one of these strings
        ' exactly.
        lstBaudRate.Items.Add("300")
        lstBaudRate.Items.Add("600")
        lstBaudRate.Items.Add("1200")
        lstBaudRate.Items.Add("2400")
        lstBaudRate.Items.Add("4800")
        lstBaudRate.Items.Add("9600")
        lstBaudRate.Items.Add("14400")
        lstBaudRate.Items.Add("19200")
        lstBaudRate.Items.Add("38400")
        lstBaudRate.Items.Add("57600")
        lstBaudRate.Items.Add("115200")
        lstBaudRate.Items.Add("128000")

        Try
            ' GetValue returns the given default when the value is missing, but Nothing when the
            ' whole key is missing. All reads share one Try, so an exception skips the remaining
            ' reads.
            strGreenValue = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & "Telvelia.com\Meter Info\Color", "Green", "0.57")
            strYellowValue = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & "Telvelia.com\Meter Info\Color", "Yellow", "17")
            strSound1 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & "Telvelia.com\Meter Info\Sound", "Sound1", "Hand")
            strSound2 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & "Telvelia.com\Meter Info\Sound", "Sound2", "Exclamation")
            strSound1_Action = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & "Telvelia.com\Meter Info\Sound", "Sound1 Action", "Red")
            strSound2_Action = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & "Telvelia.com\Meter Info\Sound", "Sound2 Action", "2448")
            strSound2_Action_Var = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & "Telvelia.com\Meter Info\Sound", "Sound2 Action Var", "47")
            strSound2_Action_Tag = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & "Telvelia.com\Meter Info\Sound", "Sound2 Action Tag", "Wi-Fi")
            strNumberFormat = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & "Telvelia.com\Meter Info\Format", "Numbers", "D")
            strPort = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & "Telvelia.com\Meter Info\ComPort", "Port", "")
            strBaud = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & "Telvelia.com\Meter Info\ComPort", "Baud", "9600")
            strGPSport = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & "Telvelia.com\Meter Info\GPS", "Port", "")
            strGPSbaud = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & "Telvelia.com\Meter Info\GPS", "Baud", "9600")
            ' The defaults put the log and HTML files in My Documents.
            strLogFileLocation = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & "Telvelia.com\Meter Info\LogFile", "Name", My.Computer.FileSystem.CombinePath(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "Meter Info.txt"))
            strHTMLfileLocation = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & "Telvelia.com\Meter Info\HTMLFile", "Name", My.Computer.FileSystem.CombinePath(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "Meter Info.htm"))
            ' Kept as the text "True" or "False", with the opposite sense of
            ' blnDontSaveGreenValues.
            strSaveGreenValues = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & "Telvelia.com\Meter Info\LogFile", "Save Green Values", "True")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Load Settings")
        End Try

        ' In Visual Basic, Nothing compares equal to "", so these checks cover both a missing key
        ' and a blank value.
        If strGreenValue = "" Then
            strGreenValue = "0.57"
        End If
        If strYellowValue = "" Then
            strYellowValue = "17"
        End If
        If strSaveGreenValues = "" Then
            strSaveGreenValues = "True"
        End If
        If strSound1_Action = "" Then
            strSound1_Action = "Red"
        End If
        If strSound2_Action = "" Then
            strSound2_Action = "2448"
        End If
        If strSound2_Action_Var = "" Then
            strSound2_Action_Var = "47"
        End If
        If strSound2_Action_Tag = "" Then
            strSound2_Action_Tag = "Wi-Fi"
        End If
        If strNumberFormat = "" Then
            strNumberFormat = "D"
        End If
        ' An unrecognised format leaves all three notation items unchecked.
        Select Case strNumberFormat
            Case "D"
                DecimalNotationToolStripMenuItem.Checked = True
            Case "S"
                ScientificNotationToolStripMenuItem.Checked = True
            Case "SD"
                ScientificAndDecimalNotationToolStripMenuItem.Checked = True
        End Select
        If strLogFileLocation = "" Then
            strLogFileLocation = My.Computer.FileSystem.CombinePath(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "Meter Info.txt")
        End If
        If strHTMLfileLocation = "" Then
            strHTMLfileLocation = My.Computer.FileSystem.CombinePath(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "Meter Info.htm")
        End If

        ' Any text other than exactly "True" turns off saving of green readings.
        If strSaveGreenValues = "True" Then
            blnDontSaveGreenValues = False
            DontSaveGreenValuesToolStripMenuItem.Checked = False
        Else
            blnDontSaveGreenValues = True
            DontSaveGreenValuesToolStripMenuItem.Checked = True
        End If

        ' The saved port is selected only if it is currently present; otherwise the first port
        ' stays selected.
        If strPort <> "" Then
            '1-Check to make sure it exists, it might be saved and since disconnected from PC
            '2-Select port
            For idx = 0 To lstComPorts.Items.Count - 1
                If strPort = lstComPorts.Items(idx) Then
                    lstComPorts.SelectedIndex = idx
                End If
            Next
        End If
        If strBaud = "" Then
            strBaud = "9600"
        End If
        '1-Check to make sure it exists, it might be saved and since disconnected from PC
        '2-Select baud
        For idx = 0 To lstBaudRate.Items.Count - 1
            If strBaud = lstBaudRate.Items(idx) Then
                lstBaudRate.SelectedIndex = idx
            End If
        Next

        ' Polls the port names so the list follows devices being plugged in or removed.
        Timer1.Enabled = True

        ' The "autostart" argument (case-sensitive) replaces polling with Timer2, which opens the
        ' port on its first tick using the selections made above.
        For Each s As String In My.Application.CommandLineArgs
            If s = "autostart" Then
                Timer1.Enabled = False
                Timer2.Enabled = True
                Exit For
            End If
        Next

        ' Runs last because it may show the registration dialog and close the form.
        CheckRegistration()

    End Sub

    Private Sub btnCloseComPort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseComPort.Click

        ' Only clears the flag. The loop exits after its current ReadLine returns, which can take
        ' up to the timeout, and then closes the port and log.
        blnContinue = False
        btnOpenComPort.Enabled = True
        tmrComPortTimeout.Enabled = False
        lblTimeout.Visible = False

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click

        Me.Close()

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Dim strComPort As String

        ' The hidden second list is used only to compare the port count. A port swapped for
        ' another keeps the same count and does not trigger a rebuild, and a rebuild clears the
        ' current selection.
        lstComPorts2.Items.Clear()
        For Each strComPort In My.Computer.Ports.SerialPortNames
            lstComPorts2.Items.Add(strComPort)
        Next
        If lstComPorts.Items.Count <> lstComPorts2.Items.Count Then
            lstComPorts.Items.Clear()
            For Each strComPort In My.Computer.Ports.SerialPortNames
                lstComPorts.Items.Add(strComPort)
            Next
        End If

    End Sub

    Private Sub LogFileLocationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogFileLocationToolStripMenuItem.Click

        ' Stops any session before the location can change, so the next session opens the new
        ' path.
        blnContinue = False
        btnOpenComPort.Enabled = True
        frmLogLocation.ShowDialog()

    End Sub

    ''' <summary>
    ''' An empty key starts a trial by storing the hash of the date ten days ahead. A stored key
    ''' equal to the constant counts as registered. Any other key must equal the hash of today or
    ''' one of the next ten days; if none matches, the registration dialog decides whether the
    ''' program closes.
    ''' </summary>
    Private Sub CheckRegistration()

        Dim dtToday As Date
        Dim dtDay As Date
        Dim strRegisteredKey As String
        Dim intRegisteredKey As Integer
        Dim intLoop As Integer
        Dim blnRegistrationIsValid As Boolean

        blnChangeFormTitle = False
        strRegisteredKey = ""

        Try
            ' Read errors are ignored, which leaves the key empty and starts a trial.
            strRegisteredKey = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & "Telvelia.com\Meter Info\Registration", "Key", "")
        Catch ex As Exception
        End Try

        If strRegisteredKey = "" Then
            'No registration
            'Give user 10 days free trial
            Try
                'End of free trial
                dtToday = DateAdd(DateInterval.Day, 10, Today)
                'Compare to RegisteredKey
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & "Telvelia.com\Meter Info\Registration", "Key", dtToday.GetHashCode.ToString)
                'Change menu
                RegisteredToolStripMenuItem.Text = "Register / Buy Now"
            Catch ex As Exception
            End Try
        Else
            'Assume it's just a hidden date for now
            blnRegistrationIsValid = False
            ' The stored text is turned into an integer before it is compared.
            intRegisteredKey = Int(strRegisteredKey)
            If intRegisteredKey = "2066794121" Then
                'Registered
                RegisteredToolStripMenuItem.Text = "Registered"
                RegisteredToolStripMenuItem.Checked = True
            Else
                'It's part of the trial
                RegisteredToolStripMenuItem.Text = "Register / Buy Now"
                ' Example: on a first run on day D, hash(D+10) is stored. On day D+3 the loop
                ' reaches D+10 at intLoop 7. On day D+10 this line matches. On day D+11 none of
                ' D+12 to D+21 match, so the trial has ended.
                If intRegisteredKey = Today.GetHashCode Then
                    'Any day on trial is not being checked, program is just being opened
                    blnRegistrationIsValid = True
                Else
                    For intLoop = 1 To 10
                        dtDay = DateAdd(DateInterval.Day, intLoop, Today)
                        If intRegisteredKey = dtDay.GetHashCode Then
                            blnRegistrationIsValid = True
                            Exit For
                        End If
                    Next
                End If
                If Not blnRegistrationIsValid Then
                    'No longer valid, must register
                    frmRegisterNow.ShowDialog()
                    ' The dialog's result is read from bytRegistrationIsValid once it closes: 0
                    ' closes the program, 1 marks it registered, and any other value keeps the
                    ' trial menu text.
                    If bytRegistrationIsValid = 0 Then
                        ' Both timers stop first so that neither polling nor autostart runs while
                        ' the form closes.
                        Timer1.Enabled = False
                        Timer2.Enabled = False
                        Me.Close()
                    ElseIf bytRegistrationIsValid = 1 Then
                        'Registered
                        RegisteredToolStripMenuItem.Text = "Registered"
                        RegisteredToolStripMenuItem.Checked = True
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub RegisteredToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegisteredToolStripMenuItem.Click

        ' The menu text decides the action; clicking it once it shows "Registered" does nothing.
        If RegisteredToolStripMenuItem.Text = "Register / Buy Now" Then
            ' Set True only on this path; CheckRegistration sets it to False at startup.
            blnChangeFormTitle = True
            frmRegisterNow.ShowDialog()
            If bytRegistrationIsValid = 1 Then
                'Registered
                RegisteredToolStripMenuItem.Text = "Registered"
                RegisteredToolStripMenuItem.Checked = True
            End If
        End If

    End Sub

    Private Sub ViewLogFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewLogFileToolStripMenuItem.Click

        Try
            ' Stops any session before Process.Start opens the log with its associated program.
            blnContinue = False
            btnOpenComPort.Enabled = True
            System.Diagnostics.Process.Start(strLogFileLocation)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "View Log File")
        End Try

    End Sub

    Private Sub SelectSoundToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectSoundToolStripMenuItem.Click

        frmSound.ShowDialog()

    End Sub

    Private Sub ConfigureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfigureToolStripMenuItem.Click

        frmConfigureSound.ShowDialog()

    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        ' One-shot: disabling the timer first stops further ticks from re-entering during the
        ' DoEvents calls of the read loop.
        Timer2.Enabled = False
        btnOpenComPort.Enabled = False
        lblPower.Text = ""
        lblFrequency.Text = ""
        ' Unlike the open button, this does not check for a selected port or clear a pending
        ' marker request.
        blnContinue = True
        ConnectAndDisplayData()

    End Sub

    Private Sub ScientificNotationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScientificNotationToolStripMenuItem.Click

        ' The three notation items are kept mutually exclusive by hand. The new format applies
        ' from the next logged line and is saved at once.
        ScientificNotationToolStripMenuItem.Checked = True
        DecimalNotationToolStripMenuItem.Checked = False
        ScientificAndDecimalNotationToolStripMenuItem.Checked = False
        strNumberFormat = "S"
        Try
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & "Telvelia.com\Meter Info\Format", "Numbers", strNumberFormat)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Save Setting")
        End Try

    End Sub

    Private Sub DecimalNotationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DecimalNotationToolStripMenuItem.Click

        ScientificNotationToolStripMenuItem.Checked = False
        DecimalNotationToolStripMenuItem.Checked = True
        ScientificAndDecimalNotationToolStripMenuItem.Checked = False
        ' Same pattern as the other notation handlers; the value must stay "S", "D" or "SD" to
        ' match the cases in ConnectAndDisplayData.
        strNumberFormat = "D"
        Try
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & "Telvelia.com\Meter Info\Format", "Numbers", strNumberFormat)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Save Setting")
        End Try

    End Sub

    Private Sub ScientificAndDecimalNotationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScientificAndDecimalNotationToolStripMenuItem.Click

        ScientificNotationToolStripMenuItem.Checked = False
        DecimalNotationToolStripMenuItem.Checked = False
        ScientificAndDecimalNotationToolStripMenuItem.Checked = True
        strNumberFormat = "SD"
        Try
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & "Telvelia.com\Meter Info\Format", "Numbers", strNumberFormat)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Save Setting")
        End Try

    End Sub

    Private Sub ColorValuesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorValuesToolStripMenuItem.Click

        frmColorValues.ShowDialog()

    End Sub

    Private Sub DontSaveGreenValuesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DontSaveGreenValuesToolStripMenuItem.Click

        ' Flips the setting; the registry stores the opposite as "Save Green Values", which is
        ' what frmMain_Load expects.
        If blnDontSaveGreenValues Then
            blnDontSaveGreenValues = False
            DontSaveGreenValuesToolStripMenuItem.Checked = False
        Else
            blnDontSaveGreenValues = True
            DontSaveGreenValuesToolStripMenuItem.Checked = True
        End If
        Try
            If blnDontSaveGreenValues Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & "Telvelia.com\Meter Info\LogFile", "Save Green Values", "False")
            Else
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & "Telvelia.com\Meter Info\LogFile", "Save Green Values", "True")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Save Setting")
        End Try

    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click

        frmAbout.ShowDialog()

    End Sub

    ''' <summary>
    ''' Writes a comma-separated copy of the log to the chosen file. Lines that already contain a
    ''' comma are copied unchanged; other lines get commas at fixed column positions, and the spaces
    ''' after the time field are removed.
    ''' </summary>
    Private Sub AddCommasToLogFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddCommasToLogFileToolStripMenuItem.Click

        Dim strLine As String
        Dim strTotal As String
        Dim strRest As String
        Dim intComma As Integer
        Dim intSpace As Integer
        Dim intAdd As Integer
        Dim intRemove As Integer
        Dim intPointer As Integer
        Dim intLeftOver As Integer

        ' Stops any session; the button is re-enabled only if the user confirms the save dialog.
        blnContinue = False
        strTotal = ""
        SaveFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        SaveFileDialog1.FileName = "Meter Info Modified.txt"
        SaveFileDialog1.Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                Dim fs As System.IO.StreamReader = System.IO.File.OpenText(strLogFileLocation)
                Do While fs.EndOfStream <> True
                    strLine = fs.ReadLine
                    intComma = InStr(strLine, ",")
                    If intComma = 0 Then
                        ' The first colour word found picks the layout: a colour at column 44, or
                        ' none at all, uses the four-column layout, and a colour anywhere else
                        ' uses the five-column one.
                        intSpace = InStr(strLine, "Green")
                        If intSpace = 0 Then
                            intSpace = InStr(strLine, "Yellow")
                            If intSpace = 0 Then
                                intSpace = InStr(strLine, "Red")
                            End If
                        End If
                        If intSpace = 0 Or intSpace = 44 Then
                            ' Each step replaces one separator character with a comma (here at 23,
                            ' 34, 41 and 50) and keeps the line length, so the later fixed
                            ' positions stay valid.
                            strLine = Mid(strLine, 1, 22) & "," & Mid(strLine, 24)
                            strLine = Mid(strLine, 1, 33) & "," & Mid(strLine, 35)
                            strLine = Mid(strLine, 1, 40) & "," & Mid(strLine, 42)
                            strLine = Mid(strLine, 1, 49) & "," & Mid(strLine, 51)
                            intAdd = 0
                            intPointer = 0
                            If strLine.Length > 50 Then
                                'Start checking at comma
                                intAdd = CountConsecutiveSpaces(strLine, 50)
                                'Start checking at end of color value
                                intPointer = CountConsecutiveSpacesPointer(strLine, 53)
                                If intPointer > 0 Then
                                    strLine = Mid(strLine, 1, intPointer - 1) & "," & Mid(strLine, intPointer + 1)
                                Else
                                    ' With no such run, a closing comma is added instead.
                                    strLine = strLine & ","
                                End If
                            End If
                            If intPointer = 0 Then
                                ' Replace with a start position returns only the text from that
                                ' position onward, so this keeps the first 22 characters and
                                ' removes every later space.
                                strLine = Mid(strLine, 1, 22) & Replace(strLine, " ", "", 23)
                            Else
                                intRemove = intPointer + intAdd
                                ' Text from intRemove onward is split off so spaces inside the tag
                                ' and GPS text survive the space removal.
                                strRest = Mid(strLine, intRemove)
                                strLine = Mid(strLine, 1, intRemove - 1)
                                strLine = Mid(strLine, 1, 22) & Replace(strLine, " ", "", 23)
                                strLine = strLine & strRest
                            End If
                            ' Pads the line so every row has at least five commas, giving equal
                            ' field counts for a spreadsheet.
                            intLeftOver = 5 - CountCommas(strLine)
                            If intLeftOver > 0 Then
                                strLine = strLine & StrDup(intLeftOver, ",")
                            End If
                        Else
                            strLine = Mid(strLine, 1, 22) & "," & Mid(strLine, 24)
                            strLine = Mid(strLine, 1, 33) & "," & Mid(strLine, 35)
                            ' The five-column layout puts its commas at 23, 34, 43, 53 and 61,
                            ' then applies the same tail handling starting from column 64.
                            strLine = Mid(strLine, 1, 42) & "," & Mid(strLine, 44)
                            strLine = Mid(strLine, 1, 52) & "," & Mid(strLine, 54)
                            strLine = Mid(strLine, 1, 60) & "," & Mid(strLine, 62)
                            intAdd = 0
                            intPointer = 0
                            If strLine.Length > 61 Then
                                'Start checking at comma
                                intAdd = CountConsecutiveSpaces(strLine, 61)
                                'Start checking at end of color value
                                intPointer = CountConsecutiveSpacesPointer(strLine, 64)
                                If intPointer > 0 Then
                                    strLine = Mid(strLine, 1, intPointer - 1) & "," & Mid(strLine, intPointer + 1)
                                Else
                                    strLine = strLine & ","
                                End If
                            End If
                            If intPointer = 0 Then
                                strLine = Mid(strLine, 1, 22) & Replace(strLine, " ", "", 23)
                            Else
                                intRemove = intPointer + intAdd
                                strRest = Mid(strLine, intRemove)
                                strLine = Mid(strLine, 1, intRemove - 1)
                                strLine = Mid(strLine, 1, 22) & Replace(strLine, " ", "", 23)
                                strLine = strLine & strRest
                            End If
                            ' The five-column rows are padded to at least six commas.
                            intLeftOver = 6 - CountCommas(strLine)
                            If intLeftOver > 0 Then
                                strLine = strLine & StrDup(intLeftOver, ",")
                            End If
                        End If
                    End If
                    ' The whole output is built in memory and written once the reader reaches the
                    ' end of the log.
                    strTotal = strTotal & strLine.TrimStart & vbNewLine
                Loop
                fs.Close()
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, strTotal, False)
                MsgBox("Done.", MsgBoxStyle.Information, "Add Commas to Log File")
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Add Commas to Log File")
            End Try
            btnOpenComPort.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Returns the length of the longest space run from intStart that is followed by a non-space; a
    ''' trailing run is not counted. Example: "a  b   " from 1 gives 2.
    ''' </summary>
    Private Function CountConsecutiveSpaces(ByVal strA As String, ByVal intStart As Integer) As Integer

        Dim intLen As Integer
        Dim intA As Integer
        Dim intI As Integer
        Dim intEnd As Integer

        intLen = Len(strA)
        intA = 0
        intEnd = 0
        For intI = intStart To intLen
            If Mid(strA, intI, 1) = " " Then
                intA = intA + 1
            Else
                If intA > intEnd Then
                    intEnd = intA
                End If
                intA = 0
            End If
        Next

        CountConsecutiveSpaces = intEnd

    End Function

    ''' <summary>
    ''' Same scan, but it returns the 1-based start of the longest such run, keeping the earliest on
    ''' ties, and 0 if there is none. Example: "ab   c  d" from 1 gives 3.
    ''' </summary>
    Private Function CountConsecutiveSpacesPointer(ByVal strA As String, ByVal intStart As Integer) As Integer

        Dim intLen As Integer
        Dim intA As Integer
        Dim intI As Integer
        Dim intEnd As Integer
        Dim intPointer As Integer

        intLen = Len(strA)
        intA = 0
        intEnd = 0
        intPointer = 0
        For intI = intStart To intLen
            If Mid(strA, intI, 1) = " " Then
                intA = intA + 1
            Else
                If intA > intEnd Then
                    intEnd = intA
                    ' At the first non-space after a run, intI minus the run length is the
                    ' position of the run's first space.
                    intPointer = intI - intEnd
                End If
                intA = 0
            End If
        Next

        CountConsecutiveSpacesPointer = intPointer

    End Function

    ''' <summary>
    ''' Counts every comma in the string, including ones that were already in the line.
    ''' </summary>
    Private Function CountCommas(ByVal strA As String) As Integer

        Dim intI As Integer
        Dim intTotal As Integer

        intTotal = 0
        For intI = 1 To strA.Length
            If Mid(strA, intI, 1) = "," Then
                intTotal = intTotal + 1
            End If
        Next

        CountCommas = intTotal

    End Function

    Private Sub InsertMarkerIntoLogFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertMarkerIntoLogFileToolStripMenuItem.Click

        ' During a session the flag is used, so the marker goes through the loop's open writer
        ' after its next record; otherwise the log is opened here just for the marker.
        If blnContinue Then
            blnInsertMarker = True
        Else
            Try
                Dim fs As System.IO.StreamWriter = System.IO.File.AppendText(strLogFileLocation)
                fs.WriteLine(MakeNowSameSize(Now) & " - " & "Marker")
                fs.Close()
                frmPopup.Show()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Insert Marker into Log File")
            End Try
        End If

    End Sub

    Private Sub ViewHelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewHelpToolStripMenuItem.Click

        frmHelp.ShowDialog()

    End Sub

    Private Sub tmrComPortTimeout_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrComPortTimeout.Tick

        ' Hides the timeout notice once any reading has appeared; until then each tick does
        ' nothing.
        If lblPower.Text <> "" Or lblFrequency.Text <> "" Then
            tmrComPortTimeout.Enabled = False
            lblTimeout.Visible = False
        End If

    End Sub

    Private Sub DeleteLogFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteLogFileToolStripMenuItem.Click

        Try
            ' AllDialogs shows the system confirmation, and the file goes to the Recycle Bin.
            My.Computer.FileSystem.DeleteFile(strLogFileLocation, Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)
        Catch ex As Exception
            ' Cancelling in the confirmation is recognised by its message text and is not
            ' reported.
            If ex.Message <> "The operation was canceled." Then
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Delete Log File")
            End If
        End Try

    End Sub

    Private Sub GPSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GPSToolStripMenuItem.Click

        ' Non-modal; FormClosing closes this window too.
        frmGPS.Show()

    End Sub

    Private Sub GenerateHTMLFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenerateHTMLFileToolStripMenuItem.Click

        frmGenerateHTMLfile.ShowDialog()

    End Sub

    Private Sub ImportTerminalFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportTerminalFileToolStripMenuItem.Click

        ' Stops any session before the import dialog opens.
        blnContinue = False
        btnOpenComPort.Enabled = True
        frmImportTerminalFile.ShowDialog()

    End Sub

    Private Sub ViewHTMLFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewHTMLFileToolStripMenuItem.Click

        ' Checks first so a missing file gets a clear message instead of a Process.Start error.
        If Not My.Computer.FileSystem.FileExists(strHTMLfileLocation) Then
            MsgBox("File doesn't exist.", MsgBoxStyle.Exclamation, "View HTML file")
        Else
            System.Diagnostics.Process.Start(strHTMLfileLocation)
        End If

    End Sub

    Private Sub ShowTopTenPowerLevelsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowTopTenPowerLevelsToolStripMenuItem.Click

        ' Non-modal so the list can stay visible during a session.
        frmTopPowers.Show()

    End Sub

    Private Sub PortDescriptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PortDescriptionsToolStripMenuItem.Click

        frmPortDescriptions.ShowDialog()

    End Sub

    Private Sub MuteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MuteToolStripMenuItem.Click

        ' Toggles muting for the rest of the run; the setting is not saved.
        If Not (blnMute) Then
            blnMute = True
            MuteToolStripMenuItem.Checked = True
        Else
            blnMute = False
            MuteToolStripMenuItem.Checked = False
        End If

    End Sub
End Class
