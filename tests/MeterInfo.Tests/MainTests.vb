Imports MeterInfo

Public Class MainTests

    <Fact>
    Public Sub Start_LoadsDefaultsAndStartsTheTrial()
        RunUi(Sub()
                  Dim frm = StartMain()
                  ' The baud list and the 9600 selection that a fresh start must show.
                  Assert.Equal({"300", "600", "1200", "2400", "4800", "9600", "14400", "19200", "38400", "57600", "115200", "128000"}, frm.lstBaudRate.Items.Cast(Of String))
                  Assert.Equal("9600", frm.lstBaudRate.SelectedItem)
                  ' Default settings: 0.57 and 17 are the green and yellow values, 2448 and 47 the
                  ' center and spread that earn the Wi-Fi tag, and D the number format.
                  Assert.Equal({"0.57", "17", "D", "2448", "47", "Wi-Fi", "Red"}, {MeterInfo.strGreenValue, MeterInfo.strYellowValue, MeterInfo.strNumberFormat, MeterInfo.strSound2_Action, MeterInfo.strSound2_Action_Var, MeterInfo.strSound2_Action_Tag, MeterInfo.strSound1_Action})
                  Assert.True(frm.DecimalNotationToolStripMenuItem.Checked)
                  ' The Registration key must hold, as text, the hash code of the date ten days
                  ' from today.
                  Assert.Equal(DateAdd(DateInterval.Day, 10, Today).GetHashCode.ToString, RegistryValue("Registration", "Key"))
                  Assert.Equal("Register / Buy Now", frm.RegisteredToolStripMenuItem.Text)
                  ' A first start must raise no message box.
                  Assert.Empty(Messages)
              End Sub)
    End Sub

    <Fact>
    Public Sub Exit_SavesThePortAndBaud()
        RunUi(Sub()
                  Using meter As New StandIn({"1.0E-01,2400"})
                      Dim frm = StartMain()
                      frm.lstComPorts.SelectedItem = meter.Port
                      frm.lstBaudRate.SelectedItem = "19200"
                      ' Exit must dispose the form and store the chosen port and baud under the
                      ' ComPort key.
                      frm.ExitToolStripMenuItem.PerformClick()
                      Assert.True(frm.IsDisposed)
                      Assert.Equal({meter.Port, "19200"}, {RegistryValue("ComPort", "Port"), RegistryValue("ComPort", "Baud")})
                  End Using
              End Sub)
    End Sub

    <Fact>
    Public Sub ViewHelp_ShowsHowToUseTheProgram()
        RunUi(Sub()
                  Dim frm = StartMain()
                  WithDialog(Of frmHelp)(frm.ViewHelpToolStripMenuItem, Sub(dlg)
                                                                            ' The help text must be read-only and mention Open
                                                                            ' COM port.
                                                                            Assert.True(dlg.txtHelp.ReadOnly)
                                                                            Assert.Contains("Open COM port", dlg.txtHelp.Text)
                                                                        End Sub)
              End Sub)
    End Sub

End Class
