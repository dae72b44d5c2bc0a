''' <summary>
''' Closes itself on Timer1's first tick after loading, so it acts as a short-lived notice.
''' </summary>
Public Class frmPopup


    Private Sub frmPopup_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Timer1.Enabled = True

    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick

        Timer1.Enabled = False
        Me.Close()

    End Sub

End Class
