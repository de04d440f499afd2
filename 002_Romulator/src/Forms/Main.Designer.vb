Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.ToolStripContainer = New System.Windows.Forms.ToolStripContainer
        Me.StatusBar = New System.Windows.Forms.StatusStrip
        Me.tssGeneral = New System.Windows.Forms.ToolStripStatusLabel
        Me.prgArchive = New System.Windows.Forms.ToolStripProgressBar
        Me.prgTotal = New System.Windows.Forms.ToolStripProgressBar
        Me.tssKnownROMs = New System.Windows.Forms.ToolStripStatusLabel
        Me.sepBottom = New VellaZa.Suite.Controls.Seperator
        Me.cmdSourceROMs = New System.Windows.Forms.Button
        Me.txtSourceROMs = New System.Windows.Forms.TextBox
        Me.labSourceROMs = New System.Windows.Forms.Label
        Me.cmdStart = New System.Windows.Forms.Button
        Me.lvwLog = New System.Windows.Forms.ListView
        Me.colTime = New System.Windows.Forms.ColumnHeader
        Me.colLogEntry = New System.Windows.Forms.ColumnHeader
        Me.imlImages = New System.Windows.Forms.ImageList(Me.components)
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFile_Exit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTools = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTools_CreateLists = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuTools_Settings = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCheckForUpdates = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCheckForUpdates_Database = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCheckForUpdates_Program = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelp_About = New System.Windows.Forms.ToolStripMenuItem
        Me.dlgFolder = New System.Windows.Forms.FolderBrowserDialog
        Me.ToolStripContainer.BottomToolStripPanel.SuspendLayout()
        Me.ToolStripContainer.ContentPanel.SuspendLayout()
        Me.ToolStripContainer.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer.SuspendLayout()
        Me.StatusBar.SuspendLayout()
        Me.MenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripContainer
        '
        '
        'ToolStripContainer.BottomToolStripPanel
        '
        Me.ToolStripContainer.BottomToolStripPanel.Controls.Add(Me.StatusBar)
        '
        'ToolStripContainer.ContentPanel
        '
        Me.ToolStripContainer.ContentPanel.Controls.Add(Me.sepBottom)
        Me.ToolStripContainer.ContentPanel.Controls.Add(Me.cmdSourceROMs)
        Me.ToolStripContainer.ContentPanel.Controls.Add(Me.txtSourceROMs)
        Me.ToolStripContainer.ContentPanel.Controls.Add(Me.labSourceROMs)
        Me.ToolStripContainer.ContentPanel.Controls.Add(Me.cmdStart)
        Me.ToolStripContainer.ContentPanel.Controls.Add(Me.lvwLog)
        Me.ToolStripContainer.ContentPanel.Size = New System.Drawing.Size(709, 238)
        Me.ToolStripContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer.Name = "ToolStripContainer"
        Me.ToolStripContainer.Size = New System.Drawing.Size(709, 284)
        Me.ToolStripContainer.TabIndex = 0
        '
        'ToolStripContainer.TopToolStripPanel
        '
        Me.ToolStripContainer.TopToolStripPanel.Controls.Add(Me.MenuStrip)
        '
        'StatusBar
        '
        Me.StatusBar.Dock = System.Windows.Forms.DockStyle.None
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssGeneral, Me.prgArchive, Me.prgTotal, Me.tssKnownROMs})
        Me.StatusBar.Location = New System.Drawing.Point(0, 0)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(709, 22)
        Me.StatusBar.TabIndex = 0
        '
        'tssGeneral
        '
        Me.tssGeneral.Image = My.Resources.Resources.information2
        Me.tssGeneral.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tssGeneral.Name = "tssGeneral"
        Me.tssGeneral.Size = New System.Drawing.Size(583, 17)
        Me.tssGeneral.Spring = True
        Me.tssGeneral.Text = "Welcome to Romulator ..."
        Me.tssGeneral.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'prgArchive
        '
        Me.prgArchive.Name = "prgArchive"
        Me.prgArchive.Size = New System.Drawing.Size(80, 16)
        Me.prgArchive.Step = 1
        Me.prgArchive.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.prgArchive.Visible = False
        '
        'prgTotal
        '
        Me.prgTotal.Name = "prgTotal"
        Me.prgTotal.Size = New System.Drawing.Size(80, 16)
        Me.prgTotal.Step = 1
        Me.prgTotal.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.prgTotal.Visible = False
        '
        'tssKnownROMs
        '
        Me.tssKnownROMs.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.tssKnownROMs.Image = My.Resources.Resources.cpu
        Me.tssKnownROMs.IsLink = True
        Me.tssKnownROMs.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.tssKnownROMs.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.tssKnownROMs.Name = "tssKnownROMs"
        Me.tssKnownROMs.Size = New System.Drawing.Size(111, 19)
        Me.tssKnownROMs.Text = "Known ROMs: --"
        '
        'sepBottom
        '
        Me.sepBottom.Alignment = VellaZa.Suite.Controls.Seperator.AlignmentFlag.Right
        Me.sepBottom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sepBottom.BackColor = System.Drawing.SystemColors.Control
        Me.sepBottom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sepBottom.Location = New System.Drawing.Point(607, 212)
        Me.sepBottom.Name = "sepBottom"
        Me.sepBottom.SeperatorStyle = VellaZa.Suite.Controls.Seperator.StyleFlag.Header
        Me.sepBottom.Size = New System.Drawing.Size(5, 20)
        Me.sepBottom.TabIndex = 5
        Me.sepBottom.TextString = Nothing
        '
        'cmdSourceROMs
        '
        Me.cmdSourceROMs.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSourceROMs.Image = My.Resources.Resources.folder_closed
        Me.cmdSourceROMs.Location = New System.Drawing.Point(568, 209)
        Me.cmdSourceROMs.Name = "cmdSourceROMs"
        Me.cmdSourceROMs.Size = New System.Drawing.Size(33, 25)
        Me.cmdSourceROMs.TabIndex = 1
        Me.cmdSourceROMs.UseVisualStyleBackColor = True
        '
        'txtSourceROMs
        '
        Me.txtSourceROMs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSourceROMs.Location = New System.Drawing.Point(88, 211)
        Me.txtSourceROMs.Name = "txtSourceROMs"
        Me.txtSourceROMs.Size = New System.Drawing.Size(478, 21)
        Me.txtSourceROMs.TabIndex = 2
        '
        'labSourceROMs
        '
        Me.labSourceROMs.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.labSourceROMs.AutoSize = True
        Me.labSourceROMs.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSourceROMs.Location = New System.Drawing.Point(4, 214)
        Me.labSourceROMs.Name = "labSourceROMs"
        Me.labSourceROMs.Size = New System.Drawing.Size(81, 13)
        Me.labSourceROMs.TabIndex = 2
        Me.labSourceROMs.Text = "Source ROMs"
        '
        'cmdStart
        '
        Me.cmdStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdStart.Enabled = False
        Me.cmdStart.Location = New System.Drawing.Point(615, 209)
        Me.cmdStart.Name = "cmdStart"
        Me.cmdStart.Size = New System.Drawing.Size(89, 25)
        Me.cmdStart.TabIndex = 0
        Me.cmdStart.Text = "Start"
        Me.cmdStart.UseVisualStyleBackColor = True
        '
        'lvwLog
        '
        Me.lvwLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwLog.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colTime, Me.colLogEntry})
        Me.lvwLog.FullRowSelect = True
        Me.lvwLog.GridLines = True
        Me.lvwLog.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvwLog.Location = New System.Drawing.Point(6, 6)
        Me.lvwLog.Name = "lvwLog"
        Me.lvwLog.Size = New System.Drawing.Size(697, 200)
        Me.lvwLog.SmallImageList = Me.imlImages
        Me.lvwLog.TabIndex = 0
        Me.lvwLog.UseCompatibleStateImageBehavior = False
        Me.lvwLog.View = System.Windows.Forms.View.Details
        '
        'colTime
        '
        Me.colTime.Text = "Time"
        Me.colTime.Width = 59
        '
        'colLogEntry
        '
        Me.colLogEntry.Text = "Log Entry"
        Me.colLogEntry.Width = 611
        '
        'imlImages
        '
        Me.imlImages.ImageStream = CType(resources.GetObject("imlImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlImages.TransparentColor = System.Drawing.Color.Transparent
        Me.imlImages.Images.SetKeyName(0, "information2.png")
        Me.imlImages.Images.SetKeyName(1, "sign_warning.png")
        Me.imlImages.Images.SetKeyName(2, "error.png")
        Me.imlImages.Images.SetKeyName(3, "ok.png")
        Me.imlImages.Images.SetKeyName(4, "unknown.png")
        '
        'MenuStrip
        '
        Me.MenuStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuTools, Me.mnuHelp})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(709, 24)
        Me.MenuStrip.TabIndex = 0
        Me.MenuStrip.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile_Exit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "File"
        '
        'mnuFile_Exit
        '
        Me.mnuFile_Exit.Image = My.Resources.Resources.exit_application
        Me.mnuFile_Exit.Name = "mnuFile_Exit"
        Me.mnuFile_Exit.Size = New System.Drawing.Size(92, 22)
        Me.mnuFile_Exit.Text = "Exit"
        '
        'mnuTools
        '
        Me.mnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTools_CreateLists, Me.ToolStripSeparator2, Me.mnuTools_Settings})
        Me.mnuTools.Name = "mnuTools"
        Me.mnuTools.Size = New System.Drawing.Size(48, 20)
        Me.mnuTools.Text = "Tools"
        '
        'mnuTools_CreateLists
        '
        Me.mnuTools_CreateLists.Name = "mnuTools_CreateLists"
        Me.mnuTools_CreateLists.Size = New System.Drawing.Size(134, 22)
        Me.mnuTools_CreateLists.Text = "Create Lists"
        Me.mnuTools_CreateLists.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(131, 6)
        Me.ToolStripSeparator2.Visible = False
        '
        'mnuTools_Settings
        '
        Me.mnuTools_Settings.Image = My.Resources.Resources.preferences
        Me.mnuTools_Settings.Name = "mnuTools_Settings"
        Me.mnuTools_Settings.Size = New System.Drawing.Size(134, 22)
        Me.mnuTools_Settings.Text = "Settings"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCheckForUpdates, Me.ToolStripSeparator1, Me.mnuHelp_About})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "Help"
        '
        'mnuCheckForUpdates
        '
        Me.mnuCheckForUpdates.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCheckForUpdates_Database, Me.mnuCheckForUpdates_Program})
        Me.mnuCheckForUpdates.Name = "mnuCheckForUpdates"
        Me.mnuCheckForUpdates.Size = New System.Drawing.Size(171, 22)
        Me.mnuCheckForUpdates.Text = "Check for Updates"
        '
        'mnuCheckForUpdates_Database
        '
        Me.mnuCheckForUpdates_Database.Image = My.Resources.Resources.data_new
        Me.mnuCheckForUpdates_Database.Name = "mnuCheckForUpdates_Database"
        Me.mnuCheckForUpdates_Database.Size = New System.Drawing.Size(131, 22)
        Me.mnuCheckForUpdates_Database.Text = "Database..."
        '
        'mnuCheckForUpdates_Program
        '
        Me.mnuCheckForUpdates_Program.Image = My.Resources.Resources.refresh
        Me.mnuCheckForUpdates_Program.Name = "mnuCheckForUpdates_Program"
        Me.mnuCheckForUpdates_Program.Size = New System.Drawing.Size(131, 22)
        Me.mnuCheckForUpdates_Program.Text = "Program..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(168, 6)
        '
        'mnuHelp_About
        '
        Me.mnuHelp_About.Image = My.Resources.Resources.about
        Me.mnuHelp_About.Name = "mnuHelp_About"
        Me.mnuHelp_About.Size = New System.Drawing.Size(171, 22)
        Me.mnuHelp_About.Text = "About"
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(709, 284)
        Me.Controls.Add(Me.ToolStripContainer)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Romulator"
        Me.ToolStripContainer.BottomToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer.BottomToolStripPanel.PerformLayout()
        Me.ToolStripContainer.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer.ContentPanel.PerformLayout()
        Me.ToolStripContainer.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer.ResumeLayout(False)
        Me.ToolStripContainer.PerformLayout()
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolStripContainer As System.Windows.Forms.ToolStripContainer
    Friend WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents tssGeneral As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tssKnownROMs As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp_About As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTools_Settings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lvwLog As System.Windows.Forms.ListView
    Friend WithEvents colTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents colLogEntry As System.Windows.Forms.ColumnHeader
    Friend WithEvents imlImages As System.Windows.Forms.ImageList
    Friend WithEvents cmdStart As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCheckForUpdates As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCheckForUpdates_Database As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCheckForUpdates_Program As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFile_Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sepBottom As VellaZa.Suite.Controls.Seperator
    Friend WithEvents cmdSourceROMs As System.Windows.Forms.Button
    Friend WithEvents txtSourceROMs As System.Windows.Forms.TextBox
    Friend WithEvents labSourceROMs As System.Windows.Forms.Label
    Friend WithEvents dlgFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents prgArchive As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents prgTotal As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents mnuTools_CreateLists As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator

End Class
End Namespace
