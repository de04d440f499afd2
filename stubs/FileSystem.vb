' Stand-in for VellaZa.Suite.FileSystem, the maker's file library that no registry serves:
' only the members Romulator calls, doing the work with System.IO and 7-Zip's command line.
Namespace Suite.FileSystem

    Friend Module Attempt

        ' Summary:
        ' Runs the action; False when it throws.
        Function Succeeds(ByVal action As Action) As Boolean
            Try
                action()
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

    End Module

    Public Class Path

        Public Shared Function Exists(ByVal folder As String) As Boolean
            Return IO.Directory.Exists(folder)
        End Function

        ' Summary:
        ' True when a file can be written in the folder; appName names the probe file.
        Public Shared Function IsWritable(ByVal folder As String, ByVal appName As String) As Boolean
            Dim probe As String = IO.Path.Combine(folder, appName & "." & Guid.NewGuid().ToString("N") & ".tmp")
            Return Succeeds(Sub()
                                IO.File.WriteAllText(probe, "")
                                IO.File.Delete(probe)
                            End Sub)
        End Function

        ' Summary:
        ' Every file under folder that matches pattern, subfolders included. The callers pass
        ' Nothing for the list, so a new one is made.
        Public Shared Function RecurseDirectory(ByVal folder As String, ByVal files As List(Of String), ByVal pattern As String) As List(Of String)
            If files Is Nothing Then files = New List(Of String)
            files.AddRange(IO.Directory.GetFiles(folder, pattern, IO.SearchOption.AllDirectories))
            Return files
        End Function

    End Class

    Public Class General

        ' Summary:
        ' Opens the address with the desktop's default opener, xdg-open; False when it could not
        ' be started.
        Public Shared Function LaunchBrowser(ByVal url As String) As Boolean
            Return Succeeds(Sub() Process.Start(New ProcessStartInfo("xdg-open", """" & url & """") With {.UseShellExecute = False}))
        End Function

    End Class

End Namespace

Namespace Suite.FileSystem.File

    Public Class General

        Public Shared Function Exists(ByVal fileName As String) As Boolean
            Return IO.File.Exists(fileName)
        End Function

        Public Shared Function Filesize(ByVal fileName As String) As Long
            Return New IO.FileInfo(fileName).Length
        End Function

        Public Shared Function Delete(ByVal fileName As String) As Boolean
            Return Succeeds(Sub() IO.File.Delete(fileName))
        End Function

        ' Summary:
        ' Copies the file, replacing one already at the destination; False on failure.
        Public Shared Function Copy(ByVal source As String, ByVal destination As String) As Boolean
            Return Succeeds(Sub() IO.File.Copy(source, destination, True))
        End Function

        ' Summary:
        ' Moves the file, replacing one already at the destination; False on failure.
        Public Shared Function Move(ByVal source As String, ByVal destination As String) As Boolean
            Return Succeeds(Sub()
                                If IO.File.Exists(destination) Then IO.File.Delete(destination)
                                IO.File.Move(source, destination)
                            End Sub)
        End Function

    End Class

End Namespace

Namespace Suite.FileSystem.Archiving

    ' Summary:
    ' Writes zip or 7z archives through 7-Zip's command-line program.
    Public Class Archive

        Public Enum ArchiveType
            Zip
            SevenZip
        End Enum

        Private ReadOnly sevenZipPath As String

        Public Property Archiver As ArchiveType = ArchiveType.Zip
        Public Property CompressionLevel As Integer = 5
        Public Property SolidArchive As Boolean
        Public Property Filename As String = ""
        Public ReadOnly Property Items As New List(Of String)
        Public ReadOnly Property LastOperationTime As TimeSpan

        Public Sub New(ByVal sevenZipPath As String)
            Me.sevenZipPath = sevenZipPath
        End Sub

        Public ReadOnly Property ArchiveExtension As String
            Get
                Return If(Archiver = ArchiveType.SevenZip, ".7z", ".zip")
            End Get
        End Property

        ' Summary:
        ' Compresses Items into Filename; True when 7-Zip reports success.
        Public Function Compress() As Boolean
            Dim arguments As String = "a -y -bd " & If(Archiver = ArchiveType.SevenZip, "-t7z -ms=" & If(SolidArchive, "on", "off"), "-tzip") & " -mx=" & CompressionLevel.ToString() & " """ & Filename & """"
            For Each item As String In Items
                arguments &= " """ & item & """"
            Next
            Dim started As DateTime = DateTime.Now
            Try
                Dim info As New ProcessStartInfo(sevenZipPath, arguments)
                info.UseShellExecute = False
                info.CreateNoWindow = True
                info.RedirectStandardOutput = True
                Using sevenZip As Process = Process.Start(info)
                    sevenZip.StandardOutput.ReadToEnd()
                    sevenZip.WaitForExit()
                    Return sevenZip.ExitCode = 0
                End Using
            Catch ex As Exception
                Return False
            Finally
                _LastOperationTime = DateTime.Now - started
            End Try
        End Function

    End Class

End Namespace
