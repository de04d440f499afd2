' Tests for the two Check for Updates menu items. Each test assigns a LocalSite's proxy as the
' default web proxy, opens the main window and clicks a menu item. The function passed to
' LocalSite supplies the served body. The tests then check the requested URLs, the log, and the
' known-ROM count that the downloaded catalogue produces.
Imports Romulator.Enumerations

Public Class UpdateTests
    Inherits RomulatorTest

    <Fact>
    Public Sub CheckForUpdatesDatabase_LoadsTheServedCatalogue()
        ' Each served row has nine tab-separated fields, in the same order as the arrays
        ' WriteCatalogue takes, and ends with a line feed. Both rows are NDS, which gives two
        ' known ROMs.
        Using site As New LocalSite(Function(url) "0001	New One	Europe		11111111		NDS	Nintendo DS	nds" & vbLf & "0002	New Two	USA		22222222		NDS	Nintendo DS	nds" & vbLf)
            Net.WebRequest.DefaultWebProxy = site.Proxy
            OpenMain()

            Main.mnuCheckForUpdates_Database.PerformClick()

            ' Exactly one request is expected, to the database view.
            Assert.Equal({"http://software.author.example/?id=romulator&view=database"}, site.Requests)
        End Using
        Assert.Contains("The ROM database has been updated. 2 ROMs are now known.", Log)
        Assert.Equal("Known ROMs: 2", Main.tssKnownROMs.Text)
        InDialog(Of Romulator.Forms.KnownROMs)(Sub() Main.tssKnownROMs.PerformClick(),
            Sub(dialog)
                ' Index 2 is the same system entry KnownRoms_ListsEachSystemsRoms uses to list its
                ' NDS row.
                dialog.cboSystem.SelectedIndex = 2
                Assert.Equal({"0001", "0002"}, dialog.lvwROMs.Items.Cast(Of ListViewItem).Select(Function(item) item.Text).ToArray())
            End Sub)
    End Sub

    <Fact>
    Public Sub CheckForUpdatesDatabase_WithoutTheSiteLogsAFailureAndKeepsTheCatalogue()
        ' One ROM is stored first so the test can show that a failed download leaves the count at
        ' 1.
        WriteCatalogue({"0123", "Foo", "Europe", "", "6224FFA2", "", "NDS", "Nintendo DS", "nds"})
        Using site As New LocalSite(Function(url) "")
            Net.WebRequest.DefaultWebProxy = site.Proxy
        End Using
        ' The site is already disposed here, but the default proxy still names it, so the database
        ' download fails.
        OpenMain()

        Main.mnuCheckForUpdates_Database.PerformClick()

        Assert.Contains("The ROM database could not be downloaded: ", Log)
        Assert.Equal(CInt(LogType.Failed), LastLogIcon)
        Assert.Equal("Known ROMs: 1", Main.tssKnownROMs.Text)
    End Sub

    <Theory>
    <InlineData("99.0 Alpha", "Update Available")>
    <InlineData("0.0", "No Update Available")>
    Public Sub CheckForUpdatesProgram_SaysWhetherTheSitesVersionIsNewer(ByVal served As String, ByVal caption As String)
        Using site As New LocalSite(Function(url) served)
            Net.WebRequest.DefaultWebProxy = site.Proxy
            OpenMain()

            Assert.Equal({caption}, MessageBoxCaptions(Sub() Main.mnuCheckForUpdates_Program.PerformClick()))
            ' Single also checks that the click sent exactly one request.
            Assert.EndsWith("&view=version", site.Requests.Single())
        End Using
    End Sub

End Class
