' Turns a comma-separated meter file into an HTML table and opens it. Accepting a file in the open
' dialog starts a scan that sets the shared fields intLastColumn and blnGPSDataFound, fills the
' column list and presets the header captions. The process button then needs strLogFileModified,
' which that step sets. Columns moved from lstColumns to lstColumns2 set an output order, and
' RearrangeData applies it to the header row and every data line once every column has been moved.
' Each cell is colored, linked to a map or HTML-encoded, depending on its text.
Option Strict On

Public Class frmGenerateHTMLfile

    ''' <summary>
    ''' Reads the meter file line by line and writes one table row for each line that has a comma,
    ''' after an optional header row built from the caption boxes. Both files stay open until the
    ''' end of the method. The output path comes from strHTMLfileLocation, and the finished file is
    ''' opened as the last step.
    ''' </summary>
    Private Sub btnProcess_Click(sender As Object, e As EventArgs) Handles btnProcess.Click
        Dim strA As String
        Dim strB() As String
        Dim strHold() As String
        Dim strBuild As String
        Dim intLCtr As Integer
        Dim intColumnCtr As Integer
        Dim intHowMany As Integer
        ' Empty means no file was accepted in the open dialog, which also covers a cancelled
        ' dialog after the open button cleared the path.
        If strLogFileModified = "" Then
            MsgBox("Please open meter file first.", MsgBoxStyle.Information, "Generate HTML file")
            Exit Sub
        End If

        Dim myFile As System.IO.StreamReader = Nothing
        Dim myHTMLFile As System.IO.StreamWriter

        Try
            myFile = System.IO.File.OpenText(strLogFileModified)
            myHTMLFile = System.IO.File.CreateText(strHTMLfileLocation)
        Catch ex As Exception
            ' An output location that cannot be written ends here, with the meter file closed.
            If myFile IsNot Nothing Then myFile.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Generate HTML file")
            Exit Sub
        End Try

        myHTMLFile.WriteLine("<!DOCTYPE html>")
        myHTMLFile.WriteLine("<html>")
        myHTMLFile.WriteLine("<head>")

        ' A blank title falls back to the fixed text Meter Info.
        If txtTitle.Text <> "" Then
            myHTMLFile.WriteLine("<title>" & txtTitle.Text & "</title>")
        Else
            myHTMLFile.WriteLine("<title>" & "Meter Info" & "</title>")
        End If

        myHTMLFile.WriteLine("</head>")
        myHTMLFile.WriteLine("<body>")

        If txtHeading.Text <> "" Then
            myHTMLFile.WriteLine("<center>" & "<h1>" & txtHeading.Text & "</h1>" & "</center>")
        End If

        myHTMLFile.WriteLine("<table align=center cellspacing=5 cellpadding=5 border=6>")

        ''''displays the following text boxes as headers ****************************************

        If TextBox1.Text <> "" Then

            strBuild = "" 'build the textboxes to show in one row, and convert to string array

            ' Only 4 to 7 columns have captions; any other count leaves strBuild empty, so the
            ' split below yields a single empty header cell.
            Select Case intLastColumn
                Case 4
                    strBuild = TextBox1.Text & "," & TextBox2.Text & "," & TextBox3.Text & "," & TextBox4.Text

                Case 5
                    strBuild = TextBox1.Text & "," & TextBox2.Text & "," & TextBox3.Text & "," & TextBox4.Text & "," & TextBox5.Text

                Case 6
                    strBuild = TextBox1.Text & "," & TextBox2.Text & "," & TextBox3.Text & "," & TextBox4.Text & "," & TextBox5.Text & "," & TextBox6.Text

                Case 7
                    strBuild = TextBox1.Text & "," & TextBox2.Text & "," & TextBox3.Text & "," & TextBox4.Text & "," & TextBox5.Text & "," & TextBox6.Text & "," & TextBox7.Text

            End Select

            strHold = Split(strBuild, ",")

            ' An empty lstColumns means every column was moved to lstColumns2, so the header is
            ' reordered the same way as the data rows; after a partial move the file order is
            ' kept.
            If lstColumns.Items.Count = 0 Then
                strB = Split(RearrangeData(strHold), ",")
            Else
                strB = Split(strBuild, ",")
            End If


            myHTMLFile.WriteLine("<tr>")

            For intColumnCtr = 0 To strB.Length - 1
                myHTMLFile.WriteLine("<td align=center>" & strB(intColumnCtr) & "</td>")
            Next intColumnCtr

            myHTMLFile.WriteLine("</tr>")

        End If

        '''''*************************************************************************************************

        Do While Not myFile.EndOfStream

            strA = myFile.ReadLine

            ' With the box ticked, any line containing Start is dropped by forcing intLCtr to 0;
            ' otherwise a line needs a comma to count.
            If chkDeleteStart.Checked = True Then
                intLCtr = InStr(strA, "Start") 'if strA contains "start" - skip the line
                If intLCtr > 0 Then
                    intLCtr = 0 'skip
                Else
                    intLCtr = InStr(strA, ",") 'if strA does not contain "start" then continue
                End If
            Else
                intLCtr = InStr(strA, ",")
            End If

            ' Only lines with at least one comma become rows, so a line with no comma, such as a
            ' bare heading, is left out.
            If intLCtr > 0 Then
                myHTMLFile.WriteLine("<tr>")
                strHold = Split(strA, ",")

                If lstColumns.Items.Count = 0 Then
                    strB = Split(RearrangeData(strHold), ",")
                Else
                    strB = Split(strA, ",")
                End If


                ' Rows are cut to intLastColumn cells. For example, with intLastColumn 5 a line of
                ' 7 fields gives 5 cells, while a line of 3 fields gives 3.
                intHowMany = strB.Length - 1

                If intHowMany > intLastColumn - 1 Then
                    intHowMany = intLastColumn - 1 'reset number of fields to the last column as mentioned earlier
                End If

                For intColumnCtr = 0 To intHowMany

                    ' Only the exact words Green, Yellow and Red get a background color; any other
                    ' text is tested as a coordinate first and otherwise HTML-encoded.
                    Select Case strB(intColumnCtr)
                        Case "Green"
                            myHTMLFile.WriteLine("<td align=left style=" & Chr(34) & "background-color: green" & Chr(34) & ">" & strB(intColumnCtr) & "</td>")

                        Case "Yellow"
                            myHTMLFile.WriteLine("<td align=left style=" & Chr(34) & "background-color: yellow" & Chr(34) & ">" & strB(intColumnCtr) & "</td>")

                        Case "Red"
                            myHTMLFile.WriteLine("<td align=left style=" & Chr(34) & "background-color: red" & Chr(34) & ">" & strB(intColumnCtr) & "</td>")

                        Case Else
                            If IsDataGPS(strB(intColumnCtr)) Then
                                ' The field text goes into the Google Maps place link as it
                                ' stands; IsDataGPS limits it to digits, compass letters, spaces
                                ' and periods.
                                myHTMLFile.WriteLine("<td align=left>" & "<a href=" & Chr(34) & "https://www.google.com/maps/place/" & strB(intColumnCtr) & Chr(34) & ">" & strB(intColumnCtr) & "</a>" & "</td>")
                            Else
                                myHTMLFile.WriteLine("<td align=left>" & System.Net.WebUtility.HtmlEncode(strB(intColumnCtr)) & "</td>")
                            End If


                    End Select

                Next intColumnCtr
                myHTMLFile.WriteLine("</tr>")
            End If
        Loop

        myHTMLFile.WriteLine("</table>")
        myHTMLFile.WriteLine("</body>")
        myHTMLFile.WriteLine("</html>")
        myFile.Close()
        myHTMLFile.Close()
        ' Process.Start opens the finished file with the program the system associates with its
        ' extension.
        System.Diagnostics.Process.Start(strHTMLfileLocation)
    End Sub

    ''' <summary>
    ''' Rebuilds a split line as a comma-joined string whose fields follow the order of lstColumns2,
    ''' whose items are 1-based column numbers. For example, fields d,p,f,c with lstColumns2 holding
    ''' 3,1,2,4 give f,d,p,c.
    ''' </summary>
    Private Function RearrangeData(strA() As String) As String

        Dim strB As String
        Dim intLCtr As Integer
        Dim intHowMany As Integer

        strB = ""

        Try

            intHowMany = strA.Length - 1

            ' Only as many positions as both the line and intLastColumn allow are read, so a line
            ' of 3 fields reads only the first three entries of lstColumns2.
            If intHowMany > intLastColumn - 1 Then
                intHowMany = intLastColumn - 1 'reset number of fields to the last column as mentioned earlier
            End If

            For intLCtr = 0 To intHowMany
                ' Str leaves a leading space on each list item, which Val skips. If an item names
                ' a column the line lacks, or lstColumns2 has too few items, the exception sends
                ' control to the Catch block.
                strB = strB & strA(CInt(Val(lstColumns2.Items(intLCtr)) - 1)) & ","
            Next intLCtr

            If strB <> "" Then
                ' Drops the trailing comma added after the last field.
                strB = Mid(strB, 1, Len(strB) - 1)
            End If

            Return strB

        Catch ex As Exception

            ' The fallback returns every field in file order, uncapped; the data-row loop in
            ' btnProcess_Click then limits the cell count.
            strB = ""

            For intLCtr = 0 To strA.Length - 1

                strB = strB & strA(intLCtr) & ","

            Next intLCtr

            If strB <> "" Then
                strB = Mid(strB, 1, Len(strB) - 1)
            End If

            Return strB

        End Try

    End Function

    ''' <summary>
    ''' True only for text longer than 9 characters in which every character is a digit, one of the
    ''' letters N, E, S or W in either case, a space or a period. The loop stops at the first other
    ''' character with gpsCheck False. For example, 40.7128 N 74.0060 W passes, -74.0060 fails on
    ''' the minus sign, and any run of ten or more digits also passes.
    ''' </summary>
    Private Function IsDataGPS(strA As String) As Boolean
        'Check Entire String
        Dim gpsCheck As Boolean
        Dim strB As String
        Dim intLCtr As Integer
        Dim intLen As Integer

        gpsCheck = False
        intLen = strA.Length

        If intLen > 9 Then

            For intLCtr = 1 To intLen

                gpsCheck = False
                strB = Mid(strA, intLCtr, 1)

                If Asc(strB) > 47 And Asc(strB) < 58 Then
                    gpsCheck = True
                End If

                If strB.ToUpper = "N" Then
                    gpsCheck = True
                End If

                If strB.ToUpper = "E" Then
                    gpsCheck = True
                End If

                If strB.ToUpper = "S" Then
                    gpsCheck = True
                End If

                If strB.ToUpper = "W" Then
                    gpsCheck = True
                End If

                If strB = " " Then
                    gpsCheck = True
                End If

                If strB = "." Then
                    gpsCheck = True
                End If

                If gpsCheck = False Then Exit For

            Next intLCtr

        End If

        Return gpsCheck

    End Function

    ''' <summary>
    ''' Scans the file once and returns the largest number of fields on any line. As side effects,
    ''' it sets intLastColumn to the highest 1-based column among the first ten that is non-empty on
    ''' some line, and sets blnGPSDataFound when any field passes IsDataGPS. For example, lines such
    ''' as a,b,c,, return 5 but set intLastColumn to 3.
    ''' </summary>
    Private Function NumberOfColumns(strFilename As String) As Integer 'display the max columns found in the file

        Dim intColCtr As Integer
        Dim intMaxColumns As Integer
        Dim intLCtr As Integer
        ' Bounds 0 to 10 give 11 counters. A line with more fields raises an exception, caught
        ' below, which closes the file and ends the scan with the counts gathered so far.
        Dim intCounter(10) As Integer
        Dim strA() As String

        intMaxColumns = 0
        NumberOfColumns = 0
        ' Both shared results are reset first, so an empty file leaves them at 0 and False.
        intLastColumn = 0
        blnGPSDataFound = False

        For intLCtr = 0 To 9
            intCounter(intLCtr) = 0
        Next intLCtr

        Dim myFile As System.IO.StreamReader = Nothing

        Try

            myFile = System.IO.File.OpenText(strFilename)

            Do While Not myFile.EndOfStream
                strA = Split(myFile.ReadLine, ",")
                intColCtr = strA.Length

                For intLCtr = 0 To strA.Length - 1
                    If strA(intLCtr) <> "" Then
                        intCounter(intLCtr) = intCounter(intLCtr) + 1
                    End If

                    If IsDataGPS(strA(intLCtr)) Then
                        blnGPSDataFound = True
                    End If

                Next intLCtr


                If intColCtr > intMaxColumns Then
                    intMaxColumns = intColCtr
                End If
            Loop

            myFile.Close()

        Catch ex As Exception
            If myFile IsNot Nothing Then myFile.Close()
            MsgBox("Error reading " & strFilename, MsgBoxStyle.Critical, "Read File")

        End Try

        ' Scanning down from the tenth counter finds the last column with data. Counts gathered
        ' before an error still apply here, and an empty file leaves intLastColumn at 0.
        For intLCtr = 9 To 0 Step -1
            If intCounter(intLCtr) > 0 Then
                intLastColumn = intLCtr + 1
                Exit For
            End If
        Next intLCtr

        Return intMaxColumns

    End Function

    ''' <summary>
    ''' Runs right after a file is accepted. It fills lstColumns with column numbers 1 to
    ''' intLastColumn and presets the header captions, and it only adds items, relying on the open
    ''' button to have cleared both lists first.
    ''' </summary>
    Private Sub OpenFileToGetColumns()

        Dim intLCtr As Integer

        intColumns = NumberOfColumns(strLogFileModified) + 1

        ' A line without commas yields one field, so this is False when no line has a comma.
        If intColumns > 2 Then
            For intLCtr = 1 To intLastColumn
                lstColumns.Items.Add(Str(intLCtr))
            Next intLCtr


            ' Counts other than 4 to 7 leave the caption boxes as they were. With 6 columns,
            ' blnGPSDataFound decides between a GPS sixth column and a layout with two Power
            ' columns.
            Select Case intLastColumn 'stops at the last column

                Case 4
                    TextBox1.Text = "Date"
                    TextBox2.Text = "Power"
                    TextBox3.Text = "Frequency"
                    TextBox4.Text = "Color"
                    TextBox5.Text = ""
                    TextBox6.Text = ""
                    TextBox7.Text = ""

                Case 5
                    TextBox1.Text = "Date"
                    TextBox2.Text = "Power"
                    TextBox3.Text = "Frequency"
                    TextBox4.Text = "Color"
                    TextBox5.Text = "Tag"
                    TextBox6.Text = ""
                    TextBox7.Text = ""

                Case 6
                    If blnGPSDataFound Then
                        TextBox1.Text = "Date"
                        TextBox2.Text = "Power"
                        TextBox3.Text = "Frequency"
                        TextBox4.Text = "Color"
                        TextBox5.Text = "Tag"
                        TextBox6.Text = "GPS"
                        TextBox7.Text = ""
                    Else
                        TextBox1.Text = "Date"
                        TextBox2.Text = "Power"
                        TextBox3.Text = "Power"
                        TextBox4.Text = "Frequency"
                        TextBox5.Text = "Color"
                        TextBox6.Text = "Tag"
                        TextBox7.Text = ""
                    End If


                Case 7

                    TextBox1.Text = "Date"
                    TextBox2.Text = "Power"
                    TextBox3.Text = "Power"
                    TextBox4.Text = "Frequency"
                    TextBox5.Text = "Color"
                    TextBox6.Text = "Tag"
                    TextBox7.Text = "GPS"

            End Select
        Else
            MsgBox("No commas found in " & strLogFileModified, MsgBoxStyle.Critical, "No Commas In File")
        End If
    End Sub

    Private Sub btnMove_Click(sender As Object, e As EventArgs) Handles btnMove.Click
        ' Each moved column is appended to lstColumns2, so the order of clicks becomes the output
        ' order; reordering applies only once lstColumns is empty.
        If lstColumns.SelectedIndex <> -1 Then
            lstColumns2.Items.Add(lstColumns.SelectedItem)
            lstColumns.Items.Remove(lstColumns.SelectedItem)
        End If
    End Sub

    ''' <summary>
    ''' Puts every column back into lstColumns in number order, which returns the output to file
    ''' order.
    ''' </summary>
    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click

        Dim intLCtr As Integer

        lstColumns.Items.Clear()
        lstColumns2.Items.Clear()

        For intLCtr = 1 To intLastColumn
            lstColumns.Items.Add(Str(intLCtr))
        Next intLCtr

    End Sub

    ''' <summary>
    ''' Clears the current file and both lists before showing the dialog. The scan runs only from
    ''' the FileOk handler, so a cancelled dialog leaves no file selected, while the caption boxes
    ''' keep their text until a later scan overwrites them.
    ''' </summary>
    Private Sub btnOpenMeterFileWithCommas_Click(sender As Object, e As EventArgs) Handles btnOpenMeterFileWithCommas.Click
        lblFilename.Text = ""
        strLogFileModified = ""
        lstColumns.Items.Clear()
        lstColumns2.Items.Clear()

        OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        OpenFileDialog1.FileName = "Meter Info Modified.txt"
        OpenFileDialog1.Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"

        OpenFileDialog1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Resets the file, captions, lists and GPS flag so a reopened form starts empty.
    ''' </summary>
    Private Sub frmGenerateHTMLfile_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        lblFilename.Text = ""
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
        TextBox5.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = ""
        strLogFileModified = ""
        lstColumns.Items.Clear()
        lstColumns2.Items.Clear()
        blnGPSDataFound = False
    End Sub

    ''' <summary>
    ''' Applies the same reset as closing, so the form always opens with no file chosen.
    ''' </summary>
    Private Sub frmGenerateHTMLfile_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblFilename.Text = ""
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
        TextBox5.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = ""
        strLogFileModified = ""
        lstColumns.Items.Clear()
        lstColumns2.Items.Clear()
        blnGPSDataFound = False
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Close()
    End Sub

    ''' <summary>
    ''' Accepting a file records its path and runs the column scan straight away.
    ''' </summary>
    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        lblFilename.Text = OpenFileDialog1.FileName
        strLogFileModified = OpenFileDialog1.FileName
        OpenFileToGetColumns()
    End Sub

    Private Sub HTMLOutputFileLocationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HTMLOutputFileLocationToolStripMenuItem.Click
        frmHTMLfileLocation.ShowDialog()
    End Sub

    ''' <summary>
    ''' Path of the chosen meter file; empty means none, and the process button then refuses to run.
    ''' </summary>
    Private strLogFileModified As String
    ''' <summary>
    ''' Largest field count plus one; it is read only to test whether any line had a comma.
    ''' </summary>
    Private intColumns As Integer
    ''' <summary>
    ''' 1-based index of the last column holding data, at most 10; it limits row width, picks the
    ''' caption layout and sets the length of the column lists.
    ''' </summary>
    Private intLastColumn As Integer
    ''' <summary>
    ''' Set when any field looks like a coordinate; it chooses between the two 6-column caption
    ''' layouts.
    ''' </summary>
    Private blnGPSDataFound As Boolean

End Class
