Imports System.Threading
Imports MeterInfo

''' <summary>
''' Tests of frmGPS: each opens it on a StandIn's port and reads the shared position fields and
''' blnGetGPSdata.
''' </summary>
Public Class GpsTests

    ''' <summary>Opens Settings > GPS on the port and waits up to 5 s for a position.</summary>
    Private Shared Function OpenGps(ByVal frm As frmMain, ByVal strPort As String) As frmGPS
        frm.GPSToolStripMenuItem.PerformClick()
        ' The controls are reached through the My.Forms default instance, which has to be the form
        ' the menu click showed.
        Dim frmPosition = MeterInfo.My.MyProject.Forms.frmGPS
        frmPosition.lstComPorts.SelectedItem = strPort
        frmPosition.btnOpenComPort.PerformClick()
        Dim dteEnd = Now.AddSeconds(5)
        ' DoEvents lets frmGPS's timer tick and read the port. The wait ends at the first position
        ' or after 5 s, so callers must still check blnGetGPSdata.
        Do Until blnGetGPSdata Or Now > dteEnd
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        Return frmPosition
    End Function

    <Fact>
    Public Sub Gps_StandInsFixSetsThePositionUntilClosed()
        RunUi(Sub()
                  Using receiver As New StandIn("gps", "40.71278N 74.00597W")
                      Dim frm = StartMain()
                      Dim frmPosition = OpenGps(frm, receiver.Port)
                      Assert.True(blnGetGPSdata)
                      Assert.Equal({"40.71278N", "74.00597W"}, {strCoordinate1, strCoordinate2})

                      frmPosition.btnCloseComPort.PerformClick()
                      Assert.False(blnGetGPSdata)
                      Assert.Equal(receiver.Port, RegistryValue("GPS", "Port"))
                      ' No baud is picked here, so 9600 is strGPSbaud's value, either preselected
                      ' by Load or kept by ClosePort when nothing is selected.
                      Assert.Equal("9600", RegistryValue("GPS", "Baud"))
                  End Using
              End Sub)
    End Sub

    <Fact>
    Public Sub Gps_SentencesWithoutAFixOrWithABadChecksumLeaveThePosition()
        RunUi(Sub()
                  ' Only the first sentence may set the position: 4807.038 gives 48 + 7.038 / 60 =
                  ' 48.11730 and 01131.000 gives 11 + 31 / 60 = 11.51667. Quality 0 and status V
                  ' are refused, and the last GGA must fail its checksum.
                  Using receiver As New StandIn({"$GPGGA,123519,4807.038,N,01131.000,E,1,08,0.9,545.4,M,46.9,M,,*47",
                                                 "$GPGGA,123520,3000.000,S,02000.000,W,0,00,,,M,,M,,*54",
                                                 "$GPRMC,123520,V,3000.000,S,02000.000,W,,,230394,,*0C",
                                                 "$GPGGA,123520,3000.000,S,02000.000,W,1,08,0.9,545.4,M,46.9,M,,*00"}, "0.05")
                      Dim frm = StartMain()
                      OpenGps(frm, receiver.Port)
                      ' The extra 1.5 s lets the later sentences be read after the first fix ended
                      ' OpenGps's wait.
                      Dim dteEnd = Now.AddSeconds(1.5)
                      Do Until Now > dteEnd
                          Application.DoEvents()
                          Thread.Sleep(20)
                      Loop
                      Assert.True(blnGetGPSdata)
                      Assert.Equal({"48.11730N", "11.51667E"}, {strCoordinate1, strCoordinate2})
                  End Using
              End Sub)
    End Sub

    <Fact>
    Public Sub Gps_PositionGoesIntoTheLogAndTheCommaFile()
        RunUi(Sub()
                  Using receiver As New StandIn("gps", "40.71278N 74.00597W"), meter As New StandIn({"1.0E-01,2300", "2.0E+01,2450"})
                      Dim frm = StartMain()
                      OpenGps(frm, receiver.Port)
                      ReadingTests.RunSession(frm, meter, "2450")
                      Dim strLog = File.ReadAllLines(LogFile)
                      Assert.All(strLog.Skip(1), Sub(s) Assert.EndsWith("   40.71278N 74.00597W", s))

                      Dim strCommas = Path.Combine(Home, "commas.txt")
                      File.Delete(strCommas)
                      Answer(strCommas)
                      frm.AddCommasToLogFileToolStripMenuItem.PerformClick()
                      Assert.Equal({"Done."}, Messages)
                      ' Cutting at the first comma drops the date. 1.0E-01 logs as .1 Green with
                      ' no tag and 2.0E+01 as 20 Red with Wi-Fi, each ending in the position.
                      Assert.Equal({",.1,2300,Green,,40.71278N 74.00597W", ",20,2450,Red,Wi-Fi,40.71278N 74.00597W"},
                                   File.ReadAllLines(strCommas).Skip(1).Select(Function(s) s.Substring(s.IndexOf(","))))
                  End Using
              End Sub)
    End Sub

End Class
