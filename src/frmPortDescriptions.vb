''' <summary>
''' Runs the wmic command-line tool to list Win32_SerialPort entries and shows its text output in
''' txtOutput. The tool runs without a window and its output is read through a redirected stream.
''' </summary>
Public Class frmPortDescriptions

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        GetPortDescriptions()

    End Sub

    ''' <summary>
    ''' Clears the box first, so each click shows only the latest run's output or error message.
    ''' </summary>
    Private Sub GetPortDescriptions()

        Dim proc As New Process
        Dim lines() As String

        txtOutput.Text = ""

        Try

            With proc.StartInfo
                .FileName = "wmic"
                .Arguments = "path Win32_SerialPort"
                .UseShellExecute = False
                .CreateNoWindow = True
                .RedirectStandardOutput = True
            End With
            proc.Start()
            ' Reading all output before WaitForExit keeps the child from blocking on a full output
            ' buffer.
            Dim output As String = proc.StandardOutput.ReadToEnd()
            proc.WaitForExit()

            ' Each split piece is re-appended with a CRLF, so the text ends with an extra line
            ' break.
            lines = Split(output, vbCrLf)

            For Each s As String In lines

                txtOutput.Text = txtOutput.Text & s & vbCrLf

            Next

        Catch ex As Exception
            txtOutput.Text = txtOutput.Text & ex.Message & vbCrLf
        End Try
        ' Sits after the Try block, so the process is disposed whether or not starting or reading
        ' failed.
        proc.Dispose()

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click

        Me.Close()

    End Sub

End Class
