Imports MeterInfo

Public Class FileTests

    <Fact>
    Public Sub PortDescriptions_ListsTheStandInsPort()
        RunUi(Sub()
                  Using meter As New StandIn({"1.0E-01,2400"})
                      Dim frm = StartMain()
                      Dim strOutput As String = ""
                      Answer(New Action(Of Form)(Sub(dlg)
                                                     Dim frmPorts = CType(dlg, frmPortDescriptions)
                                                     frmPorts.Button1.PerformClick()
                                                     strOutput = frmPorts.txtOutput.Text
                                                     frmPorts.Button2.PerformClick()
                                                 End Sub))
                      frm.PortDescriptionsToolStripMenuItem.PerformClick()

                      Assert.Contains(strOutput.Split({vbCrLf}, StringSplitOptions.None), Function(s) s.StartsWith(meter.Port) AndAlso s.Contains("Pseudo-terminal"))
                  End Using
              End Sub)
    End Sub

    <Fact>
    Public Sub DeleteLogFile_MovesTheLogToTheTrashOnlyAfterYes()
        RunUi(Sub()
                  Dim frm = StartMain()
                  Dim strTrash = Path.Combine(Home, ".local/share/Trash")
                  If Directory.Exists(strTrash) Then Directory.Delete(strTrash, True)
                  File.WriteAllText(LogFile, "kept")
                  Answer(DialogResult.No)
                  frm.DeleteLogFileToolStripMenuItem.PerformClick()
                  Assert.True(File.Exists(LogFile))
                  Assert.Single(Messages)

                  Answer(DialogResult.Yes)
                  frm.DeleteLogFileToolStripMenuItem.PerformClick()
                  Assert.False(File.Exists(LogFile))
                  Assert.Equal("kept", File.ReadAllText(Path.Combine(strTrash, "files/Meter Info.txt")))
                  Assert.Contains("Path=" & New Uri(LogFile).AbsolutePath, File.ReadAllText(Path.Combine(strTrash, "info/Meter Info.txt.trashinfo")))
                  Assert.Equal(2, Messages.Count)
              End Sub)
    End Sub

End Class
