Imports System.Text.RegularExpressions
Imports MeterInfo

''' <summary>
''' Tests of the File menu and the location dialogs: each starts the main form, clicks menu items
''' with PerformClick, and checks files, registry values and the Messages list.
''' </summary>
Public Class FileTests

    <Fact>
    Public Sub PortDescriptions_ListsTheStandInsPort()
        RunUi(Sub()
                  Using meter As New StandIn({"1.0E-01,2400"})
                      Dim frm = StartMain()
                      Dim strOutput As String = ""
                      ' The dialog handler is set up before the menu click that opens the dialog;
                      ' it copies txtOutput after Button1 and before Button2 is clicked.
                      Answer(New Action(Of Form)(Sub(dlg)
                                                     Dim frmPorts = CType(dlg, frmPortDescriptions)
                                                     frmPorts.Button1.PerformClick()
                                                     strOutput = frmPorts.txtOutput.Text
                                                     frmPorts.Button2.PerformClick()
                                                 End Sub))
                      frm.PortDescriptionsToolStripMenuItem.PerformClick()

                      ' Output is split on CRLF, and one line must start with the port's name and
                      ' describe it as a pseudo-terminal.
                      Assert.Contains(strOutput.Split({vbCrLf}, StringSplitOptions.None), Function(s) s.StartsWith(meter.Port) AndAlso s.Contains("Pseudo-terminal"))
                  End Using
              End Sub)
    End Sub

    <Fact>
    Public Sub DeleteLogFile_MovesTheLogToTheTrashOnlyAfterYes()
        RunUi(Sub()
                  Dim frm = StartMain()
                  Dim strTrash = Path.Combine(Home, ".local/share/Trash")
                  ' Any earlier trash is removed because the delete step numbers a name already in
                  ' files/, which would make the moved log Meter Info.2.txt and break the path
                  ' checks below.
                  If Directory.Exists(strTrash) Then Directory.Delete(strTrash, True)
                  File.WriteAllText(LogFile, "kept")
                  ' With No answered, the log must stay and the confirmation must be the only
                  ' message.
                  Answer(DialogResult.No)
                  frm.DeleteLogFileToolStripMenuItem.PerformClick()
                  Assert.True(File.Exists(LogFile))
                  Assert.Single(Messages)

                  ' With Yes, the log leaves its place and its text turns up under files/. The
                  ' .trashinfo under info/ records the original path as a URI path, and the second
                  ' confirmation brings the count to 2.
                  Answer(DialogResult.Yes)
                  frm.DeleteLogFileToolStripMenuItem.PerformClick()
                  Assert.False(File.Exists(LogFile))
                  Assert.Equal("kept", File.ReadAllText(Path.Combine(strTrash, "files/Meter Info.txt")))
                  Assert.Contains("Path=" & New Uri(LogFile).AbsolutePath, File.ReadAllText(Path.Combine(strTrash, "info/Meter Info.txt.trashinfo")))
                  Assert.Equal(2, Messages.Count)
              End Sub)
    End Sub


    <Fact>
    Public Sub AddCommas_TurnsBothLayoutsIntoRows()
        RunUi(Sub()
                  Dim frm = StartMain()
                  ' Three spaces and the 19-character date and time fill the 22-character date
                  ' column that a log line starts with.
                  Dim strDate = "   12/15/2026 10:00:00"
                  ' The lines cover Start, a tagged reading, an untagged one, Marker, and a
                  ' reading with an extra leading value, which is the second layout.
                  File.WriteAllLines(LogFile, {strDate & " - Start",
                                               strDate & ReadingTests.Columns(".0015   ", "2450", "Green ", "Wi-Fi"),
                                               strDate & ReadingTests.Columns("5.5     ", "2300", "Yellow", "     "),
                                               strDate & " - Marker",
                                               strDate & "   1.25E-03" & ReadingTests.Columns(".0013   ", "2450", "Green ", "Wi-Fi")})
                  Dim strCommas = Path.Combine(Home, "commas.txt")
                  ' Removed first so the lines read back can only come from this run.
                  File.Delete(strCommas)
                  ' Cancel writes nothing and says nothing.
                  Answer(Nothing)
                  frm.AddCommasToLogFileToolStripMenuItem.PerformClick()
                  Assert.Empty(Messages)
                  Answer(strCommas)
                  frm.AddCommasToLogFileToolStripMenuItem.PerformClick()

                  Assert.Equal({"Done."}, Messages)
                  ' Every field is trimmed and each row ends in a comma for the empty GPS field.
                  ' Start and Marker keep their dash and get four empty fields, a blank tag
                  ' becomes an empty field, and the extra leading value stays as one more field.
                  Assert.Equal({"12/15/2026 10:00:00,-Start,,,,", "12/15/2026 10:00:00,.0015,2450,Green,Wi-Fi,", "12/15/2026 10:00:00,5.5,2300,Yellow,,",
                                "12/15/2026 10:00:00,-Marker,,,,", "12/15/2026 10:00:00,1.25E-03,.0013,2450,Green,Wi-Fi,"}, File.ReadAllLines(strCommas))
              End Sub)
    End Sub

    ''' <summary>The texts of the cells of each row of the page, tags taken out.</summary>
    Private Shared Function Cells(ByVal strPage As String) As List(Of String())
        ' Rows are matched across line breaks with Singleline, cells only within one line. Tags
        ' inside a cell are stripped, so a cell holding a link gives just its text. Heading cells
        ' must be td cells to appear in row 0.
        Return Regex.Matches(strPage, "<tr>(.*?)</tr>", RegexOptions.Singleline).Cast(Of Match).Select(
            Function(mRow) Regex.Matches(mRow.Groups(1).Value, "<td[^>]*>(.*?)</td>").Cast(Of Match).Select(
                Function(mCell) Regex.Replace(mCell.Groups(1).Value, "<[^>]+>", "")).ToArray).ToList
    End Function

    ''' <summary>Clicks Generate HTML file; the shell can't open the page here, which the click reports.</summary>
    Private Shared Function Generate(ByVal dlg As frmGenerateHTMLfile) As String
        ' Only Win32Exception is ignored, so any other error still fails the test; the page is
        ' read back from the shared strHTMLfileLocation.
        Try
            dlg.btnProcess.PerformClick()
        Catch ex As System.ComponentModel.Win32Exception
        End Try
        Return File.ReadAllText(strHTMLfileLocation)
    End Function

    <Fact>
    Public Sub GenerateHtml_WritesHeadingsColoredCellsMapLinksAndMovedColumns()
        RunUi(Sub()
                  Dim frm = StartMain()
                  Dim strCommas = Path.Combine(Home, "commas.txt")
                  ' Four rows: Start, one with a position, one with an empty tag and no position,
                  ' and a Red one with no position.
                  File.WriteAllLines(strCommas, {"12/15/2026 10:00:00,-Start,,,,", "12/15/2026 10:00:01,.0015,2450,Green,Wi-Fi,40.71278N 74.00597W",
                                                 "12/15/2026 10:00:02,5.5,2300,Yellow,,", "12/15/2026 10:00:03,25,2401,Red,Wi-Fi,"})
                  WithDialog(Of frmGenerateHTMLfile)(frm.GenerateHTMLFileToolStripMenuItem,
                      Sub(dlg)
                          ' Process with no file opened must stop with this one message.
                          dlg.btnProcess.PerformClick()
                          Assert.Equal({"Please open meter file first."}, Messages)
                          Answer(strCommas)
                          dlg.btnOpenMeterFileWithCommas.PerformClick()
                          Dim strHeadings = {"Date", "Power", "Frequency", "Color", "Tag", "GPS"}
                          ' Six fields fill the first six heading boxes and the seventh stays
                          ' empty.
                          Assert.Equal(strHeadings.Concat({""}), {dlg.TextBox1, dlg.TextBox2, dlg.TextBox3, dlg.TextBox4, dlg.TextBox5, dlg.TextBox6, dlg.TextBox7}.Select(Function(t) t.Text))
                          dlg.chkDeleteStart.Checked = True
                          Dim strPage = Generate(dlg)
                          Dim strRow = {"12/15/2026 10:00:01", ".0015", "2450", "Green", "Wi-Fi", "40.71278N 74.00597W"}
                          ' With chkDeleteStart checked the Start row is gone, leaving the
                          ' headings and three data rows; empty fields give empty cells.
                          Assert.Equal(New String()() {strHeadings, strRow, New String() {"12/15/2026 10:00:02", "5.5", "2300", "Yellow", "", ""}, New String() {"12/15/2026 10:00:03", "25", "2401", "Red", "Wi-Fi", ""}}, Cells(strPage))
                          ' The Yellow color cell gets a yellow background, and the position cell
                          ' below is wrapped in a maps place link ending with its text.
                          Assert.Contains("<td align=left style=""background-color: yellow"">Yellow</td>", strPage)
                          Assert.Contains("<a href=""https://www.google.com/maps/place/40.71278N 74.00597W"">", strPage)

                          ' Str puts a leading space before a positive number, so items " 6" down
                          ' to " 1" are picked; moving them in that order must reverse both
                          ' headings and rows.
                          For intColumn = 6 To 1 Step -1
                              dlg.lstColumns.SelectedItem = Str(intColumn)
                              dlg.btnMove.PerformClick()
                          Next
                          Dim lstRows = Cells(Generate(dlg))
                          Assert.Equal(strHeadings.Reverse, lstRows(0))
                          Assert.Equal(strRow.Reverse, lstRows(1))
                      End Sub)
              End Sub)
    End Sub

    ''' <summary>Imports a capture of these lines through File > Import Terminal File, with the picker on 3/4/2026.</summary>
    Private Shared Sub Import(ByVal frm As frmMain, ByVal strLines As String())
        Dim strCapture = Path.Combine(Home, "teraterm.log")
        File.WriteAllLines(strCapture, strLines)
        WithDialog(Of frmImportTerminalFile)(frm.ImportTerminalFileToolStripMenuItem, Sub(dlg)
                                                                                         ' The capture's stamps hold only a time, so the
                                                                                         ' picker supplies the day of each logged reading.
                                                                                         dlg.DateTimePicker1.Value = #3/4/2026#
                                                                                         Answer(strCapture)
                                                                                         dlg.btnSelectFile.PerformClick()
                                                                                         dlg.btnImport.PerformClick()
                                                                                     End Sub)
    End Sub

    <Fact>
    Public Sub ImportTerminalFile_LogsEachReadingWithThePickersDate()
        RunUi(Sub()
                  Dim frm = StartMain()
                  ' Only bracketed lines become readings: the Interval header and the unstamped
                  ' line add nothing, and the expected times keep whole seconds only.
                  Import(frm, {"Interval 1 s", "[10:15:30.123] 1.5E-03,2450", "0578E-08,0000", "[10:15:31.456] 2.5E+01,2300"})
                  Assert.Equal({"Data added to log file."}, Messages)
                  ' Start carries the picker's day at midnight. 1.5E-03 logs as .0015 Green with
                  ' Wi-Fi because 2450 lies in 2448 ± 47, that is 2401 to 2495, while 2.5E+01 at
                  ' 2300 logs as 25 Red with a blank tag.
                  Assert.Equal({MakeNowSameSize(#3/4/2026#) & " - Start",
                                MakeNowSameSize(#3/4/2026 10:15:30 AM#) & ReadingTests.Columns(".0015   ", "2450", "Green ", "Wi-Fi"),
                                MakeNowSameSize(#3/4/2026 10:15:31 AM#) & ReadingTests.Columns("25      ", "2300", "Red   ", "     ")}, File.ReadAllLines(LogFile))
                  ' dblTopPowers is ranked highest first with -1 in unused places, and
                  ' strTopPowers(0) holds the frequency of that top reading.
                  Assert.Equal({25, 0.0015, -1}, dblTopPowers.Take(3))
                  Assert.StartsWith("2300     ", strTopPowers(0))
              End Sub)
    End Sub

    <Fact>
    Public Sub ImportTerminalFile_ReadsTheTimeOnAGermanSystemAndKeepsTheLinesBeforeABadOne()
        RunUi(Sub()
                  ' Under de-DE the decimal mark is a comma, while the stamps use a dot before the
                  ' milliseconds.
                  Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
                  Dim frm = StartMain()
                  Import(frm, {"[10:15:30.123] 1.5E-03,2450", "[Wed Mar 04 10:15:31.456 2026] 2.5E+01,2300"})
                  ' The second stamp, with weekday, month and year, is not read. One message
                  ' reports it, and the log keeps Start and the earlier reading, 2 lines.
                  Assert.Single(Messages)
                  Dim strLog = File.ReadAllLines(LogFile)
                  Assert.Equal(2, strLog.Length)
                  Assert.Equal(MakeNowSameSize(#3/4/2026#) & " - Start", strLog(0))
                  Assert.StartsWith(MakeNowSameSize(#3/4/2026 10:15:30 AM#) & "   ", strLog(1))
              End Sub)
    End Sub

    <Fact>
    Public Sub LogFileLocation_SavesAPickOnlyAfterTestWritingIt()
        RunUi(Sub()
                  Dim frm = StartMain()
                  Dim strNew = Path.Combine(Home, "new log.txt")
                  File.Delete(strNew)
                  WithDialog(Of frmLogLocation)(frm.LogFileLocationToolStripMenuItem, Sub(dlg)
                                                                                          Answer(Nothing)
                                                                                          dlg.btnChange.PerformClick()
                                                                                      End Sub)
                  ' Cancelling the picker must leave the LogFile key unset.
                  Assert.Null(RegistryValue("LogFile", "Name"))
                  WithDialog(Of frmLogLocation)(frm.LogFileLocationToolStripMenuItem, Sub(dlg)
                                                                                          Answer(strNew)
                                                                                          dlg.btnChange.PerformClick()
                                                                                      End Sub)
                  ' A pick is stored in both the registry and strLogFileLocation, and the new file
                  ' already ends with a test-write line.
                  Assert.Equal({strNew, strNew}, {RegistryValue("LogFile", "Name"), strLogFileLocation})
                  Assert.EndsWith(" - Test write.", File.ReadAllText(strNew).TrimEnd)
              End Sub)
    End Sub

    <Fact>
    Public Sub HtmlFileLocation_SavesAPickAndNothingElse()
        RunUi(Sub()
                  Dim frm = StartMain()
                  Dim strNew = Path.Combine(Home, "page.htm")
                  File.Delete(strNew)
                  WithDialog(Of frmGenerateHTMLfile)(frm.GenerateHTMLFileToolStripMenuItem,
                      Sub(dlg)
                          WithDialog(Of frmHTMLfileLocation)(dlg.HTMLOutputFileLocationToolStripMenuItem, Sub(dlgLocation)
                                                                                                              Answer(Nothing)
                                                                                                              dlgLocation.btnChange.PerformClick()
                                                                                                          End Sub)
                          ' frmHTMLfileLocation writes the key only after a pick, so the cancelled
                          ' dialog leaves it unset.
                          Assert.Null(RegistryValue("HTMLFile", "Name"))
                          WithDialog(Of frmHTMLfileLocation)(dlg.HTMLOutputFileLocationToolStripMenuItem, Sub(dlgLocation)
                                                                                                              ' The label still shows the default Meter Info.htm
                                                                                                              ' in the home folder, so the cancel also left the
                                                                                                              ' shared path alone.
                                                                                                              Assert.Equal("Current Location: " & Path.Combine(Home, "Meter Info.htm"), dlgLocation.lblLocation.Text)
                                                                                                              Answer(strNew)
                                                                                                              dlgLocation.btnChange.PerformClick()
                                                                                                          End Sub)
                      End Sub)
                  ' Checked after both dialogs have closed, since frmHTMLfileLocation writes the
                  ' key in FormClosing.
                  Assert.Equal({strNew, strNew}, {RegistryValue("HTMLFile", "Name"), strHTMLfileLocation})
              End Sub)
    End Sub

    <Fact>
    Public Sub ViewHtmlFile_SaysWhenThereIsNone()
        RunUi(Sub()
                  Dim frm = StartMain()
                  ' The page is deleted first so View finds no file.
                  File.Delete(strHTMLfileLocation)
                  frm.ViewHTMLFileToolStripMenuItem.PerformClick()
                  Assert.Equal({"File doesn't exist."}, Messages)
              End Sub)
    End Sub

End Class
