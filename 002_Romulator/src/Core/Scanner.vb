' Renames ROM files found under the configured source folder after identifying each by its CRC32
' in the database, then optionally archives, copies or moves them. Start reads the settings,
' configures the shared Archive and runs StartThread on a background thread. StartThread walks the
' file list, hashes each non-archive file, builds its new name through InjectCodes and passes it
' to Relocate. The worker writes the shared fields Files, FileIndex, TotalPercentComplete and
' ProgressPadFormat, and Relocate reads them for its status text. Stop sets a flag that the worker
' checks after each file.
Option Explicit On
Option Infer Off
Option Strict On

Imports VellaZa.Suite.Core
Imports VellaZa.Suite.FileSystem
Imports VellaZa.Suite.FileSystem.Archiving

Namespace Core

    ''' <summary>
    ''' Every member is Shared, so only one set of scan state exists; starting a second job
    ''' overwrites the fields a running thread is still reading.
    ''' </summary>
    Friend Class Scanner

#Region " Properties/Objects/Variables/Constants "

#Region " Objects "

        ''' <summary>
        ''' Folder passed to CreateLists, stored here so the CreateListsThread worker can read it
        ''' after it starts.
        ''' </summary>
        Private Shared ListsSource As String = ""
        ''' <summary>
        ''' One archiver serves every file. Start sets its format and compression once per run, and
        ''' Relocate sets Filename and Items for each ROM.
        ''' </summary>
        Private Shared Archive As New Archive(Common.Locations.File.SevenZip)

#End Region

#Region " Variables "

        Private Shared scannerThread As Threading.Thread
        Private Shared CreateListsMainThread As Threading.Thread

        ''' <summary>
        ''' Result of the recursive scan. Each run replaces it entirely, and Relocate reads its
        ''' Count for status text.
        ''' </summary>
        Private Shared Files As New List(Of String)

        ''' <summary>
        ''' StopScanning is set by Stop, usually from another thread, and polled once per file by
        ''' StartThread.
        ''' </summary>
        Private Shared SourceWritable, StopScanning As Boolean

        Private Shared TotalPercentComplete, FileIndex As Int32
        ''' <summary>
        ''' A run of zeros as long as the digit count of Files.Count, used as a Format pattern so
        ''' the file counter keeps a fixed width.
        ''' </summary>
        Private Shared ProgressPadFormat As String = ""

#End Region

#End Region

#Region " Sub "

#Region " Start "

        ''' <summary>
        ''' Resets the progress counters before the worker starts, so the counter and percentage
        ''' begin at zero on every run.
        ''' </summary>
        Friend Shared Sub Start()

            StopScanning = False
            TotalPercentComplete = 0
            FileIndex = 0
            ProgressPadFormat = ""

            SourceWritable = Path.IsWritable(Common.Settings.Main.Folders.Source, "Romulator")

            ' Zip is the fallback; the Select below replaces it only when the setting is one of
            ' the two recognised archive types.
            Archive.Archiver = Archive.ArchiveType.Zip

            Archive.CompressionLevel = Common.Settings.Main.Archive.Compression
            Archive.SolidArchive = False

            Select Case Common.Settings.Main.Archive.ArchiveType

                Case Romulator.Enumerations.ArchiveType.Zip

                    Archive.Archiver = Archive.ArchiveType.Zip

                Case Romulator.Enumerations.ArchiveType.SevenZip

                    Archive.Archiver = Archive.ArchiveType.SevenZip

            End Select

            Common.Gui.ProgressTotal(0)

            ' The scan runs off the UI thread. IsBackground means it will not keep the process
            ' alive if the application closes mid-scan.
            scannerThread = New Threading.Thread(AddressOf StartThread)

            scannerThread.Name = "Scanner"
            scannerThread.IsBackground = True
            scannerThread.Priority = Threading.ThreadPriority.Normal

            scannerThread.Start()

        End Sub

        ''' <summary>
        ''' Worker body. Each file is either counted as an archive or hashed, looked up and, when
        ''' known, renamed and relocated. Progress is updated after every file, and finishing or
        ''' stopping re-enables the Start button.
        ''' </summary>
        Public Shared Sub StartThread()

            Dim ArchivedFilesCount As Int32

            ArchivedFilesCount = 0

            Common.Logging.Add(Enumerations.LogType.Information, "Scanning for files ...")

            ' Every file under the source folder, in every subfolder, is collected before any
            ' processing begins.
            Files = Path.RecurseDirectory(Common.Settings.Main.Folders.Source, Nothing, "*.*")

            Common.Logging.EditLastLine(Romulator.Enumerations.LogType.Information, "Scanning for files ... found " & Files.Count.ToString("N0") & " files for processing.")

            ' With nothing to process, the loop and the completion summary are both skipped.
            If Files.Count = 0 Then

                Common.Logging.Add(Enumerations.LogType.Information, "No files found for processing. Exiting.")
                Exit Sub

            End If

            Common.Gui.Status("Processing " & Files.Count.ToString("N0") & " files ...")

            Dim hash As New Cryptography.Hashing.crc32

            Dim crc32 As String = ""
            Dim newName As String = ""

            'work out how much we need to pad the progress file index
            For Each digit As Char In Files.Count.ToString
                ' One zero per digit of the count. For 1234 files the pattern is "0000", so file 5
                ' shows as "0005/1234".
                ProgressPadFormat += "0"
            Next

            For Each _File As String In Files

                ' Archives are only counted for the summary; they are never hashed or renamed.
                If Not IsFileAnArchive(_File) Then

                    Common.Gui.Status("[" & Format(FileIndex + 1, ProgressPadFormat) & "/" & Format(Files.Count, ProgressPadFormat) & ": " & Format(TotalPercentComplete, "00") & "%] CRCing: " & IO.Path.GetFileName(_File))

                    ' A file can disappear between the scan and this point, so it is checked again
                    ' before hashing.
                    If VellaZa.Suite.FileSystem.File.General.Exists(_File) Then

                        Common.Logging.Add(Enumerations.LogType.Information, "  [???] " & IO.Path.GetFileName(_File) & " -> Calculating CRC hash ...")

                        ' A result of Nothing is treated as a read failure, handled in the Else
                        ' branch below.
                        crc32 = hash.CRC(_File)

                        If crc32 IsNot Nothing Then

                            Dim Rom As Types.Rom = Database.FindRomByCRC(crc32)

                            If Rom IsNot Nothing Then

                                ' The new name comes from the configured mask. A Nothing result
                                ' leaves the file untouched.
                                newName = InjectCodes(Rom, Common.Settings.Main.Naming.NamingMask)

                                If newName IsNot Nothing Then

                                    Relocate(Rom, _File, newName)

                                End If

                            Else

                                ' Overwrites the "Calculating CRC hash" line so the log keeps one
                                ' line per file.
                                Common.Logging.EditLastLine(Enumerations.LogType.Unknown, "  [???] " & IO.Path.GetFileName(_File) & " -> Unknown file.")

                            End If

                        Else

                            Common.Logging.Add(Enumerations.LogType.Failed, "Couldn't read file: " & IO.Path.GetFileName(_File))

                        End If
                    End If

                Else

                    ArchivedFilesCount += 1

                End If

                ' Incremented for every file, including archives and failures, so the percentage
                ' covers the whole list.
                FileIndex += 1

                TotalPercentComplete = CType(Numeric.GetPercentage(FileIndex, Files.Count), Int32)

                Common.Gui.ProgressTotal(TotalPercentComplete)

                ' Checked only after the current file has finished, so a rename or archive already
                ' in progress completes before the worker exits.
                If StopScanning Then

                    Common.Logging.Add(Enumerations.LogType.Information, "Scanning stopped by user at " & TotalPercentComplete.ToString & "%. Clicking Start in future will resume from this same point.")
                    Common.Gui.Status("Scanning stopped by user at " & TotalPercentComplete.ToString & "%. " & FileIndex.ToString("N0") & " of " & Files.Count.ToString("N0") & " files processed.")

                    Common.Gui.ProgressTotal(-1)
                    Common.Gui.StartButtonState("Start", True)

                    Exit Sub

                End If
            Next

            Dim Message As String = ArchivedFilesCount.ToString("N0") & " archive(s) ignored."
            ' When no archives were seen, the sentence is dropped from both summaries.
            If ArchivedFilesCount = 0 Then Message = ""

            Common.Logging.Add(Enumerations.LogType.Information, "Processing has completed. " & FileIndex.ToString("N0") & " of " & Files.Count.ToString("N0") & " files processed. " & Message)
            Common.Gui.Status("Processing " & Files.Count.ToString("N0") & " files ... complete. " & Message)

            Common.Gui.ProgressTotal(-1)
            Common.Gui.StartButtonState("Start", True)

        End Sub

#End Region

#Region " CreateLists "

        ''' <summary>
        ''' Stores the folder and starts a background worker. An empty path returns at once, leaving
        ''' the progress state and any running thread untouched.
        ''' </summary>
        Friend Shared Sub CreateLists(ByVal path As String)

            ListsSource = path

            If ListsSource.Length = 0 Then Exit Sub

            StopScanning = False
            TotalPercentComplete = 0
            FileIndex = 0
            ProgressPadFormat = ""

            Common.Gui.ProgressTotal(0)

            CreateListsMainThread = New Threading.Thread(AddressOf CreateListsThread)

            CreateListsMainThread.Name = "Create Lists"
            CreateListsMainThread.IsBackground = True
            CreateListsMainThread.Priority = Threading.ThreadPriority.Normal
            CreateListsMainThread.Start()

        End Sub

        ''' <summary>
        ''' Scans the stored folder, logs how many files were found and sets the status line.
        ''' </summary>
        Private Shared Sub CreateListsThread()

            Common.Logging.Add(Enumerations.LogType.Information, "Scanning for files ...")

            Files = Path.RecurseDirectory(ListsSource, Nothing, "*.*")

            Common.Logging.EditLastLine(Enumerations.LogType.Information, "Scanning for files ... found " & Files.Count.ToString("N0") & " files for processing.")

            If Files.Count = 0 Then

                Common.Logging.Add(Enumerations.LogType.Information, "No files found for processing. Exiting.")

                Exit Sub

            End If

            Common.Gui.Status("Processing " & Files.Count.ToString("N0") & " files ...")

        End Sub

#End Region

#Region " Stop "

        ''' <summary>
        ''' Only raises the flag; the worker notices it after finishing its current file.
        ''' </summary>
        Friend Shared Sub [Stop]()

            StopScanning = True

        End Sub

#End Region

#End Region

#Region " Functions "

        ''' <summary>
        ''' Runs the checks in order and stops at the first failure, showing one warning dialog and
        ''' returning False.
        ''' </summary>
        Friend Shared Function PrescanValidationIsOK() As Boolean

            If Common.Settings.Main.Folders.Source Is Nothing OrElse Common.Settings.Main.Folders.Source.Length = 0 Then

                MessageBox.Show("The ROMs Source directory has not been specified.", "No Source Directory", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False

            End If

            If Not Path.Exists(Common.Settings.Main.Folders.Source) Then
                MessageBox.Show("The ROMs Source directory does not appear to exist.", "Invalid Source Directory", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If

            ' A destination is required only when a copy mode is set, and only its length is
            ' tested here.
            If Common.Settings.Main.Folders.CopyMode <> Enumerations.CopyMode.None AndAlso Common.Settings.Main.Folders.Destination.Length = 0 Then

                MessageBox.Show("The Relocation destination directory does not appear to exist.", "Invalid Relocation Directory", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False

            End If

            If Common.Settings.Main.Naming.NamingMask.Length = 0 Then

                MessageBox.Show("No naming mask has been specified. Use the Naming area of the Settings window to specify a mask.", "No Naming Mask", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False

            End If

            Return True

        End Function

        ''' <summary>
        ''' Builds a file name by replacing each %token% in the mask with the ROM's fields. For
        ''' example, mask "%number% - %name% %region%.%ext%" with Number "0123", Name "Game", Region
        ''' "Europe" and Extension "gba" gives "0123 - Game (Europe).gba".
        ''' </summary>
        Friend Shared Function InjectCodes(ByRef rom As Romulator.Types.Rom, ByVal mask As String) As String

            Dim crc32, dumper, extra, region, out As String

            ' An empty mask falls back to "Number - Name.Extension".
            If mask.Length = 0 Then Return rom.Number & " - " & rom.Name & "." & rom.Extension

            out = mask

            region = rom.Region

            ' Optional fields are wrapped in parentheses only when they are non-empty, so an empty
            ' field removes its token without leaving "()" behind.
            If region.Length > 0 Then

                region = "(" & region & ")"

            End If

            dumper = rom.Dumper

            If dumper.Length > 0 Then

                dumper = "(" & dumper & ")"

            End If

            crc32 = rom.CRC

            If crc32.Length > 0 Then

                crc32 = "(" & crc32 & ")"

            End If

            extra = rom.Extra

            If extra.Length > 0 Then

                extra = "(" & extra & ")"

            End If

            ' Val returns 0 for an empty or non-numeric number, as well as for "0000"; in all
            ' these cases the extra field is dropped.
            If Val(rom.Number) = 0 Then

                extra = ""

            End If

            ' "%system%" is replaced before "%systemfull%". The longer token does not contain
            ' "%system%", so the order does not corrupt it.
            out = out.Replace("%number%", rom.Number)
            out = out.Replace("%name%", rom.Name)
            out = out.Replace("%region%", region)
            out = out.Replace("%dumper%", dumper)
            out = out.Replace("%crc%", crc32)
            out = out.Replace("%extra%", extra)

            out = out.Replace("%system%", rom.System)
            out = out.Replace("%systemfull%", rom.SystemReadable)
            out = out.Replace("%ext%", rom.Extension)

            ' Trim removes spaces left at either end when the outer tokens were empty.
            Return out.Trim

        End Function

        ''' <summary>
        ''' Renames the file in place, optionally archives it, then optionally copies or moves the
        ''' result to the destination. It returns the copy or move outcome, and False on any failure
        ''' or when no copy mode is set.
        ''' </summary>
        Private Shared Function Relocate(ByVal rom As Romulator.Types.Rom, ByVal file As String, ByVal newFilename As String) As Boolean

            Dim OriginalSize, NewSize As Int64

            Dim Filename As String = IO.Path.Combine(IO.Path.GetDirectoryName(file), newFilename)
            Dim destinationFilename As String

            ' If the target name already exists, for example because an earlier run renamed this
            ' file, the rename is skipped and processing continues with the existing file.
            If Not VellaZa.Suite.FileSystem.File.General.Exists(Filename) Then

                Try

                    Common.Logging.EditLastLine(Enumerations.LogType.Information, "  [" & rom.System & "] " & IO.Path.GetFileName(file) & " -> " & newFilename)

                    My.Computer.FileSystem.RenameFile(file, newFilename)

                Catch ex As Exception

                    Common.Logging.Add(Enumerations.LogType.Failed, "Error renaming ROM file '" & IO.Path.GetFileName(file) & "': " & ex.Message)
                    Return False

                End Try

            Else

                Common.Logging.EditLastLine(Enumerations.LogType.Information, "  [" & rom.System & "] " & IO.Path.GetFileName(file) & " has already been renamed.")

            End If

            If Common.Settings.Main.Archive.Enable Then

                ' The archive sits beside the renamed file under the same base name with the
                ' archiver's extension.
                Archive.Filename = IO.Path.ChangeExtension(Filename, Archive.ArchiveExtension)

                ' An existing archive is reused without recompressing; Filename still switches to
                ' it below, so any copy or move acts on it.
                If Not VellaZa.Suite.FileSystem.File.General.Exists(Archive.Filename) Then

                    destinationFilename = IO.Path.Combine(Common.Settings.Main.Folders.Destination, IO.Path.GetFileName(Archive.Filename))

                    If VellaZa.Suite.FileSystem.File.General.Exists(destinationFilename) Then

                        If Not Common.Settings.Main.Folders.OverwriteExisting Then

                            Common.Logging.Add(Enumerations.LogType.Warning, IO.Path.GetFileName(Filename) & " -> Archived version already exists in destination.")
                            Return False

                        End If

                    End If

                    OriginalSize = VellaZa.Suite.FileSystem.File.General.Filesize(Filename)

                    ' Integer division truncates to whole megabytes, e.g. 5,000,000 bytes gives 4
                    ' MB. Values of zero or below are left as they are.
                    If OriginalSize > 0 Then OriginalSize = OriginalSize \ 1024 \ 1024

                    Common.Logging.Add(Enumerations.LogType.Information, "             ... archiving " & OriginalSize.ToString("N0") & "MB ROM file.")
                    Common.Gui.Status("[" & Format(FileIndex + 1, ProgressPadFormat) & "/" & Format(Files.Count, ProgressPadFormat) & ": " & Format(TotalPercentComplete, "00") & "%] Archiving: " & IO.Path.GetFileName(Archive.Filename))

                    ' Items is cleared first so that each archive contains only this one ROM.
                    Archive.Items.Clear()
                    Archive.Items.Add(Filename)

                    If Archive.Compress Then

                        NewSize = VellaZa.Suite.FileSystem.File.General.Filesize(Archive.Filename)

                        If NewSize > 0 Then NewSize = NewSize \ 1024 \ 1024

                        Common.Logging.EditLastLine(Enumerations.LogType.Information, "             ... archived. Original Size: " & OriginalSize.ToString & "MB, New Size: " & NewSize.ToString & "MB (" & (OriginalSize - NewSize).ToString("N0") & "MB saved). Duration: " & Format(Archive.LastOperationTime.Hours, "00") & ":" & Format(Archive.LastOperationTime.Minutes, "00") & ":" & Format(Archive.LastOperationTime.Seconds, "00") & ".")

                    Else

                        Common.Logging.Add(Enumerations.LogType.Failed, "Error archiving ROM file: " & IO.Path.GetFileName(file) & ".")
                        Return False

                    End If

                    ' The uncompressed ROM is deleted only after compression has succeeded,
                    ' because a failed compression returns above.
                    If Common.Settings.Main.Archive.DeleteRom Then
                        If Common.Settings.Main.Archive.DeleteRomToRecycleBin Then

                            Try

                                My.Computer.FileSystem.DeleteFile(Filename, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)

                            Catch ex As Exception

                                Common.Logging.Add(Enumerations.LogType.Failed, "Error deleting ROM '" & IO.Path.GetFileName(file) & "': " & ex.Message)

                            End Try

                        Else

                            If VellaZa.Suite.FileSystem.File.General.Delete(Filename) = False Then

                                Common.Logging.Add(Enumerations.LogType.Failed, "Error deleting ROM '" & IO.Path.GetFileName(file) & ".")

                            End If

                        End If
                    End If
                End If

                ' From here on the archive, not the ROM, is the file that gets copied or moved.
                Filename = Archive.Filename

            End If

            'finally any copy or relocation actions to carry out
            If Common.Settings.Main.Folders.CopyMode <> Enumerations.CopyMode.None Then

                ' The destination keeps the file name and drops the source subfolder.
                destinationFilename = IO.Path.Combine(Common.Settings.Main.Folders.Destination, IO.Path.GetFileName(Filename))

                If VellaZa.Suite.FileSystem.File.General.Exists(destinationFilename) Then

                    If Not Common.Settings.Main.Folders.OverwriteExisting Then

                        Common.Logging.Add(Enumerations.LogType.Warning, IO.Path.GetFileName(destinationFilename) & " -> File already exists in destination.")
                        Return False

                    End If

                End If

                Select Case Common.Settings.Main.Folders.CopyMode

                    Case Enumerations.CopyMode.Copy

                        Return VellaZa.Suite.FileSystem.File.General.Copy(Filename, destinationFilename)

                    Case Enumerations.CopyMode.Move

                        Return VellaZa.Suite.FileSystem.File.General.Move(Filename, destinationFilename)

                End Select

            End If

            ' Reached when no copy mode applies, even if the rename and archiving succeeded.
            Return False

        End Function

        ''' <summary>
        ''' Matches by extension only. For example, "Game.ZIP" matches ".zip", while a name ending
        ''' in ".gz" does not. With no match the function returns its default of False.
        ''' </summary>
        Private Shared Function IsFileAnArchive(ByVal fileName As String) As Boolean

            Dim archiveExtensions As String() = {".zip", ".7z", ".rar", ".tar", ".bzip"}

            ' Lowercasing here is redundant with the case-insensitive EndsWith below, but
            ' harmless.
            fileName = fileName.ToLower

            For Each extension As String In archiveExtensions

                If fileName.EndsWith(extension, StringComparison.CurrentCultureIgnoreCase) Then

                    Return True

                End If

            Next

        End Function

#End Region

    End Class

End Namespace
