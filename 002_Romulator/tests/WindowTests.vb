' Tests for the main window and its Settings, Known ROMs and About dialogs. Each test writes
' Settings and the catalogue before OpenMain, because the start-up log, the source box and the ROM
' count come from them when the window opens. Each modal dialog is checked inside an InDialog
' callback and closed there with one of graBottom's buttons. In Settings, Button2 keeps the
' changes and Button1 drops them, and the later asserts on the reloaded settings prove which
' button does which.
Imports Romulator.Common
Imports Romulator.Enumerations

Public Class WindowTests
    Inherits RomulatorTest

    ''' <summary>
    ''' The nine fields feed the naming codes. Foo is the only NDS row, Bar and Baz are GBA, and
    ''' only Bar fills the dumper and extra fields.
    ''' </summary>
    Private Shared ReadOnly Foo As String() = {"0123", "Foo", "Europe", "", "6224FFA2", "", "NDS", "Nintendo DS", "nds"}
    Private Shared ReadOnly Bar As String() = {"0456", "Bar Game", "USA", "Dumper", "E26ADF49", "v1.1", "GBA", "Gameboy Advance", "gba"}
    Private Shared ReadOnly Baz As String() = {"0789", "Baz", "Japan", "", "0BADC0DE", "", "GBA", "Gameboy Advance", "gba"}

    <Fact>
    Public Sub Start_LogsTheSetupRestoresTheSourceAndCountsTheCatalogue()
        ' The blank row sits among three real rows, and the count of 3 checked below shows it is
        ' skipped.
        WriteCatalogue(Foo, Bar, {""}, Baz)
        Settings.Main.Folders.Source = Source
        OpenMain()

        Assert.Contains(" loaded and initialised.", Log)
        ' With default settings the copy mode is None and archiving is off.
        Assert.Contains("The current relocation copy mode is None. Archiving is disabled", Log)
        Assert.Equal(Source, Main.txtSourceROMs.Text)
        Assert.True(Main.cmdStart.Enabled)
        Assert.Equal("Known ROMs: 3", Main.tssKnownROMs.Text)
    End Sub

    <Fact>
    Public Sub Start_WithRelocationLogsTheDestination()
        Settings.Main.Folders.CopyMode = CopyMode.Move
        Settings.Main.Folders.Destination = Destination
        Settings.Main.Archive.Enable = True
        OpenMain()

        Assert.Contains("The current relocation copy mode is Move. Archiving is enabled.", Log)
        Assert.Contains("The relocation directory is """ & Destination & """.", Log)
    End Sub

    <Fact>
    Public Sub Start_WithoutACatalogue_LogsItAndKnowsNoRoms()
        OpenMain()

        Assert.Contains("The ROM database was not found.", Log)
        ' The missing-catalogue message is expected as the second log row and must carry the
        ' warning icon.
        Assert.Equal(CInt(LogType.Warning), Main.lvwLog.Items(1).ImageIndex)
        Assert.Equal("Known ROMs: 0", Main.tssKnownROMs.Text)
    End Sub

    <Fact>
    Public Sub SourceFolder_StartIsEnabledOnlyWhileTheTextIsNotEmpty()
        OpenMain()

        ' No source folder is saved, so Start begins disabled and then follows the text both ways.
        Assert.False(Main.cmdStart.Enabled)
        Main.txtSourceROMs.Text = Source
        Assert.True(Main.cmdStart.Enabled)
        Main.txtSourceROMs.Text = ""
        Assert.False(Main.cmdStart.Enabled)
    End Sub

    <Fact>
    Public Sub Settings_ShowsTheSavedValuesAndSaveKeepsTheChanges()
        WriteCatalogue(Foo)
        Settings.Main.Folders.Destination = Destination
        Settings.Main.Folders.CopyMode = CopyMode.Move
        Settings.Main.Folders.OverwriteExisting = True
        Settings.Main.Archive.Enable = True
        Settings.Main.Archive.ArchiveType = ArchiveType.SevenZip
        Settings.Main.Archive.Compression = 9
        Settings.Main.Naming.NamingMask = "%name%.%ext%"
        OpenMain()

        InDialog(Of Romulator.Forms.Settings)(Sub() Main.mnuTools_Settings.PerformClick(),
            Sub(dialog)
                Assert.Equal(Destination, dialog.txtFolders_Relocate.Text)
                Assert.True(dialog.chkFolders_Relocate.Checked)
                ' CopyMode.Move shows as index 1. Index 0 is saved below as CopyMode.Copy.
                Assert.Equal(1, dialog.cboFolders_CopyMode.SelectedIndex)
                Assert.True(dialog.chkFolders_OverwriteExisting.Checked)
                Assert.True(dialog.grpArchiving_Options.Enabled)
                Assert.Equal("7-Zip", dialog.cboArchiving_Type.SelectedItem)
                ' A compression of 9 shows as "Ultra", and picking index 1 below saves 3.
                Assert.Equal("Ultra", dialog.cboArchiving_Compression.SelectedItem)
                ' Foo is the only ROM, so the mask "%name%.%ext%" previews as "Foo.nds".
                Assert.Equal("Foo.nds", dialog.labNaming_NamingMaskPreview.Text)

                dialog.tabMain.SelectedTab = dialog.pagNaming
                dialog.cmdNaming_NamingMaskDefault.PerformClick()
                ' The default mask traced with Foo: number 0123, name Foo, region (Europe), then
                ' empty extra and dumper fields, then "nds", giving "0123 - Foo (Europe).nds".
                Assert.Equal("0123 - Foo (Europe).nds", dialog.labNaming_NamingMaskPreview.Text)
                dialog.cboFolders_CopyMode.SelectedIndex = 0
                ' Index 0 saves as ArchiveType.Zip.
                dialog.cboArchiving_Type.SelectedIndex = 0
                dialog.cboArchiving_Compression.SelectedIndex = 1
                dialog.chkArchiving_DeleteRom.Checked = True
                dialog.graBottom.Button2.PerformClick()
            End Sub)

        ' Settings are replaced with a fresh object and then loaded, so the asserts read what
        ' Button2 wrote to the settings file, not what is still in memory.
        Settings.Main = New Settings.MainSettings()
        Settings.Load()
        Assert.Equal(CopyMode.Copy, Settings.Main.Folders.CopyMode)
        Assert.Equal(ArchiveType.Zip, Settings.Main.Archive.ArchiveType)
        Assert.Equal(3, Settings.Main.Archive.Compression)
        Assert.True(Settings.Main.Archive.DeleteRom)
        Assert.Equal("%number% - %name% %region%%extra%%dumper%.%ext%", Settings.Main.Naming.NamingMask)
    End Sub

    <Fact>
    Public Sub Settings_DoubleClickInsertsACodeAndChangePreviewsEveryRom()
        WriteCatalogue(Foo, Bar)
        Settings.Main.Naming.NamingMask = " - %ext%"
        OpenMain()

        InDialog(Of Romulator.Forms.Settings)(Sub() Main.mnuTools_Settings.PerformClick(),
            Sub(dialog)
                dialog.tabMain.SelectedTab = dialog.pagNaming
                ' The caret is at the start of " - %ext%" and code row 1 is "%name%", so the
                ' double-click inserts it in front, giving "%name% - %ext%".
                dialog.txtNaming_NamingMask.SelectionStart = 0
                dialog.lvwNaming_Codes.Items(1).Selected = True
                OnDoubleClick(dialog.lvwNaming_Codes)
                Assert.Equal("%name% - %ext%", dialog.txtNaming_NamingMask.Text)

                Dim previews As New HashSet(Of String)
                ' Fifty presses are expected to show both ROMs. The HashSet keeps each distinct
                ' preview text once.
                For press As Integer = 1 To 50
                    dialog.cmdNaming_NamingMaskPreviewRomChange.PerformClick()
                    previews.Add(dialog.labNaming_NamingMaskPreview.Text)
                Next
                ' A HashSet has no order, so the previews are sorted before they are compared.
                Assert.Equal({"Bar Game - gba", "Foo - nds"}, previews.OrderBy(Function(preview) preview).ToArray())
                dialog.graBottom.Button1.PerformClick()
            End Sub)
    End Sub

    <Fact>
    Public Sub Settings_UncheckedRelocationSavesNone()
        Settings.Main.Folders.CopyMode = CopyMode.Copy
        OpenMain()

        InDialog(Of Romulator.Forms.Settings)(Sub() Main.mnuTools_Settings.PerformClick(),
            Sub(dialog)
                ' Unchecking relocation disables its group, and saving then stores None in place
                ' of the earlier Copy.
                dialog.chkFolders_Relocate.Checked = False
                Assert.False(dialog.grpFolders_Relocate.Enabled)
                dialog.graBottom.Button2.PerformClick()
            End Sub)

        Assert.Equal(CopyMode.None, Settings.Main.Folders.CopyMode)
    End Sub

    <Fact>
    Public Sub Settings_CancelDropsTheChanges()
        OpenMain()
        ' The settings file is read after OpenMain so the exact text can be compared once Cancel
        ' has been pressed.
        Dim before As String = IO.File.ReadAllText(Locations.File.Settings)

        InDialog(Of Romulator.Forms.Settings)(Sub() Main.mnuTools_Settings.PerformClick(),
            Sub(dialog)
                ' With no catalogue, the preview shows a notice and the button that changes the
                ' preview ROM is disabled.
                Assert.Equal("ROMs Database does not appear to be available.", dialog.labNaming_NamingMaskPreview.Text)
                Assert.False(dialog.cmdNaming_NamingMaskPreviewRomChange.Enabled)
                dialog.txtNaming_NamingMask.Text = "%name%"
                dialog.chkArchiving_Enable.Checked = True
                dialog.graBottom.Button1.PerformClick()
            End Sub)

        ' Cancel must leave both the file text and the in-memory settings unchanged.
        Assert.Equal(before, IO.File.ReadAllText(Locations.File.Settings))
        Assert.False(Settings.Main.Archive.Enable)
        Assert.Equal("%number% - %name% %region%%extra%%dumper%.%ext%", Settings.Main.Naming.NamingMask)
    End Sub

    <Fact>
    Public Sub KnownRoms_ListsEachSystemsRoms()
        WriteCatalogue(Foo, Bar, Baz)
        OpenMain()
        ' The dialog is kept here so its visibility can be checked after InDialog returns.
        Dim shown As Romulator.Forms.KnownROMs = Nothing

        InDialog(Of Romulator.Forms.KnownROMs)(Sub() Main.tssKnownROMs.PerformClick(),
            Sub(dialog)
                shown = dialog
                ' The first system entry lists the two GBA rows, and each row's subitems are
                ' number, name, region and dumper.
                Assert.Equal(New String() {"0456", "0789"}, dialog.lvwROMs.Items.Cast(Of ListViewItem).Select(Function(item) item.Text).ToArray())
                Assert.Equal(New String() {"0456", "Bar Game", "USA", "Dumper"}, dialog.lvwROMs.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(item) item.Text).ToArray())
                dialog.cboSystem.SelectedIndex = 2
                Assert.Equal("Foo", dialog.lvwROMs.Items.Cast(Of ListViewItem).Single().SubItems(1).Text)
                dialog.graBottom.Button1.PerformClick()
            End Sub)

        Assert.False(shown.Visible)
    End Sub

    <Fact>
    Public Sub About_ShowsTheProductAndOpensTheDonationPage()
        ' A fake xdg-open placed first on PATH appends its first argument to opened.txt, so
        ' clicking the donation link records the URL instead of opening a browser. chmod makes the
        ' script executable.
        Dim opened As String = IO.Path.Combine(NewFolder(), "opened.txt")
        Dim opener As String = IO.Path.Combine(NewFolder(), "xdg-open")
        IO.File.WriteAllText(opener, "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & opened & """" & vbLf)
        Process.Start("chmod", "+x """ & opener & """").WaitForExit()
        Environment.SetEnvironmentVariable("PATH", IO.Path.GetDirectoryName(opener) & IO.Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        OpenMain()

        InDialog(Of Romulator.Forms.About)(Sub() Main.mnuHelp_About.PerformClick(),
            Sub(dialog)
                Dim texts As String() = dialog.Controls.Cast(Of Control).Select(Function(c) c.Text).ToArray()
                Assert.Contains(texts, Function(text) text.EndsWith(" Alpha"))
                Assert.Contains("22nd July, 2008.", texts)
                Assert.Contains("http://software.publisher.example/?id=romulator&view=support", texts)
                Assert.Contains("http://www.publisher.example", texts)
                OnClick(dialog.labDonate)
                ' The launch runs in another process, so the test waits until the file appears.
                WaitFor(Function() IO.File.Exists(opened))
                dialog.CancelButton.PerformClick()
            End Sub)

        ' Trim drops the line feed that echo adds.
        Assert.Equal("http://www.publisher.example/software/donation/", IO.File.ReadAllText(opened).Trim())
    End Sub

    <Fact>
    Public Sub Exit_ClosesTheProgram()
        OpenMain()

        Main.mnuFile_Exit.PerformClick()

        ' The Exit item is expected to dispose the main form.
        Assert.True(Main.IsDisposed)
    End Sub

End Class
