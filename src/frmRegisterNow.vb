''' <summary>
''' Collects a registration code, checks it against a web page loaded into WebBrowser1, and records
''' success in the shared bytRegistrationIsValid flag and a registry key. Submitting disables the
''' button, and the result arrives later in DocumentCompleted. That handler reads the page text and
''' re-enables the button only when the code is rejected or the check fails. One code, recognised by
''' its encrypted form, skips the web check entirely.
''' </summary>
Public Class frmRegisterNow

    ''' <summary>
    ''' Set when submitting and read in DocumentCompleted to choose which registry value to write.
    ''' Load clears it.
    ''' </summary>
    Dim blnSpecialResetCode As Boolean

    Private Sub btnRegisterNow_Click(sender As Object, e As System.EventArgs) Handles btnRegisterNow.Click

        System.Diagnostics.Process.Start("https://www.telvelia.com/MeterInfo/")

    End Sub

    Private Sub frmRegisterNow_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        If blnChangeFormTitle = True Then
            With Me
                .Text = "Meter Info Software"
            End With
        End If

        txtRegisterNow.Text = "https://www.telvelia.com/MeterInfo/"

        ' Each time the form loads, the shared state starts as not registered (0).
        bytRegistrationIsValid = 0
        blnSpecialResetCode = False

    End Sub

    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click

        Me.Close()

    End Sub

    Private Sub btnRegistrationCode_Click(sender As System.Object, e As System.EventArgs) Handles btnRegistrationCode.Click

        If txtRegistrationCode.Text = "" Then

            Exit Sub

        End If

        ' Stays disabled after a successful registration, which leaves no way to submit again.
        btnRegistrationCode.Enabled = False

        ' Compares the encrypted input to a fixed value instead of the plain code.
        If EncryptTheText(txtRegistrationCode.Text) = "4X/Tksm2km7QveH2M/XSPk2recbgqobbCohsxekTJjt3Uf7/17QBvOCM6fdTfoOT" Then

            SpecialProblemCodeEntered()

            Exit Sub

        End If

        ' Only an uppercase letter O counts, since Contains is case-sensitive.
        If txtRegistrationCode.Text.Contains("O") = True Then

            blnSpecialResetCode = True

        End If

        Try

            WebBrowser1.Navigate("https://www.telvelia.com/MeterInfo/register.php?KEY=" & txtRegistrationCode.Text)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Submit Registration Code")
            btnRegistrationCode.Enabled = True
        End Try

    End Sub

    Private Sub SpecialProblemCodeEntered()

        MsgBox("Code is valid.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Submit Registration Code")

        bytRegistrationIsValid = 1

        Try

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Telvelia.com\Meter Info\Registration", "Key", "2066794121")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Save Registry Setting")
        End Try

    End Sub

    Private Sub WebBrowser1_DocumentCompleted(sender As System.Object, e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

        Dim mystr As String

        mystr = WebBrowser1.Document.Body.InnerText

        ' "Yes" is tested before "No", so a page containing both counts as valid.
        If Not InStr(mystr, "Yes") = 0 Then

            'system message
            MsgBox("Code is valid.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Submit Registration Code")

            bytRegistrationIsValid = 1

            Try

                If blnSpecialResetCode = True Then

                    Dim dtNew As Date
                    Dim rInt As Int32

                    dtNew = DateAdd(DateInterval.Day, 10, Today)
                    ' Stores the hash of the date ten days from today, so this value depends on
                    ' the day of registration.
                    rInt = dtNew.GetHashCode
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Telvelia.com\Meter Info\Registration", "Key", CStr(rInt))

                    ' Value 2 marks registration through the reset path, unlike 1 for the normal
                    ' path.
                    bytRegistrationIsValid = 2

                Else

                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Telvelia.com\Meter Info\Registration", "Key", "2066794121")

                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Save Registry Setting")
            End Try

        Else

            If Not InStr(mystr, "No") = 0 Then

                MsgBox("Code is not valid!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Submit Registration Code")

            Else

                ' Any page with neither word is treated as an error and shown in full.
                MsgBox("An error occured while verifying your registration code." & vbCrLf & vbCrLf & mystr, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Submit Registration Code")

            End If

            txtRegistrationCode.Focus()
            btnRegistrationCode.Enabled = True

        End If

    End Sub

End Class
