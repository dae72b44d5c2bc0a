''' <summary>
''' Reads NMEA 0183 sentences from a GPS receiver. While positions come in, strCoordinate1 and
''' strCoordinate2 hold the latitude and longitude, such as "40.71278N" and "74.00597W", and
''' blnGetGPSdata lets the meter's read loop add them to each log line.
''' </summary>
Public Class frmGPS

    Dim spGPS As IO.Ports.SerialPort
    Dim strReceived As String

    Private Sub frmGPS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lstComPorts.Items.Clear()
        For Each strComPort As String In My.Computer.Ports.SerialPortNames
            lstComPorts.Items.Add(strComPort)
        Next
        ' The same baud rates as the meter's list.
        lstBaudRate.Items.Clear()
        For Each strBaud As String In frmMain.lstBaudRate.Items
            lstBaudRate.Items.Add(strBaud)
        Next
        ' A saved port that is no longer present leaves nothing selected.
        lstComPorts.SelectedIndex = lstComPorts.Items.IndexOf(strGPSport)
        lstBaudRate.SelectedIndex = lstBaudRate.Items.IndexOf(strGPSbaud)
        If blnGetGPSdata Then lblPosition.Text = strCoordinate1 & " " & strCoordinate2

    End Sub

    Private Sub btnOpenComPort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenComPort.Click

        If lstComPorts.SelectedIndex = -1 Then
            MsgBox("Please select COM port.", MsgBoxStyle.Information, "GPS")
            Exit Sub
        End If
        Try
            spGPS = My.Computer.Ports.OpenSerialPort(lstComPorts.SelectedItem, lstBaudRate.SelectedItem)
            strReceived = ""
            btnOpenComPort.Enabled = False
            ' Polled by the timer, which also ticks while the meter's read loop runs DoEvents.
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "GPS")
        End Try

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Dim intEnd As Integer

        Try
            If spGPS.BytesToRead > 0 Then strReceived = strReceived & spGPS.ReadExisting()
        Catch ex As Exception
            ClosePort()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "GPS")
            Exit Sub
        End Try
        intEnd = InStr(strReceived, vbLf)
        Do While intEnd > 0
            ReadSentence(Mid(strReceived, 1, intEnd - 1).Trim)
            strReceived = Mid(strReceived, intEnd + 1)
            intEnd = InStr(strReceived, vbLf)
        Loop

    End Sub

    ''' <summary>
    ''' Takes the position from a GGA sentence with a fix quality above 0, or from an RMC sentence
    ''' with status A, when its checksum is right. For example "$GPGGA,123519,4042.7668,N,
    ''' 07400.3582,W,1,08,0.9,10.0,M,,,,*hh" gives "40.71278N" and "74.00597W". Other sentences
    ''' leave the position as it was.
    ''' </summary>
    Private Sub ReadSentence(ByVal strSentence As String)

        Dim intStar As Integer = InStr(strSentence, "*")
        Dim intSum As Integer = 0
        Dim intLatitude As Integer = 0
        Dim strFields() As String

        If Mid(strSentence, 1, 1) <> "$" Or intStar = 0 Then Exit Sub
        ' The checksum is the XOR of every character between "$" and "*", in two hex digits.
        For Each chrA As Char In Mid(strSentence, 2, intStar - 2)
            intSum = intSum Xor Asc(chrA)
        Next
        If Hex(intSum).PadLeft(2, "0"c) <> UCase(Mid(strSentence, intStar + 1)) Then Exit Sub

        strFields = Split(Mid(strSentence, 2, intStar - 2), ",")
        If strFields.Length < 7 Then Exit Sub
        Select Case Mid(strFields(0), 3)
            Case "GGA"
                If Val(strFields(6)) > 0 Then intLatitude = 2
            Case "RMC"
                If strFields(2) = "A" Then intLatitude = 3
        End Select
        If intLatitude = 0 Then Exit Sub
        If strFields(intLatitude) = "" Or strFields(intLatitude + 2) = "" Then Exit Sub

        strCoordinate1 = MakeDegrees(strFields(intLatitude)) & strFields(intLatitude + 1)
        strCoordinate2 = MakeDegrees(strFields(intLatitude + 2)) & strFields(intLatitude + 3)
        blnGetGPSdata = True
        lblPosition.Text = strCoordinate1 & " " & strCoordinate2

    End Sub

    ''' <summary>
    ''' Turns NMEA degrees and minutes into degrees with five decimals: "4042.7668" gives
    ''' "40.71278" and "07400.3582" gives "74.00597".
    ''' </summary>
    Private Function MakeDegrees(ByVal strValue As String) As String

        Dim dblValue As Double = Val(strValue)

        Return (Int(dblValue / 100) + (dblValue Mod 100) / 60).ToString("0.00000", Globalization.CultureInfo.InvariantCulture)

    End Function

    ''' <summary>
    ''' Stops reading, so the log gets no more positions, and saves the chosen port and baud.
    ''' </summary>
    Private Sub ClosePort()

        Timer1.Enabled = False
        blnGetGPSdata = False
        btnOpenComPort.Enabled = True
        If spGPS IsNot Nothing Then spGPS.Close()
        If lstComPorts.SelectedIndex <> -1 Then strGPSport = lstComPorts.SelectedItem
        If lstBaudRate.SelectedIndex <> -1 Then strGPSbaud = lstBaudRate.SelectedItem
        Try
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Telvelia.com\Meter Info\GPS", "Port", strGPSport)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Telvelia.com\Meter Info\GPS", "Baud", strGPSbaud)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Save Settings")
        End Try

    End Sub

    Private Sub btnCloseComPort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseComPort.Click
        ClosePort()
    End Sub

    Private Sub frmGPS_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClosePort()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

End Class
