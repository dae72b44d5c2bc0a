' Holds program-wide settings and state in public fields, plus helpers that other code calls to
' play alert sounds, pad values into fixed-width columns, classify a power level by color, and
' encrypt text. PlaySound1 and PlaySound2 and DetermineColor read the sound and threshold
' settings, so those fields must be loaded before these helpers are called. The padding helpers
' let timestamps, readings, color names and frequencies line up in text output. EncryptTheText
' builds a Simple3Des from a fixed passphrase, which Simple3Des hashes into a TripleDES key and
' IV, and returns Base64 ciphertext.
Option Explicit On

Imports System.Security.Cryptography
Imports System.IO
Imports System.Text
Imports System.Math

Module Module1
    Public strLogFileLocation As String
    Public strHTMLfileLocation As String
    Public strGreenValue As String
    Public strYellowValue As String
    Public strSaveGreenValues As String
    Public strSound1 As String
    Public strSound2 As String
    Public strSound1_Action As String
    Public strSound2_Action As String
    Public strSound2_Action_Var As String
    Public strSound2_Action_Tag As String
    Public strNumberFormat As String
    Public strGPSport As String
    Public strGPSbaud As String
    Public blnDontSaveGreenValues As Boolean
    Public blnChangeFormTitle As Boolean
    Public blnGetGPSdata As Boolean

    ''' <summary>
    ''' Top-power readings and their matching text, indexed in parallel; the arrays have upper bound
    ''' 10, and frmTopPowers treats -1 in a slot as empty.
    ''' </summary>
    Public dblTopPowers(10) As Double
    Public strTopPowers(10) As String
    Public bytRegistrationIsValid As Byte
    Public strCoordinate1 As String
    Public strCoordinate2 As String

    Public Sub PlaySound1()
        ' An empty setting is replaced with "Hand" and written back to the shared field, so later
        ' calls see the default.
        If strSound1 = "" Then strSound1 = "Hand"
        Select Case strSound1
            Case "Asterisk" : My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Asterisk)
            Case "Beep" : My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Beep)
            Case "Exclamation" : My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Exclamation)
            Case "Hand" : My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Hand)
            Case "Question" : My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Question)
            Case Else
                ' Any name other than the five system sounds is played as a sound file path; a
                ' missing or unplayable file shows its error instead of throwing.
                Try
                    My.Computer.Audio.Play(strSound1)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Sound 1")
                End Try
        End Select
    End Sub

    Public Sub PlaySound2()
        ' Same scheme as PlaySound1, but the default written back when empty is "Exclamation".
        If strSound2 = "" Then strSound2 = "Exclamation"
        Select Case strSound2
            Case "Asterisk" : My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Asterisk)
            Case "Beep" : My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Beep)
            Case "Exclamation" : My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Exclamation)
            Case "Hand" : My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Hand)
            Case "Question" : My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Question)
            Case Else
                Try
                    My.Computer.Audio.Play(strSound2)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Sound 2")
                End Try
        End Select
    End Sub

    Public Function MakeNowSameSize(ByVal dteNow As DateTime) As String
        'makes the now same length so the Power Reading lines up
        Dim strTemp As String
        Dim intTemp As Integer

        strTemp = dteNow.ToString
        intTemp = Len(strTemp)
        ' Pads on the left to 22 characters and leaves longer strings unchanged; for example, a
        ' 19-character date string gets three leading spaces.
        If intTemp < 22 Then strTemp = StrDup(22 - intTemp, " ") & strTemp
        Return strTemp
    End Function

    Public Function MakeNumberNormal(ByVal strNumber As String) As String
        'formats numbers for display...
        Dim dblTemp As Double
        Dim strTemp As String
        Dim intTemp As Integer

        ' Val reads only the leading numeric part, then the format rounds to four decimals;
        ' "3.14159" becomes "3.1416" and gets two trailing spaces to reach 8 characters.
        dblTemp = Val(strNumber)
        strTemp = Format(dblTemp, "###.####")
        intTemp = Len(strTemp)
        If intTemp < 8 Then strTemp = strTemp & StrDup(8 - intTemp, " ")
        Return strTemp
    End Function

    Public Function MakeColorNameSameSize(ByVal strColor As String) As String
        Dim strTemp As String = strColor
        Dim intTemp As Integer = Len(strTemp)
        ' Six characters fits "Yellow", the longest name DetermineColor returns, so "Red" becomes
        ' "Red" plus three spaces.
        If intTemp < 6 Then strTemp = strTemp & StrDup(6 - intTemp, " ")
        Return strTemp
    End Function

    Public Function MakeFrequencySameSize(ByVal strFrequency As String) As String
        'makes the frequency string same length so music stays lined up
        Dim strTemp As String
        Dim intTemp As Integer

        strTemp = strFrequency
        ' Removes only the first carriage return found, then right-pads to four characters.
        strTemp = Replace(strTemp, vbCr, "", 1, 1)
        intTemp = Len(strTemp)
        If intTemp < 4 Then strTemp = strTemp & StrDup(4 - intTemp, " ")
        Return strTemp
    End Function

    ''' <summary>
    ''' Thresholds are parsed from the strings on every call; with green 5 and yellow 10, a level of
    ''' 7 is "Yellow" and 12 is "Red". "Black" remains only if no comparison succeeds, as with NaN.
    ''' </summary>
    Public Function DetermineColor(ByVal dblPowerLevel As Double) As String
        DetermineColor = "Black"


        If dblPowerLevel <= Val(strGreenValue) Then DetermineColor = "Green"

        If dblPowerLevel > Val(strGreenValue) And dblPowerLevel <= Val(strYellowValue) Then DetermineColor = "Yellow"

        If dblPowerLevel > Val(strYellowValue) Then DetermineColor = "Red"

    End Function

    Public Function EncryptTheText(ByVal strText As String) As String
        Dim strKey As String = "<encryption-key>"
        ' A new wrapper with the same passphrase on each call gives the same key and IV every
        ' time, so equal input text always yields equal output.
        Dim cryptoWrapper As New MeterInfo.Simple3Des(strKey)
        Return cryptoWrapper.EncryptData(strText)
    End Function

End Module

Public NotInheritable Class Simple3Des

    Private TripleDes As New TripleDESCryptoServiceProvider
    ''' <summary>
    ''' SHA1 yields 20 bytes; ReDim Preserve cuts them down or pads with zero bytes to the requested
    ''' length, so any key string maps to a key of the size TripleDES expects.
    ''' </summary>
    Private Function TruncateHash(ByVal key As String, _
          ByVal length As Integer) As Byte()

        Dim sha1 As New SHA1CryptoServiceProvider

        ' Hash the key.
        Dim keyBytes() As Byte = _
            System.Text.Encoding.Unicode.GetBytes(key)
        Dim hash() As Byte = sha1.ComputeHash(keyBytes)

        ' Truncate or pad the hash.
        ReDim Preserve hash(length - 1)
        Return hash
    End Function
    Sub New(ByVal key As String)
        ' Initialize the crypto provider.
        TripleDes.Key = TruncateHash(key, TripleDes.KeySize \ 8)
        TripleDes.IV = TruncateHash("", TripleDes.BlockSize \ 8)
    End Sub

    Public Function EncryptData( _
          ByVal plaintext As String) As String

        ' Convert the plaintext string to a byte array. 
        Dim plaintextBytes() As Byte = _
            System.Text.Encoding.Unicode.GetBytes(plaintext)

        ' Create the stream.
        Dim ms As New System.IO.MemoryStream
        ' Create the encoder to write to the stream.
        Dim encStream As New CryptoStream(ms, _
            TripleDes.CreateEncryptor(), _
            System.Security.Cryptography.CryptoStreamMode.Write)

        ' Use the crypto stream to write the byte array to the stream.
        encStream.Write(plaintextBytes, 0, plaintextBytes.Length)
        ' Writes the final padded block; without this call the last partial block would be missing
        ' from the output.
        encStream.FlushFinalBlock()

        ' Convert the encrypted stream to a printable string.
        Return Convert.ToBase64String(ms.ToArray)
    End Function

    Public Function DecryptData( _
          ByVal encryptedtext As String) As String

        ' Convert the encrypted text string to a byte array.
        Dim encryptedBytes() As Byte = _
            Convert.FromBase64String(encryptedtext)

        ' Create the stream.
        Dim ms As New System.IO.MemoryStream
        ' Create the decoder to write to the stream.
        Dim decStream As New CryptoStream(ms, _
            TripleDes.CreateDecryptor(), _
            System.Security.Cryptography.CryptoStreamMode.Write)

        ' Use the crypto stream to write the byte array to the stream.
        decStream.Write(encryptedBytes, 0, encryptedBytes.Length)
        ' Throws when the input was not produced with the same key, because the padding check
        ' fails.
        decStream.FlushFinalBlock()

        ' Convert the plaintext stream to a string.
        Return System.Text.Encoding.Unicode.GetString(ms.ToArray)
    End Function

End Class
