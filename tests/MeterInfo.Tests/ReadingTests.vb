Imports System.Drawing
Imports MeterInfo

''' <summary>
''' Tests of live reading from a meter port: log lines, colors, the top-powers ranking, download
''' limits, markers and autostart.
''' </summary>
Public Class ReadingTests

    ''' <summary>The columns of a reading line after the 22-character date.</summary>
    Public Shared Function Columns(ByVal strPower As String, ByVal strFrequency As String, ByVal strColor As String, ByVal strTag As String) As String
        ' Callers pad power to 8 characters, color to 6 and tag to 5; for example ".0015   ",
        ' "2450", "Green ", "Wi-Fi" give "   .0015      2450   Green    Wi-Fi".
        Return "   " & strPower & "   " & strFrequency & "   " & strColor & "   " & strTag
    End Function

    ''' <summary>
    ''' Opens the stand-in's port and clicks Close once the reading with this frequency shows;
    ''' actReading runs as each reading shows.
    ''' </summary>
    Public Shared Sub RunSession(ByVal frm As frmMain, ByVal meter As StandIn, ByVal strLastFrequency As String, Optional ByVal actReading As Action = Nothing)
        frm.lstComPorts.SelectedItem = meter.Port
        ' RunSession returns only when the Open click does, and callers assert right after, so
        ' Close is clicked from this handler once the last frequency shows.
        AddHandler frm.lblFrequency.TextChanged, Sub()
                                                     If actReading IsNot Nothing Then actReading()
                                                     If frm.lblFrequency.Text.StartsWith(strLastFrequency) Then frm.btnCloseComPort.PerformClick()
                                                 End Sub
        frm.btnOpenComPort.PerformClick()
    End Sub

    <Fact>
    Public Sub LiveReading_ShowsColorsLogsAndRanks()
        RunUi(Sub()
                  Using meter As New StandIn({"1.5E-03,2450", "5.5E+00,2300", "2.5E+01,2401", "3.0E+01,2999"})
                      Dim frm = StartMain()
                      Dim lstColors As New List(Of Color)
                      RunSession(frm, meter, "2999", Sub() lstColors.Add(frm.lblPower.ForeColor))

                      Dim strLog = File.ReadAllLines(LogFile)
                      ' The date column is 22 characters, so " - Start" begins at index 22 and
                      ' readings are compared from there.
                      Assert.Equal(22, strLog(0).IndexOf(" - Start"))
                      Assert.Equal({Columns(".0015   ", "2450", "Green ", "Wi-Fi"), Columns("5.5     ", "2300", "Yellow", "     "),
                                    Columns("25      ", "2401", "Red   ", "Wi-Fi"), Columns("30      ", "2999", "Red   ", "     ")},
                                   strLog.Skip(1).Select(Function(s) s.Substring(22)))
                      ' Colors follow the defaults: .0015 green, 5.5 yellow, 25 and 30 red. 2450
                      ' and 2401 fall in 2448 ± 47 and get Wi-Fi; 2300 and 2999 do not.
                      Assert.Equal({Color.Green, Color.Yellow, Color.Red, Color.Red}, lstColors)
                      Assert.Equal("30      ", frm.lblPower.Text)
                      ' Ten ranked places, highest first, with -1 where no reading is.
                      ' strTopPowers uses the same order, so place 0 is 2999 and place 3 is 2450.
                      Assert.Equal({30, 25, 5.5, 0.0015, -1, -1, -1, -1, -1, -1}, dblTopPowers.Take(10))
                      Assert.StartsWith("2999", strTopPowers(0))
                      Assert.StartsWith("2450", strTopPowers(3))
                      Assert.True(frm.btnOpenComPort.Enabled)
                      Assert.True(frm.Timer1.Enabled)
                      Assert.Empty(Messages)
                  End Using
              End Sub)
    End Sub

    <Fact>
    Public Sub OpenComPort_WithTheLogFolderGoneSaysSoAndCanOpenAgain()
        RunUi(Sub()
                  Using meter As New StandIn({"1.5E-03,2450"})
                      Dim frm = StartMain()
                      ' A log path in a folder that doesn't exist must give one message and leave
                      ' the port openable again.
                      strLogFileLocation = Path.Combine(Home, "gone", "Meter Info.txt")
                      frm.lstComPorts.SelectedItem = meter.Port
                      frm.btnOpenComPort.PerformClick()

                      Assert.Single(Messages)
                      Assert.True(frm.btnOpenComPort.Enabled)
                      Assert.True(frm.Timer1.Enabled)
                  End Using
              End Sub)
    End Sub

    <Fact>
    Public Sub Download_StopsAfter1025Lines()
        RunUi(Sub()
                  ' Of 1100 readings only 1025 are logged: 1026 lines counting Start, then the
                  ' completion message.
                  Using meter As New StandIn(Enumerable.Repeat("1.0E-01,2400", 1100), "0")
                      Dim frm = StartMain()
                      frm.chkDownloadFromMeter.Checked = True
                      frm.lstComPorts.SelectedItem = meter.Port
                      frm.btnOpenComPort.PerformClick()

                      Assert.Equal({"Download from meter complete."}, Messages)
                      Assert.Equal(1026, File.ReadAllLines(LogFile).Length)
                  End Using
              End Sub)
    End Sub

    <Fact>
    Public Sub Marker_LandsBetweenReadingsOrAtOnce()
        RunUi(Sub()
                  Using meter As New StandIn({"1.0E-01,2001", "1.0E-01,2002", "1.0E-01,2003"})
                      Dim frm = StartMain()
                      Dim blnPopup As Boolean
                      AddHandler MeterInfo.My.MyProject.Forms.frmPopup.Shown, Sub() blnPopup = True
                      ' The marker is asked for as 2001 shows, so it must be written after that
                      ' reading and before 2002: Start, 2001, Marker, 2002 and 2003 make 5 lines.
                      RunSession(frm, meter, "2003", Sub()
                                                         If frm.lblFrequency.Text.StartsWith("2001") Then frm.InsertMarkerIntoLogFileToolStripMenuItem.PerformClick()
                                                     End Sub)

                      Dim strLog = File.ReadAllLines(LogFile)
                      Assert.Equal(5, strLog.Length)
                      Assert.Contains("2001", strLog(1))
                      Assert.EndsWith(" - Marker", strLog(2))
                      Assert.Contains("2002", strLog(3))
                      ' Inserting a marker must also show frmPopup.
                      Assert.True(blnPopup)

                      ' Outside a session the marker is appended at once.
                      frm.InsertMarkerIntoLogFileToolStripMenuItem.PerformClick()
                      Assert.EndsWith(" - Marker", File.ReadAllLines(LogFile).Last)
                  End Using
              End Sub)
    End Sub

    <Fact>
    Public Sub Autostart_OpensTheSavedPort()
        Using meter As New StandIn(Enumerable.Repeat("1.0E-01,2400", 300), "0.005")
            ' Not run through RunUi: settings are cleared and the ComPort key written before the
            ' program is started as its own process.
            ClearSettingsAndFiles()
            Using key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Telvelia.com\Meter Info\ComPort")
                key.SetValue("Port", meter.Port)
                key.Flush()
            End Using
            ' The built program, run as a user runs it; the log shows once it has written a few KB.
            Dim prc = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MeterInfo.exe") & """ autostart") With {.UseShellExecute = False})
            Dim dteEnd As Date = Now.AddSeconds(30)
            ' AndAlso binds before Or, so the wait ends once the log has content or after 30 s.
            Do Until File.Exists(LogFile) AndAlso New FileInfo(LogFile).Length > 0 Or Now > dteEnd
                Threading.Thread.Sleep(200)
            Loop
            ' The process is killed before the log is read, and the log must then hold the Start
            ' line and a line with 2400.
            prc.Kill()
            Assert.Contains(" - Start", File.ReadAllText(LogFile))
            Assert.Contains("2400", File.ReadAllText(LogFile))
        End Using
    End Sub

End Class
