' Stand-in, built into the program only off Windows, for the one member of Visual Basic's
' My.Computer.FileSystem that fails under Mono here: DeleteFile(file, UIOption, RecycleOption),
' which Mono's runtime sends to DeleteDirectory. It asks first with UIOption.AllDialogs, throws
' OperationCanceledException on No, and moves the file into the desktop trash
' (~/.local/share/Trash, with its .trashinfo) for RecycleOption.SendToRecycleBin, or deletes it.
' The other members the program calls are handed to the runtime's own FileSystemProxy.
Imports Microsoft.VisualBasic.FileIO

Namespace My

    Partial Friend Class MyComputer

        Private ReadOnly m_FileSystem As New FileSystemStandIn(MyBase.FileSystem)

        Public Shadows ReadOnly Property FileSystem As FileSystemStandIn
            Get
                Return m_FileSystem
            End Get
        End Property

    End Class

    Friend Class FileSystemStandIn

        Private ReadOnly fsRuntime As Microsoft.VisualBasic.MyServices.FileSystemProxy

        Public Sub New(ByVal fsProxy As Microsoft.VisualBasic.MyServices.FileSystemProxy)
            fsRuntime = fsProxy
        End Sub

        Public ReadOnly Property SpecialDirectories As Microsoft.VisualBasic.MyServices.SpecialDirectoriesProxy
            Get
                Return fsRuntime.SpecialDirectories
            End Get
        End Property

        Public Function CombinePath(ByVal baseDirectory As String, ByVal relativePath As String) As String
            Return fsRuntime.CombinePath(baseDirectory, relativePath)
        End Function

        Public Function FileExists(ByVal file As String) As Boolean
            Return fsRuntime.FileExists(file)
        End Function

        Public Sub WriteAllText(ByVal file As String, ByVal text As String, ByVal append As Boolean)
            fsRuntime.WriteAllText(file, text, append)
        End Sub

        Public Sub DeleteFile(ByVal file As String, ByVal showUI As UIOption, ByVal recycle As RecycleOption)
            Dim strTrash As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Trash")
            Dim strName As String = IO.Path.GetFileName(file)
            Dim intCopy As Integer = 1

            If Not IO.File.Exists(file) Then Throw New IO.FileNotFoundException("Could not find file '" & file & "'.", file)
            If showUI = UIOption.AllDialogs Then
                If MsgBox(If(recycle = RecycleOption.SendToRecycleBin, "Move """ & strName & """ to the trash?", "Delete """ & strName & """ for good?"), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Delete File") <> MsgBoxResult.Yes Then
                    Throw New OperationCanceledException("The operation was canceled.")
                End If
            End If
            If recycle = RecycleOption.DeletePermanently Then
                IO.File.Delete(file)
                Exit Sub
            End If

            ' A name already in the trash gets a number, as "Meter Info.2.txt".
            Do While IO.File.Exists(IO.Path.Combine(strTrash, "files", strName))
                intCopy = intCopy + 1
                strName = IO.Path.GetFileNameWithoutExtension(file) & "." & intCopy & IO.Path.GetExtension(file)
            Loop
            IO.Directory.CreateDirectory(IO.Path.Combine(strTrash, "files"))
            IO.Directory.CreateDirectory(IO.Path.Combine(strTrash, "info"))
            IO.File.WriteAllText(IO.Path.Combine(strTrash, "info", strName & ".trashinfo"), "[Trash Info]" & vbLf & "Path=" & New Uri(IO.Path.GetFullPath(file)).AbsolutePath & vbLf & "DeletionDate=" & Now.ToString("yyyy-MM-ddTHH:mm:ss") & vbLf)
            IO.File.Move(file, IO.Path.Combine(strTrash, "files", strName))
        End Sub

    End Class

End Namespace
