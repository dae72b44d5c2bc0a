Imports MeterInfo

''' <summary>
''' The tests run one at a time on their own UI thread through RunUi, and each StartMain deletes the
''' program's registry key and log files first, so no test sees another's settings, readings or
''' saved files.
''' </summary>
Public Class SettingsTests

    <Fact>
    Public Sub ColorValues_AreClampedAndSavedOnClosing()
        RunUi(Sub()
                  Dim frm = StartMain()
                  ' WithDialog queues an action for the timer that fills the text boxes and then
                  ' closes the form, so the asserts below check what the dialog did on closing,
                  ' not on each keystroke.
                  WithDialog(Of frmColorValues)(frm.ColorValuesToolStripMenuItem, Sub(dlg)
                                                                                      dlg.txtGreen.Text = "0"
                                                                                      dlg.txtYellow.Text = "3000"
                                                                                  End Sub)
                  ' A green of 0 comes back as 0.1 and a yellow of 3000 as 1999, the ends of the
                  ' ranges the dialog enforces.
                  Assert.Equal({"0.1", "1999"}, {strGreenValue, strYellowValue})
                  WithDialog(Of frmColorValues)(frm.ColorValuesToolStripMenuItem, Sub(dlg)
                                                                                      dlg.txtGreen.Text = "6"
                                                                                      dlg.txtYellow.Text = "5.8"
                                                                                  End Sub)
                  ' A yellow of 5.8, below the green of 6, is saved as 7.
                  Assert.Equal({"6", "7"}, {strGreenValue, strYellowValue})
                  Assert.Equal({"6", "7"}, {RegistryValue("Color", "Green"), RegistryValue("Color", "Yellow")})
              End Sub)
    End Sub

    <Fact>
    Public Sub ConfigureSound_IsClampedAndSavedOnClosing()
        RunUi(Sub()
                  Dim frm = StartMain()
                  WithDialog(Of frmConfigureSound)(frm.ConfigureToolStripMenuItem, Sub(dlg)
                                                                                       ' On a fresh registry key the sound list starts on
                                                                                       ' Red.
                                                                                       Assert.Equal("Red", dlg.lstSounds.SelectedItem)
                                                                                       dlg.lstSounds.SelectedItem = "Off"
                                                                                       ' Choosing Off updates the label while the dialog is
                                                                                       ' still open.
                                                                                       Assert.Equal("Sound 1 is off.", dlg.lblSound1.Text)
                                                                                       dlg.txtFrequency.Text = "12000"
                                                                                       dlg.txtPlusOrMinus.Text = "-3"
                                                                                       dlg.txtTag.Text = "LTE"
                                                                                   End Sub)
                  ' A frequency of 12000 is cut to 9999 and a plus-or-minus of -3 is raised to 0,
                  ' while the tag is kept as typed.
                  Assert.Equal({"Off", "9999", "0", "LTE"}, {strSound1_Action, strSound2_Action, strSound2_Action_Var, strSound2_Action_Tag})
                  Assert.Equal({"Off", "9999", "0", "LTE"}, {"Sound1 Action", "Sound2 Action", "Sound2 Action Var", "Sound2 Action Tag"}.Select(Function(s) RegistryValue("Sound", s)))
              End Sub)
    End Sub

    <Fact>
    Public Sub SelectSound_SetsBothSoundsFromTheListAndAWaveFileAndSavesThem()
        RunUi(Sub()
                  Dim frm = StartMain()
                  Dim strWave = Path.Combine(Home, "beep.wav")
                  ' The wave file is empty; the file dialog only needs the path to name an
                  ' existing file.
                  File.WriteAllBytes(strWave, {})
                  WithDialog(Of frmSound)(frm.SelectSoundToolStripMenuItem, Sub(dlg)
                                                                                ' With no list item selected, checking the box shows
                                                                                ' a message box, which the timer answers with OK
                                                                                ' since the queue is empty, and the box is unchecked
                                                                                ' again.
                                                                                dlg.chkSound1a.Checked = True
                                                                                Assert.Equal("No sound selected", Messages(0))
                                                                                Assert.False(dlg.chkSound1a.Checked)
                                                                                ' Index 1 of the list is the Beep item, which is why
                                                                                ' strSound1 becomes Beep below.
                                                                                dlg.lstSounds.SelectedIndex = 1
                                                                                dlg.chkSound1a.Checked = True
                                                                                ' The queued path is typed into the file dialog that
                                                                                ' the button opens, and the timer clicks its open
                                                                                ' button.
                                                                                Answer(strWave)
                                                                                dlg.btnFindWavFile.PerformClick()
                                                                                dlg.chkSound2b.Checked = True
                                                                                Assert.Equal("Sound 2: " & strWave, dlg.lblWaveSound2.Text)
                                                                            End Sub)
                  Assert.Equal({"Beep", strWave}, {strSound1, strSound2})
                  Assert.Equal({"Beep", strWave}, {RegistryValue("Sound", "Sound1"), RegistryValue("Sound", "Sound2")})
              End Sub)
    End Sub

    <Fact>
    Public Sub NumberFormatAndGreenValues_AreSavedAndGreenReadingsSkipTheLog()
        RunUi(Sub()
                  Using meter As New StandIn({"1.50E-01,2300", "2.50E+01,2401"})
                      Dim frm = StartMain()
                      frm.ScientificAndDecimalNotationToolStripMenuItem.PerformClick()
                      Assert.Equal("SD", RegistryValue("Format", "Numbers"))
                      frm.ScientificNotationToolStripMenuItem.PerformClick()
                      Assert.Equal("S", RegistryValue("Format", "Numbers"))
                      Assert.False(frm.DecimalNotationToolStripMenuItem.Checked)
                      frm.DontSaveGreenValuesToolStripMenuItem.PerformClick()
                      Assert.Equal("False", RegistryValue("LogFile", "Save Green Values"))

                      ' The log ends up with two lines, and the second one holds the 25 reading as
                      ' Red. The text after its first 22 characters is compared. The 0.15 reading
                      ' is not in the log but still ranks second among the top powers.
                      ReadingTests.RunSession(frm, meter, "2401")
                      Dim strLog = File.ReadAllLines(LogFile)
                      Assert.Equal(2, strLog.Length)
                      Assert.Equal("   2.50E+01   2401   Red      Wi-Fi", strLog(1).Substring(22))
                      Assert.Equal(0.15, dblTopPowers(1))
                  End Using
              End Sub)
    End Sub

    <Fact>
    Public Sub TopTen_ShowsSavesAndClearsTheReadings()
        RunUi(Sub()
                  Dim frm = StartMain()
                  dblTopPowers(0) = 25
                  strTopPowers(0) = "2401     12/15/2026 10:00:00"
                  dblTopPowers(1) = 0.5
                  strTopPowers(1) = "2300     12/15/2026 10:00:01"
                  frm.ShowTopTenPowerLevelsToolStripMenuItem.PerformClick()
                  ' This is the default form instance that the menu click showed.
                  Dim frmTop = MeterInfo.My.MyProject.Forms.frmTopPowers
                  ' Each power is padded to 11 characters, and 0.5 is written as ".5". Every row
                  ' ends with a newline.
                  Dim strText = "25         2401     12/15/2026 10:00:00" & vbNewLine & ".5         2300     12/15/2026 10:00:01" & vbNewLine
                  Assert.Equal(strText, frmTop.txtTopTenPowerLevels.Text)

                  Dim strSaved = Path.Combine(Home, "top.txt")
                  ' Deleting the file first means the compared text can only come from this save.
                  File.Delete(strSaved)
                  Answer(strSaved)
                  frmTop.SaveAsToolStripMenuItem.PerformClick()
                  Assert.Equal(strText, File.ReadAllText(strSaved))

                  ' The Yes answers the confirmation box, which is then the only message in the
                  ' list.
                  Answer(DialogResult.Yes)
                  frmTop.ClearDataToolStripMenuItem.PerformClick()
                  Assert.Equal({"Clear top ten power levels?"}, Messages)
                  Assert.Equal("", frmTop.txtTopTenPowerLevels.Text)
                  ' Clearing the list resets the first power to -1.
                  Assert.Equal(-1, dblTopPowers(0))
              End Sub)
    End Sub

    <Fact>
    Public Sub Trial_KeepsRunningWithinTenDaysAndAfterThemExitCloses()
        RunUi(Sub()
                  ' The trial key is the hash code of a date four days ahead, and StartMain writes
                  ' it into the fresh registry key.
                  Dim frm = StartMain(DateAdd(DateInterval.Day, 4, Today).GetHashCode.ToString)
                  Assert.True(frm.Visible)
                  Assert.Equal("Register / Buy Now", frm.RegisteredToolStripMenuItem.Text)
                  frm.Close()

                  Dim strTitle As String = ""
                  ' The action is queued before StartMain so the timer hands it the registration
                  ' form that opens during startup. It records the form's title and clicks Exit.
                  Answer(New Action(Of Form)(Sub(dlg)
                                                 strTitle = dlg.Text
                                                 CType(dlg, frmRegisterNow).btnExit.PerformClick()
                                             End Sub))
                  ' With a key made from yesterday's date, the trial has ended, and exiting the
                  ' registration form leaves the main form hidden.
                  frm = StartMain(DateAdd(DateInterval.Day, -1, Today).GetHashCode.ToString)
                  Assert.Equal("Meter Info - 10 day trial has ended", strTitle)
                  Assert.False(frm.Visible)
              End Sub)
    End Sub

End Class
