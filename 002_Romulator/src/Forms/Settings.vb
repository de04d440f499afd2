' A settings dialog that loads the saved program settings into its controls, lets the user edit
' folder relocation, the renaming mask and archiving options, and writes them back when accepted.
' DisplaySettings and ApplySettings are mirror mappings between Common.Settings.Main and the
' controls. Some combo boxes map by item position and others by item text, so the entries added in
' Settings_Load must stay in step with both methods. Accepting runs ApplySettings, then saves and
' closes; cancelling writes nothing back.
Imports Romulator.Enumerations
Imports Romulator.Types

Namespace Forms
Friend Class Settings

#Region "Form Events"

    ''' <summary>
    ''' Position in Core.Database.RomsList of the ROM used for the rename preview; it stays 0 when
    ''' the list is empty.
    ''' </summary>
    Private NamingMaskRomIndex As Integer
    Private Rnd As New Random

    ''' <summary>
    ''' The order of steps matters: combo items must exist before DisplaySettings sets
    ''' SelectedIndex, and the preview index must be chosen before DisplaySettings assigns the mask
    ''' text, because that assignment fires TextChanged, which reads the index.
    ''' </summary>
    Private Sub Settings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Bind Dialog Buttons
        Me.AcceptButton = Me.graBottom.Button2
        ' Button2 is the accept button and Button1 is the cancel button; Button2Clicked does the
        ' saving.
        Me.CancelButton = Me.graBottom.Button1

        'Populate comboboxes 
        Me.cboFolders_CopyMode.Items.AddRange(New String() {"Copy ROMs to the new location above", "Move ROMs to the new location above"})
        ' ApplySettings matches these entries by their exact text, while DisplaySettings selects
        ' them by position.
        Me.cboArchiving_Type.Items.AddRange(New String() {"Zip", "7-Zip"})
        Me.cboArchiving_Compression.Items.AddRange(New String() {"Store", "Fast", "Normal", "Maximum", "Ultra"})

        'Initialize Renaming Tab Preview Stuff
        If Core.Database.RomsList.Count > 0 Then NamingMaskRomIndex = Rnd.Next(0, Core.Database.RomsList.Count) Else Me.labNaming_NamingMaskPreview.Text = "ROMs Database does not appear to be available." : Me.cmdNaming_NamingMaskPreviewRomChange.Enabled = False

        'Display various program settings
        Me.DisplayRegionFlags()
        Me.DisplaySettings()
        Me.DisplayNamingCodes()
    End Sub

#End Region

#Region "Folders Controls"

    Private Sub chkFolders_Relocate_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkFolders_Relocate.CheckedChanged
        Me.grpFolders_Relocate.Enabled = Me.chkFolders_Relocate.Checked
    End Sub

    Private Sub cmdFolders_Relocate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdFolders_Relocate.Click
        Me.dlgFolder.Description = "Select the destination for all processed ROMs."
        If Me.dlgFolder.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then Me.txtFolders_Relocate.Text = Me.dlgFolder.SelectedPath
    End Sub

#End Region

#Region "Renaming Mask Controls"

    ''' <summary>
    ''' Rebuilds the preview on every edit by passing the chosen ROM and the current mask to
    ''' Core.Scanner.InjectCodes. The early exit keeps Item from indexing an empty list.
    ''' </summary>
    Private Sub txtNaming_NamingMask_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtNaming_NamingMask.TextChanged
        If Core.Database.RomsList.Count = 0 Then Exit Sub

        Dim newRom As Rom = Core.Database.RomsList.Item(Me.NamingMaskRomIndex)
        Dim newName As String = Core.Scanner.InjectCodes(newRom, Me.txtNaming_NamingMask.Text)

        Me.labNaming_NamingMaskPreview.Text = newName
    End Sub

    Private Sub cmdNaming_NamingMaskDefault_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNaming_NamingMaskDefault.Click
        ' Assigning Text fires TextChanged, so the preview refreshes as well.
        Me.txtNaming_NamingMask.Text = "%number% - %name% %region%%extra%%dumper%.%ext%"
    End Sub

    Private Sub cmdNaming_NamingMaskPreviewRomChange_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNaming_NamingMaskPreviewRomChange.Click
        ' The draw can land on the same ROM again.
        Me.NamingMaskRomIndex = Rnd.Next(0, Core.Database.RomsList.Count)
        ' Calls the handler directly, since it ignores its sender and arguments.
        Me.txtNaming_NamingMask_TextChanged(Nothing, Nothing)
    End Sub

    Private Sub lvwNaming_Codes_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lvwNaming_Codes.DoubleClick
        'add selected item into the naming mask at the current cursor position
        If Me.lvwNaming_Codes.SelectedItems.Count > 0 Then Me.txtNaming_NamingMask.SelectedText = Me.lvwNaming_Codes.SelectedItems.Item(0).Text
    End Sub

#End Region

#Region "Archiving Controls"

    Private Sub chkArchiving_Enable_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkArchiving_Enable.CheckedChanged
        Me.grpArchiving_Options.Enabled = Me.chkArchiving_Enable.Checked
    End Sub

    Private Sub chkArchiving_DeleteRom_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkArchiving_DeleteRom.CheckedChanged
        ' The recycle bin option only applies when the ROM is deleted after archiving.
        Me.chkArchiving_DeleteRomToRecycleBin.Enabled = Me.chkArchiving_DeleteRom.Checked
    End Sub

#End Region

#Region "Bottom Button Bar"

    Private Sub graBottom_Button2Clicked(ByVal sender As Object, ByVal e As EventArgs) Handles graBottom.Button2Clicked
        'save all changes
        Me.ApplySettings()
        Common.Settings.Save()
        Me.Close()
    End Sub

#End Region

#Region "Private Procedures"

    Private Sub DisplaySettings()
        Me.txtFolders_Relocate.Text = Common.Settings.Main.Folders.Destination
        Me.chkFolders_OverwriteExisting.Checked = Common.Settings.Main.Folders.OverwriteExisting

        ' Setting Checked fires CheckedChanged, which enables or disables the relocation group to
        ' match.
        Me.chkFolders_Relocate.Checked = (Common.Settings.Main.Folders.CopyMode <> CopyMode.None)
        If Common.Settings.Main.Folders.CopyMode <> CopyMode.None Then
            Me.cboFolders_CopyMode.SelectedIndex = CInt(Common.Settings.Main.Folders.CopyMode)
        Else
            ' With no copy mode stored, the first entry is shown so that a valid choice exists if
            ' relocation is switched on.
            Me.cboFolders_CopyMode.SelectedIndex = 0
        End If

        ' Assigning the mask here triggers the first preview render.
        Me.txtNaming_NamingMask.Text = Common.Settings.Main.Naming.NamingMask

        Me.chkArchiving_Enable.Checked = Common.Settings.Main.Archive.Enable
        Me.chkArchiving_DeleteRom.Checked = Common.Settings.Main.Archive.DeleteRom
        Me.chkArchiving_DeleteRomToRecycleBin.Checked = Common.Settings.Main.Archive.DeleteRomToRecycleBin
        Select Case Common.Settings.Main.Archive.ArchiveType
            Case ArchiveType.Zip
                Me.cboArchiving_Type.SelectedIndex = 0
            Case ArchiveType.SevenZip
                Me.cboArchiving_Type.SelectedIndex = 1

        End Select
        ' Stored levels 0, 3, 5, 7 and 9 map to indexes 0 to 4; for example, 7 selects "Maximum".
        ' Any other value leaves the combo box unselected.
        Select Case Common.Settings.Main.Archive.Compression
            Case 0
                Me.cboArchiving_Compression.SelectedIndex = 0
            Case 3
                Me.cboArchiving_Compression.SelectedIndex = 1
            Case 5
                Me.cboArchiving_Compression.SelectedIndex = 2
            Case 7
                Me.cboArchiving_Compression.SelectedIndex = 3
            Case 9
                Me.cboArchiving_Compression.SelectedIndex = 4
        End Select
    End Sub

    Private Sub ApplySettings()
        Common.Settings.Main.Folders.Destination = Me.txtFolders_Relocate.Text
        Common.Settings.Main.Folders.OverwriteExisting = Me.chkFolders_OverwriteExisting.Checked
        ' The position is cast first and then overridden with None when relocation is unchecked,
        ' so the combo choice is kept only while relocation is on.
        Common.Settings.Main.Folders.CopyMode = CType(Me.cboFolders_CopyMode.SelectedIndex, CopyMode)
        If Me.chkFolders_Relocate.Checked = False Then Common.Settings.Main.Folders.CopyMode = CopyMode.None

        Common.Settings.Main.Naming.NamingMask = Me.txtNaming_NamingMask.Text

        Common.Settings.Main.Archive.Enable = Me.chkArchiving_Enable.Checked
        Common.Settings.Main.Archive.DeleteRom = Me.chkArchiving_DeleteRom.Checked
        Common.Settings.Main.Archive.DeleteRomToRecycleBin = Me.chkArchiving_DeleteRomToRecycleBin.Checked

        ' archive type
        Select Case CType(Me.cboArchiving_Type.SelectedItem, String)
            ' Cases are matched on display text; if nothing is selected, no case matches and the
            ' stored type stays unchanged.
            Case "Zip"
                Common.Settings.Main.Archive.ArchiveType = ArchiveType.Zip
            Case "7-Zip"
                Common.Settings.Main.Archive.ArchiveType = ArchiveType.SevenZip
        End Select

        ' archive compression level
        Select Case CType(Me.cboArchiving_Compression.SelectedItem, String)
            ' This is the inverse of the mapping in DisplaySettings: for example, "Normal" stores
            ' 5.
            Case "Store"
                Common.Settings.Main.Archive.Compression = 0
            Case "Fast"
                Common.Settings.Main.Archive.Compression = 3
            Case "Normal"
                Common.Settings.Main.Archive.Compression = 5
            Case "Maximum"
                Common.Settings.Main.Archive.Compression = 7
            Case "Ultra"
                Common.Settings.Main.Archive.Compression = 9
        End Select
    End Sub

    ''' <summary>
    ''' For each PictureBox on the region page whose name contains an underscore, the text after the
    ''' first underscore is lowercased and used to build an image key. For example, a box named
    ''' "pic_USA" gets "flag_usa.png" from imlSymbols.
    ''' </summary>
    Private Sub DisplayRegionFlags()
        Dim controlName As String = ""
        For Each ctlCurrent As Control In Me.pagRegion.Controls
            If TypeOf ctlCurrent Is PictureBox = True AndAlso ctlCurrent.Name.Contains("_") = True Then
                controlName = ctlCurrent.Name.Substring(ctlCurrent.Name.IndexOf("_"c) + 1)
                ' The suffix is empty when the name ends in an underscore; that case is skipped.
                If controlName IsNot Nothing AndAlso controlName.Length > 0 Then
                    CType(ctlCurrent, PictureBox).Image = Me.imlSymbols.Images("flag_" & controlName.ToLowerInvariant & ".png")
                End If
            End If
        Next
    End Sub

    Private Sub DisplayNamingCodes()
        AddNamingCode("%number%", "The number of the ROM file; typically in release order.")
        AddNamingCode("%name%", "The full name of the ROM file.")
        AddNamingCode("%region%", "The region of the ROM file.")
        AddNamingCode("%dumper%", "The dumper of the ROM file.")
        AddNamingCode("%crc%", "The CRC32 hash for the ROM file.")
        AddNamingCode("%extra%", "Any extra information. This is a version number for good ROMs.")
        AddNamingCode("%system%", "The 3-letter system name for the ROM file. EG. 'NDS'")
        AddNamingCode("%systemfull%", "The full system name for the ROM file. EG. 'Nintendo DS'")
        AddNamingCode("%ext%", "The file extension for the ROM file. EG. '.nds'")

        ' The column is resized only after every item has been added.
        Me.colNaming_Codes_Description.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
    End Sub

    Private Sub AddNamingCode(ByVal code As String, ByVal description As String)
        ' The code becomes the item text, which the DoubleClick handler inserts into the mask; the
        ' description goes in the second column.
        Dim newItem As New ListViewItem(code)
        newItem.SubItems.Add(description)
        Me.lvwNaming_Codes.Items.Add(newItem)
    End Sub

    Private Function BrowseForDirectory(ByVal textBox As TextBox, ByVal browseDescription As String) As Boolean
        Me.dlgFolder.Description = browseDescription
        ' Starts the dialog at the folder already typed in, if any.
        If textBox.TextLength > 0 Then Me.dlgFolder.SelectedPath = textBox.Text
        ' The text box is updated and True is returned only when the user confirms with OK.
        If Me.dlgFolder.ShowDialog(Me) = DialogResult.OK Then
            textBox.Text = Me.dlgFolder.SelectedPath
            Return True
        Else
            Return False
        End If
    End Function

#End Region

End Class
End Namespace
