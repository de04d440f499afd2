' Stand-in for the one member of My.Computer.FileSystem that fails under Mono:
' DeleteFile(file, UIOption, RecycleOption) throws for an existing file. Here it moves the file
' into the user's trash folder (the freedesktop.org trash). RenameFile is handed on unchanged.
Namespace My

    Partial Friend Class MyComputer

        Private ReadOnly trashFileSystem As New TrashFileSystem

        Public Shadows ReadOnly Property FileSystem As TrashFileSystem
            Get
                Return trashFileSystem
            End Get
        End Property

    End Class

    Friend Class TrashFileSystem

        Public Sub RenameFile(ByVal file As String, ByVal newName As String)
            Microsoft.VisualBasic.FileIO.FileSystem.RenameFile(file, newName)
        End Sub

        ''' <summary>
        ''' The caller sends the file to the recycle bin, so that is what this does whatever the
        ''' options say.
        ''' </summary>
        Public Sub DeleteFile(ByVal file As String, ByVal showUI As Microsoft.VisualBasic.FileIO.UIOption, ByVal recycle As Microsoft.VisualBasic.FileIO.RecycleOption)
            Dim dataHome As String = Environment.GetEnvironmentVariable("XDG_DATA_HOME")
            If String.IsNullOrEmpty(dataHome) Then dataHome = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".local/share")
            Dim trash As String = IO.Path.Combine(dataHome, "Trash")
            IO.Directory.CreateDirectory(IO.Path.Combine(trash, "files"))
            IO.Directory.CreateDirectory(IO.Path.Combine(trash, "info"))

            ' A name already in the trash gets a number, as the desktop does.
            Dim name As String = IO.Path.GetFileName(file)
            Dim number As Integer = 1
            While IO.File.Exists(IO.Path.Combine(trash, "files", name))
                number += 1
                name = IO.Path.GetFileNameWithoutExtension(file) & "." & number & IO.Path.GetExtension(file)
            End While

            IO.File.WriteAllText(IO.Path.Combine(trash, "info", name & ".trashinfo"), "[Trash Info]" & vbLf & "Path=" & Uri.EscapeUriString(IO.Path.GetFullPath(file)) & vbLf & "DeletionDate=" & DateTime.Now.ToString("yyyy-MM-ddTHH:mm:ss") & vbLf)
            IO.File.Move(file, IO.Path.Combine(trash, "files", name))
        End Sub

    End Class

End Namespace
