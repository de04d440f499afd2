' Runs the application's main window. Loading registers the form in the shared holder, prepares
' directories, loads settings, fills the ROM lists from the database, and logs the relocation copy
' mode and archive state. The Start button toggles scanning by its caption: Start runs prescan
' validation before the caption changes and the Scanner starts, while Stop disables the button and
' asks the Scanner to stop, as closing the form also does. Menu items open modal dialogs, trigger
' update checks, or build Have and Miss lists for a chosen folder.
Imports VellaZa.Suite
Imports VellaZa.Update
Imports Romulator.Common
Imports Romulator.Enumerations
Imports Romulator.Core
Imports Romulator.Forms


Namespace Forms
Friend Class Main


    Private ThisVersion As String = Application.ProductVersion.Substring(0, 4) + " Alpha"

    Private Sub Main_Load(ByVal sender As Object, _
                          ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = System.Drawing.Icon.FromHandle(My.Resources.joystick.GetHicon)
        Me.Text = "Romulator v" + Application.ProductVersion.Substring(0, 4) + " Alpha by Jane Doe - http://www.author.example"

        Common.Forms.Main = Me
        Locations.InitialiseApplicationDirectories()
        Logging.Add(LogType.Information, "Romulator v" + Application.ProductVersion.Substring(0, 4) + " loaded and initialised.")

        ' Settings must be loaded before the source folder and copy mode are read below.
        Common.Settings.Load()

        Database.PopulateRomLists()

        Me.txtSourceROMs.Text = Common.Settings.Main.Folders.Source

        Dim ArchiveStatus As String = "disabled"

        If Common.Settings.Main.Archive.Enable Then ArchiveStatus = "enabled."

        Logging.Add(LogType.Information, "The current relocation copy mode is " + Common.Settings.Main.Folders.CopyMode.ToString + ". Archiving is " + ArchiveStatus)
        ' The destination is only logged when relocation is active, since it has no effect under
        ' CopyMode.None.
        If Common.Settings.Main.Folders.CopyMode <> CopyMode.None Then
            Logging.Add(LogType.Information, "The relocation directory is """ + Common.Settings.Main.Folders.Destination + """.")
        End If


    End Sub

    Private Sub Main_FormClosing(ByVal sender As Object, _
                                 ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Asks the Scanner to stop on every close, whether or not a scan is running.
        Scanner.Stop()

    End Sub

    Private Sub mnuFile_Exit_Click(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) Handles mnuFile_Exit.Click

        Me.Close()

    End Sub


    Private Sub mnuTools_CreateLists_Click(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) Handles mnuTools_CreateLists.Click

        dlgFolder.Description = "Select the directory that contains the ROMs you would like to create Have and Miss lists for. " + _
                                "The lists will be created in that directory under the filenames of !Have.txt and !Miss.txt. " + _
                                "The ROMs filenames must match the naming mask within Settings."

        If dlgFolder.ShowDialog(Me) = DialogResult.OK Then
            Scanner.CreateLists(dlgFolder.SelectedPath)
        End If

    End Sub

    Private Sub mnuTools_Settings_Click(ByVal sender As System.Object, _
                                        ByVal e As System.EventArgs) Handles mnuTools_Settings.Click

        ' A new dialog is created on each click and stored in the shared holder, then shown
        ' modally so the main window is blocked until it closes.
        Common.Forms.Settings = New Forms.Settings
        Common.Forms.Settings.ShowDialog(Me)

    End Sub

    Private Sub mnuCheckForUpdates_Database_Click(ByVal sender As System.Object, _
                                                  ByVal e As System.EventArgs) Handles mnuCheckForUpdates_Database.Click

        Database.CheckForUpdate()

    End Sub

    Private Sub mnuCheckForUpdates_Program_Click(ByVal sender As System.Object, _
                                                 ByVal e As System.EventArgs) Handles mnuCheckForUpdates_Program.Click

        ' The lowercased product name goes in as the first argument, and ThisVersion is the
        ' version to compare against.
        Dim u As New Updater(Me, Application.ProductName.ToLowerInvariant, "http://software.author.example/", Application.ProductName, ThisVersion)
        u.CheckForUpdate()

    End Sub

    Private Sub mnuHelp_About_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles mnuHelp_About.Click

        Common.Forms.About = New Forms.About
        Common.Forms.About.ShowDialog(Me)

    End Sub

    Private Sub tssKnownROMs_Click(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) Handles tssKnownROMs.Click

        Common.Forms.KnownROMs = New Forms.KnownROMs
        Common.Forms.KnownROMs.ShowDialog(Me)

    End Sub

    Private Sub cmdStart_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) Handles cmdStart.Click

        ' The caption is the toggle state: only the exact text "Start" begins a scan, and any
        ' other caption is treated as a stop request.
        If Me.cmdStart.Text = "Start" Then

            ' If validation fails nothing changes and the button keeps its "Start" caption.
            If Scanner.PrescanValidationIsOK() Then

                ' The caption is switched before the scan begins, so a click during the scan takes
                ' the stop branch.
                Gui.StartButtonState("Stop", True)

                Scanner.Start()

            End If

        Else

            ' Disabled so repeated clicks cannot issue further stop requests while the current
            ' operation finishes.
            Me.cmdStart.Enabled = False
            Scanner.Stop()
            Gui.Status("Stopping; please wait while the current operation completes ...")

        End If

    End Sub

    Private Sub cmdSourceROMs_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles cmdSourceROMs.Click

        dlgFolder.Description = "Select the directory that contains the ROMs you would like to process."
        ' The dialog opens at the folder currently in the text box.
        dlgFolder.SelectedPath = Me.txtSourceROMs.Text

        If dlgFolder.ShowDialog(Me) = DialogResult.OK Then
            Me.txtSourceROMs.Text = dlgFolder.SelectedPath
            ' The new source folder is saved to settings only when the dialog is confirmed with
            ' OK.
            Common.Settings.Main.Folders.Source = dlgFolder.SelectedPath
            Common.Settings.Save()
        End If

    End Sub

    Private Sub txtSourceROMs_TextChanged(ByVal sender As System.Object, _
                                          ByVal e As System.EventArgs) Handles txtSourceROMs.TextChanged

        ' An empty path disables Start and any text enables it; setting the text on load also runs
        ' this.
        Me.cmdStart.Enabled = Me.txtSourceROMs.TextLength > 0

    End Sub

End Class
End Namespace
