Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a test on a thread of its own, as the program's UI thread, so that each test gets new
''' default form instances, and answers the modal windows that the code under test opens.
''' </summary>
Public Module Ui

    ''' <summary>The texts of the message boxes shown, in order.</summary>
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly queAnswers As New Queue(Of Object)
    Private WithEvents tmrAnswer As System.Windows.Forms.Timer

    Public ReadOnly Property Home As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

    Private exFailure As Exception

    Public Sub RunUi(ByVal test As Action)
        Dim thrUi As New Thread(Sub()
                                    exFailure = Nothing
                                    Messages.Clear()
                                    queAnswers.Clear()
                                    AddHandler Application.ThreadException, AddressOf ThreadFailed
                                    tmrAnswer = New System.Windows.Forms.Timer With {.Interval = 50}
                                    tmrAnswer.Start()
                                    Try
                                        test()
                                    Catch ex As Exception
                                        Fail(ex)
                                    Finally
                                        RemoveHandler Application.ThreadException, AddressOf ThreadFailed
                                        tmrAnswer.Dispose()
                                        CloseAll()
                                    End Try
                                End Sub)
        thrUi.SetApartmentState(ApartmentState.STA)
        thrUi.Start()
        If Not thrUi.Join(TimeSpan.FromMinutes(2)) Then Throw New TimeoutException("The test's window did not close.")
        If exFailure IsNot Nothing Then Throw New Exception(exFailure.Message, exFailure)
    End Sub

    ''' <summary>
    ''' Keeps the first failure and closes every window, so that a failure inside a modal window
    ''' ends the test instead of leaving the window open.
    ''' </summary>
    Private Sub Fail(ByVal ex As Exception)
        If exFailure Is Nothing Then exFailure = ex
        CloseAll()
    End Sub

    Private Sub ThreadFailed(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs)
        Fail(e.Exception)
    End Sub

    Private Sub CloseAll()
        For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList
            frm.Close()
        Next
    End Sub

    ''' <summary>
    ''' Queues answers for the next modal windows: a DialogResult for a message box, a path for a
    ''' file dialog, or Nothing to cancel it, and an Action(Of Form) for another modal form, which
    ''' it runs with that form. A message box with no answer queued gets OK.
    ''' </summary>
    Public Sub Answer(ByVal ParamArray objAnswers() As Object)
        If objAnswers Is Nothing Then objAnswers = {Nothing}
        For Each obj As Object In objAnswers
            queAnswers.Enqueue(obj)
        Next
    End Sub

    ''' <summary>Opens a dialog from a menu, runs actDialog on it, then closes it as its File > Exit does.</summary>
    Public Sub WithDialog(Of T As Form)(ByVal mnuItem As ToolStripMenuItem, ByVal actDialog As Action(Of T))
        Answer(New Action(Of Form)(Sub(frm)
                                       actDialog(CType(frm, T))
                                       frm.Close()
                                   End Sub))
        mnuItem.PerformClick()
    End Sub

    Private Function FieldOf(ByVal obj As Object, ByVal strName As String) As Object
        Dim t As Type = obj.GetType
        Do Until t.GetField(strName, BindingFlags.Instance Or BindingFlags.NonPublic) IsNot Nothing
            t = t.BaseType
        Loop
        Return t.GetField(strName, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(obj)
    End Function

    Private Sub tmrAnswer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrAnswer.Tick
        ' The newest window first: it is the one waiting for an answer.
        For Each frm As Form In Application.OpenForms.Cast(Of Form).Reverse.ToList
            If Not frm.Visible Then Continue For
            Select Case frm.GetType.Name
                Case "MessageBoxForm"
                    Messages.Add(CStr(FieldOf(frm, "msgbox_text")))
                    frm.DialogResult = If(queAnswers.Count > 0, CType(queAnswers.Dequeue(), DialogResult), DialogResult.OK)
                Case "DialogForm"
                    Dim objPath As Object = If(queAnswers.Count > 0, queAnswers.Dequeue(), Nothing)
                    Dim dlg As Object = FieldOf(frm, "owner")
                    If objPath Is Nothing Then
                        CType(FieldOf(dlg, "cancelButton"), Button).PerformClick()
                    Else
                        CType(FieldOf(dlg, "fileNameComboBox"), ComboBox).Text = CStr(objPath)
                        CType(FieldOf(dlg, "openSaveButton"), Button).PerformClick()
                    End If
                Case Else
                    ' Any other modal form goes to the next answer that is an action.
                    If Not frm.Modal OrElse queAnswers.Count = 0 OrElse Not TypeOf queAnswers.Peek() Is Action(Of Form) Then Continue For
                    ' Run after this tick, so that the timer answers the windows the action opens.
                    Dim actAnswer = CType(queAnswers.Dequeue(), Action(Of Form))
                    frm.BeginInvoke(New MethodInvoker(Sub()
                                                          Try
                                                              actAnswer(frm)
                                                          Catch ex As Exception
                                                              Fail(ex)
                                                          End Try
                                                      End Sub))
            End Select
            Exit For
        Next
    End Sub

    ''' <summary>
    ''' Starts the main form as the program does, on a fresh registry key (holding only the trial
    ''' key given) and with no log files.
    ''' </summary>
    Public Function StartMain(Optional ByVal strTrialKey As String = Nothing) As MeterInfo.frmMain
        ClearSettingsAndFiles()
        If strTrialKey IsNot Nothing Then Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Software\Telvelia.com\Meter Info\Registration", "Key", strTrialKey)
        Dim frm As MeterInfo.frmMain = MeterInfo.My.MyProject.Forms.frmMain
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>Deletes the program's registry key and its files in My Documents.</summary>
    Public Sub ClearSettingsAndFiles()
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\Telvelia.com", False)
        For Each strFile As String In Directory.GetFiles(Home, "Meter Info*")
            File.Delete(strFile)
        Next
    End Sub

    Public ReadOnly Property LogFile As String = Path.Combine(Home, "Meter Info.txt")

    Public Function Stub(ByVal strName As String) As String
        Return Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs", strName))
    End Function

    Public Function RegistryValue(ByVal strKey As String, ByVal strName As String) As Object
        Return Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Software\Telvelia.com\Meter Info\" & strKey, strName, Nothing)
    End Function

End Module

''' <summary>
''' Runs a serial-port stand-in from stubs/ on a port of its own, and stops it on Dispose.
''' </summary>
Public Class StandIn
    Implements IDisposable

    Private Shared intLastPort As Integer = 60
    Public ReadOnly Port As String
    Private ReadOnly prcStandIn As Process

    ''' <summary>The meter, sending these lines one every strInterval seconds once the port is open.</summary>
    Public Sub New(ByVal strLines As IEnumerable(Of String), Optional ByVal strInterval As String = "0.02")
        Me.New("meter", "-i " & strInterval & " " & WriteLines(strLines))
    End Sub

    Public Sub New(ByVal strStub As String, ByVal strArguments As String)
        intLastPort += 1
        Port = "/dev/ttyUSB" & intLastPort
        prcStandIn = Process.Start(New ProcessStartInfo(Stub(strStub), "-p " & Port & " " & strArguments) With {.UseShellExecute = False})
        Dim dteEnd As Date = Now.AddSeconds(10)
        Do Until File.Exists(Port) Or Now > dteEnd
            Threading.Thread.Sleep(50)
        Loop
    End Sub

    Private Shared Function WriteLines(ByVal strLines As IEnumerable(Of String)) As String
        Dim strFile As String = Path.GetTempFileName()
        File.WriteAllLines(strFile, strLines)
        Return strFile
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' A TERM lets socat remove its link.
        Process.Start("kill", prcStandIn.Id.ToString).WaitForExit()
        prcStandIn.WaitForExit()
    End Sub

End Class
