' These tests drive the main window end to end. Each one makes ROM files in the source folder,
' writes a catalogue line carrying their CRC, and adjusts Settings. OpenMain then saves the
' settings and shows the window, and Scan presses Start and pumps messages until the button reads
' Start again. The assertions check the files on disk, the log rows and their icons, the status
' bar and the progress bar. Archives are read back with the 7z command found on the PATH. The base
' class supplies fresh folders, an empty settings file and an empty catalogue for every test.
Imports Romulator.Common
Imports Romulator.Enumerations

Public Class ScannerTests
    Inherits RomulatorTest

    ''' <summary>
    ''' This is the mask from KnownRom applied to 0123, Foo, Europe and nds. A filled region comes
    ''' out wrapped in parentheses.
    ''' </summary>
    Private Const Renamed As String = "0123 - Foo (Europe).nds"

    ''' <summary>
    ''' Makes a.nds in the source folder, catalogues it as 0123 Foo (Europe) and sets the mask.
    ''' </summary>
    Private Sub KnownRom()
        ' MakeRom returns the file's CRC, which goes into the fifth field, CRC. This lets the scan
        ' find the ROM by its content.
        WriteCatalogue({"0123", "Foo", "Europe", "", MakeRom("a.nds", 3000), "", "NDS", "Nintendo DS", "nds"})
        Settings.Main.Folders.Source = Source
        Settings.Main.Folders.Destination = Destination
        ' Unlike the default mask, this one leaves out %extra% and %dumper%.
        Settings.Main.Naming.NamingMask = "%number% - %name% %region%.%ext%"
    End Sub

    Private Shared Function SevenZipListing(ByVal archive As String) As String
        ' "l -slt" prints one "Key = value" line per property, including the "Type =" and "Path ="
        ' lines the tests search for. The quotes keep paths with spaces whole.
        Dim info As New ProcessStartInfo("7z", "l -slt """ & archive & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using sevenZip As Process = Process.Start(info)
            ' Standard output is read to the end before WaitForExit, so a full pipe cannot stall
            ' 7z.
            Dim listing As String = sevenZip.StandardOutput.ReadToEnd()
            sevenZip.WaitForExit()
            Assert.Equal(0, sevenZip.ExitCode)
            Return listing
        End Using
    End Function

    <Fact>
    Public Sub Start_RenamesKnownRomsLogsUnknownFilesAndSkipsArchives()
        KnownRom()
        ' A file in a subfolder shows that the scan looks below the source folder. Its log row
        ' names only the file.
        MakeRom("sub/unknown.bin", 100)
        MakeRom("old.zip", 10)
        OpenMain()

        Scan()

        Assert.True(IO.File.Exists(IO.Path.Combine(Source, Renamed)))
        Assert.False(IO.File.Exists(IO.Path.Combine(Source, "a.nds")))
        Assert.Contains("  [NDS] a.nds -> " & Renamed, Log)
        ' Single also checks that exactly one row reports this file.
        Dim unknown As ListViewItem = Main.lvwLog.Items.Cast(Of ListViewItem).Single(Function(item) item.SubItems(1).Text = "  [???] unknown.bin -> Unknown file.")
        Assert.Equal(CInt(LogType.Unknown), unknown.ImageIndex)
        ' The count of 3 includes old.zip, which is counted as processed but also reported as an
        ' ignored archive.
        Assert.Contains("Processing has completed. 3 of 3 files processed. 1 archive(s) ignored.", Log)
        Assert.Equal("Processing 3 files ... complete. 1 archive(s) ignored.", Main.tssGeneral.Text)
        Assert.False(Main.prgTotal.Visible)
        Assert.True(Main.cmdStart.Enabled)

        ' The second scan meets the renamed file. It recognises the file by its CRC and logs that
        ' it has already been renamed instead of renaming it again.
        Scan()

        Assert.Contains("  [NDS] " & Renamed & " has already been renamed.", Log)
    End Sub

    <Theory>
    <InlineData("no source", "No Source Directory")>
    <InlineData("missing source", "Invalid Source Directory")>
    <InlineData("no destination", "Invalid Relocation Directory")>
    <InlineData("no mask", "No Naming Mask")>
    Public Sub Start_WithoutWhatAScanNeeds_WarnsAndDoesNotScan(ByVal missing As String, ByVal caption As String)
        KnownRom()
        ' Each case takes away one thing a scan needs. The destination only matters once a copy
        ' mode asks for one.
        Select Case missing
            Case "no source" : Settings.Main.Folders.Source = ""
            Case "missing source" : Settings.Main.Folders.Source = Source & "-missing"
            Case "no destination" : Settings.Main.Folders.CopyMode = CopyMode.Copy : Settings.Main.Folders.Destination = ""
            Case "no mask" : Settings.Main.Naming.NamingMask = ""
        End Select
        OpenMain()
        Main.txtSourceROMs.Text = "typed"

        ' Exactly one message box must appear, and it must have the expected caption.
        Assert.Equal({caption}, MessageBoxCaptions(Sub() Main.cmdStart.PerformClick()))
        ' Lets any UI work still pending run before the button's label is checked.
        Application.DoEvents()

        Assert.Equal("Start", Main.cmdStart.Text)
        Assert.DoesNotContain("Scanning for files", Log)
        Assert.True(IO.File.Exists(IO.Path.Combine(Source, "a.nds")))
    End Sub

    <Fact>
    Public Sub InjectCodes_WrapsFilledTokensAndDropsExtraForNumberZero()
        Dim rom As New Romulator.Types.Rom With {.Number = "0123", .Name = "Foo", .Region = "Europe", .CRC = "6224FFA2", .Extra = "v1.1", .System = "NDS", .SystemReadable = "Nintendo DS", .Extension = "nds"}
        Const DefaultMask As String = "%number% - %name% %region%%extra%%dumper%.%ext%"

        Assert.Equal("0123 - Foo (Europe)(v1.1).nds", Romulator.Core.Scanner.InjectCodes(rom, DefaultMask))
        ' Spaces around the mask are trimmed. %system% gives the short system, %systemfull% gives
        ' SystemReadable, and the CRC is wrapped in parentheses. The empty dumper adds nothing.
        Assert.Equal("Foo [NDS] Nintendo DS (6224FFA2)", Romulator.Core.Scanner.InjectCodes(rom, " %name% [%system%] %systemfull% %crc%%dumper% "))
        rom.Number = "0000"
        ' With number 0000 the extra "(v1.1)" is dropped, while the region is kept.
        Assert.Equal("0000 - Foo (Europe).nds", Romulator.Core.Scanner.InjectCodes(rom, DefaultMask))
        ' An empty mask still gives "number - name.ext".
        Assert.Equal("0000 - Foo.nds", Romulator.Core.Scanner.InjectCodes(rom, ""))
    End Sub

    <Theory>
    <InlineData(ArchiveType.Zip, ".zip", "zip")>
    <InlineData(ArchiveType.SevenZip, ".7z", "7z")>
    Public Sub Archiving_WritesAnArchiveBesideTheRenamedRom(ByVal type As ArchiveType, ByVal extension As String, ByVal format As String)
        KnownRom()
        Settings.Main.Archive.Enable = True
        Settings.Main.Archive.ArchiveType = type
        Settings.Main.Archive.Compression = 9
        OpenMain()

        Scan()

        ' The archive sits beside the renamed ROM, under the same base name and with the type's
        ' extension.
        Dim listing As String = SevenZipListing(IO.Path.Combine(Source, "0123 - Foo (Europe)" & extension))
        Assert.Contains("Type = " & format, listing)
        Assert.Contains("Path = " & Renamed, listing)
        Assert.True(IO.File.Exists(IO.Path.Combine(Source, Renamed)))
        ' A 3000-byte ROM rounds to 0MB. The duration prefix "00:00:0" means the archiving took
        ' under ten seconds.
        Assert.Contains("             ... archived. Original Size: 0MB, New Size: 0MB (0MB saved). Duration: 00:00:0", Log)
    End Sub

    <Fact>
    Public Sub Archiving_ARomOf2GBIsArchivedAndItsSizeLogged()
        KnownRom()
        Settings.Main.Archive.Enable = True
        Settings.Main.Archive.Compression = 1
        OpenMain()
        Scan()
        ' The renamed ROM grows to 2 GB and is handed on as a scan does; hashing it would take a minute.
        Dim rom As String = IO.Path.Combine(Source, Renamed)
        ' Removes the archive from the first scan, so the call below writes a new one.
        IO.File.Delete(IO.Path.Combine(Source, "0123 - Foo (Europe).zip"))
        Using stream As IO.FileStream = IO.File.OpenWrite(rom)
            ' 2048 × 1024 × 1024 = 2,147,483,648 bytes, which is one more than Integer.MaxValue.
            ' The logged "2048MB" shows the size did not overflow.
            stream.SetLength(2048L * 1024 * 1024)
        End Using
        ' Relocate is private and Shared, so it is reached through reflection. Its arguments are
        ' the ROM, the file path and the new name.
        Dim relocate As Reflection.MethodInfo = GetType(Romulator.Core.Scanner).GetMethod("Relocate", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)

        ' Reflection wraps any exception from Relocate in a TargetInvocationException.
        relocate.Invoke(Nothing, {New Romulator.Types.Rom With {.System = "NDS"}, rom, Renamed})
        ' Frees the 2 GB file straight away.
        IO.File.Delete(rom)

        Assert.Contains("             ... archived. Original Size: 2048MB, New Size: ", Log)
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub Archiving_DeleteRomRemovesTheRomToTheTrashWhenTicked(ByVal toRecycleBin As Boolean)
        KnownRom()
        Settings.Main.Archive.Enable = True
        Settings.Main.Archive.DeleteRom = True
        Settings.Main.Archive.DeleteRomToRecycleBin = toRecycleBin
        Dim dataHome As String = Environment.GetEnvironmentVariable("XDG_DATA_HOME")
        ' Works out the same trash folder that TrashFileSystem.DeleteFile uses.
        If String.IsNullOrEmpty(dataHome) Then dataHome = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".local/share")
        Dim trashed As String = IO.Path.Combine(dataHome, "Trash", "files", Renamed)
        ' Clears a copy left by an earlier run, so the trash check reflects this scan only.
        IO.File.Delete(trashed)
        OpenMain()

        Scan()

        Assert.True(IO.File.Exists(IO.Path.Combine(Source, "0123 - Foo (Europe).zip")))
        Assert.False(IO.File.Exists(IO.Path.Combine(Source, Renamed)))
        ' The ROM leaves the source folder either way, but only the recycle-bin setting puts it in
        ' the trash.
        Assert.Equal(toRecycleBin, IO.File.Exists(trashed))
    End Sub

    <Fact>
    Public Sub Archiving_AnArchiveAlreadyInTheDestinationIsAWarningUnlessOverwriting()
        KnownRom()
        Settings.Main.Archive.Enable = True
        ' In Move mode the archive goes to the destination, where a file with its name already
        ' exists.
        Settings.Main.Folders.CopyMode = CopyMode.Move
        Dim relocated As String = IO.Path.Combine(Destination, "0123 - Foo (Europe).zip")
        IO.File.WriteAllText(relocated, "old")
        OpenMain()

        Scan()

        Assert.Contains(Renamed & " -> Archived version already exists in destination.", Log)
        Assert.Equal(CInt(LogType.Warning), Main.lvwLog.Items.Cast(Of ListViewItem).Single(Function(item) item.SubItems(1).Text.Contains("Archived version")).ImageIndex)
        ' The existing file keeps its content.
        Assert.Equal("old", IO.File.ReadAllText(relocated))

        Settings.Main.Folders.OverwriteExisting = True
        Scan()

        ' With overwriting on, a real archive replaces the old file. Because it was moved, no copy
        ' remains in the source folder.
        Assert.Contains("Path = " & Renamed, SevenZipListing(relocated))
        Assert.False(IO.File.Exists(IO.Path.Combine(Source, "0123 - Foo (Europe).zip")))
    End Sub

    <Theory>
    <InlineData(CopyMode.Copy)>
    <InlineData(CopyMode.Move)>
    Public Sub Relocation_PutsTheRenamedRomInTheDestination(ByVal mode As CopyMode)
        KnownRom()
        Settings.Main.Folders.CopyMode = mode
        OpenMain()

        Scan()

        Assert.True(IO.File.Exists(IO.Path.Combine(Destination, Renamed)))
        ' Copy leaves the renamed ROM in the source folder, while Move takes it away.
        Assert.Equal(mode = CopyMode.Copy, IO.File.Exists(IO.Path.Combine(Source, Renamed)))
    End Sub

    <Fact>
    Public Sub Relocation_AFileAlreadyInTheDestinationIsAWarningUnlessOverwriting()
        KnownRom()
        Settings.Main.Folders.CopyMode = CopyMode.Copy
        Dim relocated As String = IO.Path.Combine(Destination, Renamed)
        IO.File.WriteAllText(relocated, "old")
        OpenMain()

        Scan()

        Assert.Contains(Renamed & " -> File already exists in destination.", Log)
        Assert.Equal("old", IO.File.ReadAllText(relocated))

        Settings.Main.Folders.OverwriteExisting = True
        Scan()

        ' After overwriting, the destination file is byte for byte the renamed source ROM.
        Assert.Equal(IO.File.ReadAllBytes(IO.Path.Combine(Source, Renamed)), IO.File.ReadAllBytes(relocated))
    End Sub

    <Fact>
    Public Sub Stop_EndsTheScanAfterTheCurrentFile()
        ' With no catalogue written, all five files are unknown, so the scan only has to go
        ' through them.
        Settings.Main.Folders.Source = Source
        For number As Integer = 1 To 5
            MakeRom("rom" & number & ".bin", 1000)
        Next
        OpenMain()

        Main.cmdStart.PerformClick()
        Assert.Equal("Stop", Main.cmdStart.Text)
        ' A second click asks the scan to stop. The button stays disabled until the file being
        ' processed is finished.
        Main.cmdStart.PerformClick()
        Assert.False(Main.cmdStart.Enabled)
        WaitFor(Function() Main.cmdStart.Text = "Start")

        ' 20% is one of the five files, the one being handled when Stop was pressed.
        Assert.Contains("Scanning stopped by user at 20%. Clicking Start in future will resume from this same point.", Log)
        Assert.DoesNotContain("Processing has completed", Log)
        Assert.True(Main.cmdStart.Enabled)
        Assert.False(Main.prgTotal.Visible)
    End Sub

End Class
