Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings))
        Me.tabMain = New System.Windows.Forms.TabControl
        Me.pagFolders = New System.Windows.Forms.TabPage
        Me.chkFolders_Relocate = New System.Windows.Forms.CheckBox
        Me.grpFolders_Relocate = New System.Windows.Forms.GroupBox
        Me.chkFolders_OverwriteExisting = New System.Windows.Forms.CheckBox
        Me.cmdFolders_Relocate = New System.Windows.Forms.Button
        Me.txtFolders_Relocate = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboFolders_CopyMode = New System.Windows.Forms.ComboBox
        Me.pagRegion = New System.Windows.Forms.TabPage
        Me.labRegion_FeatureNotAvailable = New System.Windows.Forms.Label
        Me.GradientPanel1 = New VellaZa.Suite.Controls.GradientPanel
        Me.picRegion_MultiLanguage = New System.Windows.Forms.PictureBox
        Me.chkRegion_MultiLanguage = New System.Windows.Forms.CheckBox
        Me.picRegion_AsiaOrAustralia = New System.Windows.Forms.PictureBox
        Me.chkRegion_AsiaOrAustralia = New System.Windows.Forms.CheckBox
        Me.picRegion_France = New System.Windows.Forms.PictureBox
        Me.chkRegion_France = New System.Windows.Forms.CheckBox
        Me.picRegion_Netherlands = New System.Windows.Forms.PictureBox
        Me.chkRegion_Netherlands = New System.Windows.Forms.CheckBox
        Me.picRegion_Germany = New System.Windows.Forms.PictureBox
        Me.chkRegion_Germany = New System.Windows.Forms.CheckBox
        Me.picRegion_Sweden = New System.Windows.Forms.PictureBox
        Me.chkRegion_Sweden = New System.Windows.Forms.CheckBox
        Me.picRegion_Spain = New System.Windows.Forms.PictureBox
        Me.chkRegion_Spain = New System.Windows.Forms.CheckBox
        Me.picRegion_Europe = New System.Windows.Forms.PictureBox
        Me.chkRegion_Europe = New System.Windows.Forms.CheckBox
        Me.picRegion_Russia = New System.Windows.Forms.PictureBox
        Me.chkRegion_Russia = New System.Windows.Forms.CheckBox
        Me.picRegion_China = New System.Windows.Forms.PictureBox
        Me.chkRegion_China = New System.Windows.Forms.CheckBox
        Me.picRegion_Usa = New System.Windows.Forms.PictureBox
        Me.chkRegion_Usa = New System.Windows.Forms.CheckBox
        Me.picRegion_Korea = New System.Windows.Forms.PictureBox
        Me.chkRegion_Korea = New System.Windows.Forms.CheckBox
        Me.picRegion_Italy = New System.Windows.Forms.PictureBox
        Me.chkRegion_Italy = New System.Windows.Forms.CheckBox
        Me.picRegion_Japan = New System.Windows.Forms.PictureBox
        Me.chkRegion_Japan = New System.Windows.Forms.CheckBox
        Me.pagStatus = New System.Windows.Forms.TabPage
        Me.GradientPanel2 = New VellaZa.Suite.Controls.GradientPanel
        Me.pagNaming = New System.Windows.Forms.TabPage
        Me.labNaming_NamingMaskPreview = New System.Windows.Forms.Label
        Me.lvwNaming_Codes = New System.Windows.Forms.ListView
        Me.colNaming_Codes_Code = New System.Windows.Forms.ColumnHeader
        Me.colNaming_Codes_Description = New System.Windows.Forms.ColumnHeader
        Me.cmdNaming_NamingMaskPreviewRomChange = New System.Windows.Forms.Button
        Me.labNaming_NamingMaskPreviewHeader = New System.Windows.Forms.Label
        Me.cmdNaming_NamingMaskDefault = New System.Windows.Forms.Button
        Me.labNaming_NamingMask = New System.Windows.Forms.Label
        Me.txtNaming_NamingMask = New System.Windows.Forms.TextBox
        Me.GradientPanel3 = New VellaZa.Suite.Controls.GradientPanel
        Me.Seperator1 = New VellaZa.Suite.Controls.Seperator
        Me.pagArchiving = New System.Windows.Forms.TabPage
        Me.chkArchiving_Enable = New System.Windows.Forms.CheckBox
        Me.grpArchiving_Options = New System.Windows.Forms.GroupBox
        Me.chkArchiving_DeleteRomToRecycleBin = New System.Windows.Forms.CheckBox
        Me.chkArchiving_DeleteRom = New System.Windows.Forms.CheckBox
        Me.cboArchiving_Compression = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboArchiving_Type = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GradientPanel4 = New VellaZa.Suite.Controls.GradientPanel
        Me.imlImages = New System.Windows.Forms.ImageList(Me.components)
        Me.dlgFolder = New System.Windows.Forms.FolderBrowserDialog
        Me.imlSymbols = New System.Windows.Forms.ImageList(Me.components)
        Me.graBottom = New VellaZa.Suite.Controls.GradientPanel
        Me.GradientPanel5 = New VellaZa.Suite.Controls.GradientPanel
        Me.tabMain.SuspendLayout()
        Me.pagFolders.SuspendLayout()
        Me.grpFolders_Relocate.SuspendLayout()
        Me.pagRegion.SuspendLayout()
        CType(Me.picRegion_MultiLanguage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRegion_AsiaOrAustralia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRegion_France, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRegion_Netherlands, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRegion_Germany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRegion_Sweden, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRegion_Spain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRegion_Europe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRegion_Russia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRegion_China, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRegion_Usa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRegion_Korea, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRegion_Italy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRegion_Japan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pagStatus.SuspendLayout()
        Me.pagNaming.SuspendLayout()
        Me.pagArchiving.SuspendLayout()
        Me.grpArchiving_Options.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabMain.Controls.Add(Me.pagFolders)
        Me.tabMain.Controls.Add(Me.pagRegion)
        Me.tabMain.Controls.Add(Me.pagStatus)
        Me.tabMain.Controls.Add(Me.pagNaming)
        Me.tabMain.Controls.Add(Me.pagArchiving)
        Me.tabMain.ImageList = Me.imlImages
        Me.tabMain.Location = New System.Drawing.Point(6, 6)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(542, 301)
        Me.tabMain.TabIndex = 0
        '
        'pagFolders
        '
        Me.pagFolders.Controls.Add(Me.GradientPanel5)
        Me.pagFolders.Controls.Add(Me.chkFolders_Relocate)
        Me.pagFolders.Controls.Add(Me.grpFolders_Relocate)
        Me.pagFolders.ImageKey = "folder.png"
        Me.pagFolders.Location = New System.Drawing.Point(4, 23)
        Me.pagFolders.Name = "pagFolders"
        Me.pagFolders.Padding = New System.Windows.Forms.Padding(3)
        Me.pagFolders.Size = New System.Drawing.Size(534, 274)
        Me.pagFolders.TabIndex = 0
        Me.pagFolders.Text = "Folders"
        Me.pagFolders.UseVisualStyleBackColor = True
        '
        'chkFolders_Relocate
        '
        Me.chkFolders_Relocate.AutoSize = True
        Me.chkFolders_Relocate.Location = New System.Drawing.Point(24, 74)
        Me.chkFolders_Relocate.Name = "chkFolders_Relocate"
        Me.chkFolders_Relocate.Size = New System.Drawing.Size(181, 17)
        Me.chkFolders_Relocate.TabIndex = 18
        Me.chkFolders_Relocate.Text = "Relocate ROMs After Processing"
        Me.chkFolders_Relocate.UseVisualStyleBackColor = True
        '
        'grpFolders_Relocate
        '
        Me.grpFolders_Relocate.Controls.Add(Me.chkFolders_OverwriteExisting)
        Me.grpFolders_Relocate.Controls.Add(Me.cmdFolders_Relocate)
        Me.grpFolders_Relocate.Controls.Add(Me.txtFolders_Relocate)
        Me.grpFolders_Relocate.Controls.Add(Me.Label3)
        Me.grpFolders_Relocate.Controls.Add(Me.cboFolders_CopyMode)
        Me.grpFolders_Relocate.Enabled = False
        Me.grpFolders_Relocate.Location = New System.Drawing.Point(13, 74)
        Me.grpFolders_Relocate.Name = "grpFolders_Relocate"
        Me.grpFolders_Relocate.Size = New System.Drawing.Size(508, 121)
        Me.grpFolders_Relocate.TabIndex = 17
        Me.grpFolders_Relocate.TabStop = False
        Me.grpFolders_Relocate.Text = "        "
        '
        'chkFolders_OverwriteExisting
        '
        Me.chkFolders_OverwriteExisting.AutoSize = True
        Me.chkFolders_OverwriteExisting.Location = New System.Drawing.Point(339, 84)
        Me.chkFolders_OverwriteExisting.Name = "chkFolders_OverwriteExisting"
        Me.chkFolders_OverwriteExisting.Size = New System.Drawing.Size(145, 17)
        Me.chkFolders_OverwriteExisting.TabIndex = 20
        Me.chkFolders_OverwriteExisting.Text = "Overwrite Existing ROMs"
        Me.chkFolders_OverwriteExisting.UseVisualStyleBackColor = True
        '
        'cmdFolders_Relocate
        '
        Me.cmdFolders_Relocate.Image = My.Resources.Resources.folder_closed
        Me.cmdFolders_Relocate.Location = New System.Drawing.Point(456, 53)
        Me.cmdFolders_Relocate.Name = "cmdFolders_Relocate"
        Me.cmdFolders_Relocate.Size = New System.Drawing.Size(28, 25)
        Me.cmdFolders_Relocate.TabIndex = 19
        Me.cmdFolders_Relocate.UseVisualStyleBackColor = True
        '
        'txtFolders_Relocate
        '
        Me.txtFolders_Relocate.Location = New System.Drawing.Point(19, 55)
        Me.txtFolders_Relocate.Name = "txtFolders_Relocate"
        Me.txtFolders_Relocate.Size = New System.Drawing.Size(436, 21)
        Me.txtFolders_Relocate.TabIndex = 18
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label3.Location = New System.Drawing.Point(17, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(473, 30)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Once a ROM has been processed (and optionally archived), it should be copied/move" & _
            "d to the following location."
        '
        'cboFolders_CopyMode
        '
        Me.cboFolders_CopyMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFolders_CopyMode.FormattingEnabled = True
        Me.cboFolders_CopyMode.Location = New System.Drawing.Point(20, 81)
        Me.cboFolders_CopyMode.Name = "cboFolders_CopyMode"
        Me.cboFolders_CopyMode.Size = New System.Drawing.Size(313, 21)
        Me.cboFolders_CopyMode.TabIndex = 15
        '
        'pagRegion
        '
        Me.pagRegion.Controls.Add(Me.labRegion_FeatureNotAvailable)
        Me.pagRegion.Controls.Add(Me.GradientPanel1)
        Me.pagRegion.Controls.Add(Me.picRegion_MultiLanguage)
        Me.pagRegion.Controls.Add(Me.chkRegion_MultiLanguage)
        Me.pagRegion.Controls.Add(Me.picRegion_AsiaOrAustralia)
        Me.pagRegion.Controls.Add(Me.chkRegion_AsiaOrAustralia)
        Me.pagRegion.Controls.Add(Me.picRegion_France)
        Me.pagRegion.Controls.Add(Me.chkRegion_France)
        Me.pagRegion.Controls.Add(Me.picRegion_Netherlands)
        Me.pagRegion.Controls.Add(Me.chkRegion_Netherlands)
        Me.pagRegion.Controls.Add(Me.picRegion_Germany)
        Me.pagRegion.Controls.Add(Me.chkRegion_Germany)
        Me.pagRegion.Controls.Add(Me.picRegion_Sweden)
        Me.pagRegion.Controls.Add(Me.chkRegion_Sweden)
        Me.pagRegion.Controls.Add(Me.picRegion_Spain)
        Me.pagRegion.Controls.Add(Me.chkRegion_Spain)
        Me.pagRegion.Controls.Add(Me.picRegion_Europe)
        Me.pagRegion.Controls.Add(Me.chkRegion_Europe)
        Me.pagRegion.Controls.Add(Me.picRegion_Russia)
        Me.pagRegion.Controls.Add(Me.chkRegion_Russia)
        Me.pagRegion.Controls.Add(Me.picRegion_China)
        Me.pagRegion.Controls.Add(Me.chkRegion_China)
        Me.pagRegion.Controls.Add(Me.picRegion_Usa)
        Me.pagRegion.Controls.Add(Me.chkRegion_Usa)
        Me.pagRegion.Controls.Add(Me.picRegion_Korea)
        Me.pagRegion.Controls.Add(Me.chkRegion_Korea)
        Me.pagRegion.Controls.Add(Me.picRegion_Italy)
        Me.pagRegion.Controls.Add(Me.chkRegion_Italy)
        Me.pagRegion.Controls.Add(Me.picRegion_Japan)
        Me.pagRegion.Controls.Add(Me.chkRegion_Japan)
        Me.pagRegion.ImageKey = "flag_united_kingdom.png"
        Me.pagRegion.Location = New System.Drawing.Point(4, 23)
        Me.pagRegion.Name = "pagRegion"
        Me.pagRegion.Size = New System.Drawing.Size(534, 274)
        Me.pagRegion.TabIndex = 2
        Me.pagRegion.Text = "Region"
        Me.pagRegion.UseVisualStyleBackColor = True
        '
        'labRegion_FeatureNotAvailable
        '
        Me.labRegion_FeatureNotAvailable.AutoSize = True
        Me.labRegion_FeatureNotAvailable.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRegion_FeatureNotAvailable.ForeColor = System.Drawing.SystemColors.Highlight
        Me.labRegion_FeatureNotAvailable.Location = New System.Drawing.Point(57, 235)
        Me.labRegion_FeatureNotAvailable.Name = "labRegion_FeatureNotAvailable"
        Me.labRegion_FeatureNotAvailable.Size = New System.Drawing.Size(421, 14)
        Me.labRegion_FeatureNotAvailable.TabIndex = 33
        Me.labRegion_FeatureNotAvailable.Text = "Sorry, but this feature is not available in this version of Romulator."
        '
        'GradientPanel1
        '
        Me.GradientPanel1.Body = "Any ROMs that are of the following checkmarked regions will be relocated to the R" & _
            "enamed location. ROMs that match non-checked regions will be left alone in their" & _
            " original source  location."
        Me.GradientPanel1.BodyOffsetX = -10
        Me.GradientPanel1.BodyOffsetY = -25
        Me.GradientPanel1.BorderColor = System.Drawing.Color.LightGray
        Me.GradientPanel1.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.GradientPanel1.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.GradientPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GradientPanel1.DisplayBottomBorder = False
        Me.GradientPanel1.DisplayTopBorder = False
        Me.GradientPanel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GradientPanel1.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.GradientPanel1.HighlightBottom = -2
        Me.GradientPanel1.HorizontalAlignment = System.Drawing.StringAlignment.Center
        Me.GradientPanel1.Image = CType(resources.GetObject("GradientPanel1.Image"), System.Drawing.Image)
        Me.GradientPanel1.ImageOffsetX = 14
        Me.GradientPanel1.ImageOffsetY = 5
        Me.GradientPanel1.LeftColor = System.Drawing.SystemColors.ControlLightLight
        Me.GradientPanel1.Location = New System.Drawing.Point(3, 5)
        Me.GradientPanel1.MiddleColor = System.Drawing.SystemColors.ActiveCaption
        Me.GradientPanel1.Name = "GradientPanel1"
        Me.GradientPanel1.PanelStyle = VellaZa.Suite.Controls.GradientPanel.GradientStyle.Vertical
        Me.GradientPanel1.RightColor = System.Drawing.SystemColors.ControlLightLight
        Me.GradientPanel1.Size = New System.Drawing.Size(526, 57)
        Me.GradientPanel1.TabIndex = 32
        Me.GradientPanel1.Text3D = False
        Me.GradientPanel1.TextColor = System.Drawing.Color.Black
        Me.GradientPanel1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.GradientPanel1.TextString = ""
        Me.GradientPanel1.Title = ""
        Me.GradientPanel1.TitleBodyOffsetX = 74
        Me.GradientPanel1.TitleBodyOffsetY = 10
        Me.GradientPanel1.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GradientPanel1.VerticalAlignment = System.Drawing.StringAlignment.Center
        '
        'picRegion_MultiLanguage
        '
        Me.picRegion_MultiLanguage.Image = My.Resources.Resources.information2
        Me.picRegion_MultiLanguage.Location = New System.Drawing.Point(375, 197)
        Me.picRegion_MultiLanguage.Name = "picRegion_MultiLanguage"
        Me.picRegion_MultiLanguage.Size = New System.Drawing.Size(16, 16)
        Me.picRegion_MultiLanguage.TabIndex = 31
        Me.picRegion_MultiLanguage.TabStop = False
        '
        'chkRegion_MultiLanguage
        '
        Me.chkRegion_MultiLanguage.AutoSize = True
        Me.chkRegion_MultiLanguage.Checked = True
        Me.chkRegion_MultiLanguage.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRegion_MultiLanguage.Location = New System.Drawing.Point(396, 198)
        Me.chkRegion_MultiLanguage.Name = "chkRegion_MultiLanguage"
        Me.chkRegion_MultiLanguage.Size = New System.Drawing.Size(99, 17)
        Me.chkRegion_MultiLanguage.TabIndex = 30
        Me.chkRegion_MultiLanguage.Text = "Multi-Language"
        Me.chkRegion_MultiLanguage.UseVisualStyleBackColor = True
        '
        'picRegion_AsiaOrAustralia
        '
        Me.picRegion_AsiaOrAustralia.Image = My.Resources.Resources.information2
        Me.picRegion_AsiaOrAustralia.Location = New System.Drawing.Point(207, 197)
        Me.picRegion_AsiaOrAustralia.Name = "picRegion_AsiaOrAustralia"
        Me.picRegion_AsiaOrAustralia.Size = New System.Drawing.Size(16, 16)
        Me.picRegion_AsiaOrAustralia.TabIndex = 29
        Me.picRegion_AsiaOrAustralia.TabStop = False
        '
        'chkRegion_AsiaOrAustralia
        '
        Me.chkRegion_AsiaOrAustralia.AutoSize = True
        Me.chkRegion_AsiaOrAustralia.Checked = True
        Me.chkRegion_AsiaOrAustralia.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRegion_AsiaOrAustralia.Location = New System.Drawing.Point(228, 198)
        Me.chkRegion_AsiaOrAustralia.Name = "chkRegion_AsiaOrAustralia"
        Me.chkRegion_AsiaOrAustralia.Size = New System.Drawing.Size(104, 17)
        Me.chkRegion_AsiaOrAustralia.TabIndex = 28
        Me.chkRegion_AsiaOrAustralia.Text = "Asia or Australia"
        Me.chkRegion_AsiaOrAustralia.UseVisualStyleBackColor = True
        '
        'picRegion_France
        '
        Me.picRegion_France.Image = My.Resources.Resources.information2
        Me.picRegion_France.Location = New System.Drawing.Point(39, 197)
        Me.picRegion_France.Name = "picRegion_France"
        Me.picRegion_France.Size = New System.Drawing.Size(16, 16)
        Me.picRegion_France.TabIndex = 27
        Me.picRegion_France.TabStop = False
        '
        'chkRegion_France
        '
        Me.chkRegion_France.AutoSize = True
        Me.chkRegion_France.Checked = True
        Me.chkRegion_France.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRegion_France.Location = New System.Drawing.Point(60, 198)
        Me.chkRegion_France.Name = "chkRegion_France"
        Me.chkRegion_France.Size = New System.Drawing.Size(59, 17)
        Me.chkRegion_France.TabIndex = 26
        Me.chkRegion_France.Text = "France"
        Me.chkRegion_France.UseVisualStyleBackColor = True
        '
        'picRegion_Netherlands
        '
        Me.picRegion_Netherlands.Image = My.Resources.Resources.information2
        Me.picRegion_Netherlands.Location = New System.Drawing.Point(207, 169)
        Me.picRegion_Netherlands.Name = "picRegion_Netherlands"
        Me.picRegion_Netherlands.Size = New System.Drawing.Size(16, 16)
        Me.picRegion_Netherlands.TabIndex = 23
        Me.picRegion_Netherlands.TabStop = False
        '
        'chkRegion_Netherlands
        '
        Me.chkRegion_Netherlands.AutoSize = True
        Me.chkRegion_Netherlands.Checked = True
        Me.chkRegion_Netherlands.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRegion_Netherlands.Location = New System.Drawing.Point(228, 170)
        Me.chkRegion_Netherlands.Name = "chkRegion_Netherlands"
        Me.chkRegion_Netherlands.Size = New System.Drawing.Size(84, 17)
        Me.chkRegion_Netherlands.TabIndex = 22
        Me.chkRegion_Netherlands.Text = "Netherlands"
        Me.chkRegion_Netherlands.UseVisualStyleBackColor = True
        '
        'picRegion_Germany
        '
        Me.picRegion_Germany.Image = My.Resources.Resources.information2
        Me.picRegion_Germany.Location = New System.Drawing.Point(39, 169)
        Me.picRegion_Germany.Name = "picRegion_Germany"
        Me.picRegion_Germany.Size = New System.Drawing.Size(16, 16)
        Me.picRegion_Germany.TabIndex = 21
        Me.picRegion_Germany.TabStop = False
        '
        'chkRegion_Germany
        '
        Me.chkRegion_Germany.AutoSize = True
        Me.chkRegion_Germany.Checked = True
        Me.chkRegion_Germany.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRegion_Germany.Location = New System.Drawing.Point(60, 170)
        Me.chkRegion_Germany.Name = "chkRegion_Germany"
        Me.chkRegion_Germany.Size = New System.Drawing.Size(69, 17)
        Me.chkRegion_Germany.TabIndex = 20
        Me.chkRegion_Germany.Text = "Germany"
        Me.chkRegion_Germany.UseVisualStyleBackColor = True
        '
        'picRegion_Sweden
        '
        Me.picRegion_Sweden.Image = My.Resources.Resources.information2
        Me.picRegion_Sweden.Location = New System.Drawing.Point(375, 84)
        Me.picRegion_Sweden.Name = "picRegion_Sweden"
        Me.picRegion_Sweden.Size = New System.Drawing.Size(16, 16)
        Me.picRegion_Sweden.TabIndex = 19
        Me.picRegion_Sweden.TabStop = False
        '
        'chkRegion_Sweden
        '
        Me.chkRegion_Sweden.AutoSize = True
        Me.chkRegion_Sweden.Checked = True
        Me.chkRegion_Sweden.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRegion_Sweden.Location = New System.Drawing.Point(396, 85)
        Me.chkRegion_Sweden.Name = "chkRegion_Sweden"
        Me.chkRegion_Sweden.Size = New System.Drawing.Size(64, 17)
        Me.chkRegion_Sweden.TabIndex = 18
        Me.chkRegion_Sweden.Text = "Sweden"
        Me.chkRegion_Sweden.UseVisualStyleBackColor = True
        '
        'picRegion_Spain
        '
        Me.picRegion_Spain.Image = My.Resources.Resources.information2
        Me.picRegion_Spain.Location = New System.Drawing.Point(207, 140)
        Me.picRegion_Spain.Name = "picRegion_Spain"
        Me.picRegion_Spain.Size = New System.Drawing.Size(16, 16)
        Me.picRegion_Spain.TabIndex = 17
        Me.picRegion_Spain.TabStop = False
        '
        'chkRegion_Spain
        '
        Me.chkRegion_Spain.AutoSize = True
        Me.chkRegion_Spain.Checked = True
        Me.chkRegion_Spain.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRegion_Spain.Location = New System.Drawing.Point(228, 141)
        Me.chkRegion_Spain.Name = "chkRegion_Spain"
        Me.chkRegion_Spain.Size = New System.Drawing.Size(52, 17)
        Me.chkRegion_Spain.TabIndex = 16
        Me.chkRegion_Spain.Text = "Spain"
        Me.chkRegion_Spain.UseVisualStyleBackColor = True
        '
        'picRegion_Europe
        '
        Me.picRegion_Europe.Image = My.Resources.Resources.information2
        Me.picRegion_Europe.Location = New System.Drawing.Point(39, 140)
        Me.picRegion_Europe.Name = "picRegion_Europe"
        Me.picRegion_Europe.Size = New System.Drawing.Size(16, 16)
        Me.picRegion_Europe.TabIndex = 15
        Me.picRegion_Europe.TabStop = False
        '
        'chkRegion_Europe
        '
        Me.chkRegion_Europe.AutoSize = True
        Me.chkRegion_Europe.Checked = True
        Me.chkRegion_Europe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRegion_Europe.Location = New System.Drawing.Point(60, 141)
        Me.chkRegion_Europe.Name = "chkRegion_Europe"
        Me.chkRegion_Europe.Size = New System.Drawing.Size(60, 17)
        Me.chkRegion_Europe.TabIndex = 14
        Me.chkRegion_Europe.Text = "Europe"
        Me.chkRegion_Europe.UseVisualStyleBackColor = True
        '
        'picRegion_Russia
        '
        Me.picRegion_Russia.Image = My.Resources.Resources.information2
        Me.picRegion_Russia.Location = New System.Drawing.Point(375, 112)
        Me.picRegion_Russia.Name = "picRegion_Russia"
        Me.picRegion_Russia.Size = New System.Drawing.Size(16, 16)
        Me.picRegion_Russia.TabIndex = 13
        Me.picRegion_Russia.TabStop = False
        '
        'chkRegion_Russia
        '
        Me.chkRegion_Russia.AutoSize = True
        Me.chkRegion_Russia.Checked = True
        Me.chkRegion_Russia.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRegion_Russia.Location = New System.Drawing.Point(396, 113)
        Me.chkRegion_Russia.Name = "chkRegion_Russia"
        Me.chkRegion_Russia.Size = New System.Drawing.Size(57, 17)
        Me.chkRegion_Russia.TabIndex = 12
        Me.chkRegion_Russia.Text = "Russia"
        Me.chkRegion_Russia.UseVisualStyleBackColor = True
        '
        'picRegion_China
        '
        Me.picRegion_China.Image = My.Resources.Resources.information2
        Me.picRegion_China.Location = New System.Drawing.Point(207, 112)
        Me.picRegion_China.Name = "picRegion_China"
        Me.picRegion_China.Size = New System.Drawing.Size(16, 16)
        Me.picRegion_China.TabIndex = 11
        Me.picRegion_China.TabStop = False
        '
        'chkRegion_China
        '
        Me.chkRegion_China.AutoSize = True
        Me.chkRegion_China.Checked = True
        Me.chkRegion_China.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRegion_China.Location = New System.Drawing.Point(228, 113)
        Me.chkRegion_China.Name = "chkRegion_China"
        Me.chkRegion_China.Size = New System.Drawing.Size(53, 17)
        Me.chkRegion_China.TabIndex = 10
        Me.chkRegion_China.Text = "China"
        Me.chkRegion_China.UseVisualStyleBackColor = True
        '
        'picRegion_Usa
        '
        Me.picRegion_Usa.Image = My.Resources.Resources.information2
        Me.picRegion_Usa.Location = New System.Drawing.Point(39, 112)
        Me.picRegion_Usa.Name = "picRegion_Usa"
        Me.picRegion_Usa.Size = New System.Drawing.Size(16, 16)
        Me.picRegion_Usa.TabIndex = 9
        Me.picRegion_Usa.TabStop = False
        '
        'chkRegion_Usa
        '
        Me.chkRegion_Usa.AutoSize = True
        Me.chkRegion_Usa.Checked = True
        Me.chkRegion_Usa.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRegion_Usa.Location = New System.Drawing.Point(60, 113)
        Me.chkRegion_Usa.Name = "chkRegion_Usa"
        Me.chkRegion_Usa.Size = New System.Drawing.Size(46, 17)
        Me.chkRegion_Usa.TabIndex = 8
        Me.chkRegion_Usa.Text = "USA"
        Me.chkRegion_Usa.UseVisualStyleBackColor = True
        '
        'picRegion_Korea
        '
        Me.picRegion_Korea.Image = My.Resources.Resources.information2
        Me.picRegion_Korea.Location = New System.Drawing.Point(375, 140)
        Me.picRegion_Korea.Name = "picRegion_Korea"
        Me.picRegion_Korea.Size = New System.Drawing.Size(16, 16)
        Me.picRegion_Korea.TabIndex = 7
        Me.picRegion_Korea.TabStop = False
        '
        'chkRegion_Korea
        '
        Me.chkRegion_Korea.AutoSize = True
        Me.chkRegion_Korea.Checked = True
        Me.chkRegion_Korea.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRegion_Korea.Location = New System.Drawing.Point(396, 141)
        Me.chkRegion_Korea.Name = "chkRegion_Korea"
        Me.chkRegion_Korea.Size = New System.Drawing.Size(54, 17)
        Me.chkRegion_Korea.TabIndex = 6
        Me.chkRegion_Korea.Text = "Korea"
        Me.chkRegion_Korea.UseVisualStyleBackColor = True
        '
        'picRegion_Italy
        '
        Me.picRegion_Italy.Image = My.Resources.Resources.information2
        Me.picRegion_Italy.Location = New System.Drawing.Point(207, 84)
        Me.picRegion_Italy.Name = "picRegion_Italy"
        Me.picRegion_Italy.Size = New System.Drawing.Size(16, 16)
        Me.picRegion_Italy.TabIndex = 5
        Me.picRegion_Italy.TabStop = False
        '
        'chkRegion_Italy
        '
        Me.chkRegion_Italy.AutoSize = True
        Me.chkRegion_Italy.Checked = True
        Me.chkRegion_Italy.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRegion_Italy.Location = New System.Drawing.Point(228, 85)
        Me.chkRegion_Italy.Name = "chkRegion_Italy"
        Me.chkRegion_Italy.Size = New System.Drawing.Size(48, 17)
        Me.chkRegion_Italy.TabIndex = 4
        Me.chkRegion_Italy.Text = "Italy"
        Me.chkRegion_Italy.UseVisualStyleBackColor = True
        '
        'picRegion_Japan
        '
        Me.picRegion_Japan.Image = My.Resources.Resources.information2
        Me.picRegion_Japan.Location = New System.Drawing.Point(39, 84)
        Me.picRegion_Japan.Name = "picRegion_Japan"
        Me.picRegion_Japan.Size = New System.Drawing.Size(16, 16)
        Me.picRegion_Japan.TabIndex = 3
        Me.picRegion_Japan.TabStop = False
        '
        'chkRegion_Japan
        '
        Me.chkRegion_Japan.AutoSize = True
        Me.chkRegion_Japan.Checked = True
        Me.chkRegion_Japan.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRegion_Japan.Location = New System.Drawing.Point(60, 85)
        Me.chkRegion_Japan.Name = "chkRegion_Japan"
        Me.chkRegion_Japan.Size = New System.Drawing.Size(55, 17)
        Me.chkRegion_Japan.TabIndex = 2
        Me.chkRegion_Japan.Text = "Japan"
        Me.chkRegion_Japan.UseVisualStyleBackColor = True
        '
        'pagStatus
        '
        Me.pagStatus.Controls.Add(Me.GradientPanel2)
        Me.pagStatus.ImageKey = "check.png"
        Me.pagStatus.Location = New System.Drawing.Point(4, 23)
        Me.pagStatus.Name = "pagStatus"
        Me.pagStatus.Size = New System.Drawing.Size(534, 274)
        Me.pagStatus.TabIndex = 3
        Me.pagStatus.Text = "Status"
        Me.pagStatus.UseVisualStyleBackColor = True
        '
        'GradientPanel2
        '
        Me.GradientPanel2.Body = ""
        Me.GradientPanel2.BodyOffsetX = -10
        Me.GradientPanel2.BodyOffsetY = -25
        Me.GradientPanel2.BorderColor = System.Drawing.Color.LightGray
        Me.GradientPanel2.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.GradientPanel2.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.GradientPanel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GradientPanel2.DisplayBottomBorder = False
        Me.GradientPanel2.DisplayTopBorder = False
        Me.GradientPanel2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GradientPanel2.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.GradientPanel2.HighlightAlpha = 255
        Me.GradientPanel2.HighlightBottom = -2
        Me.GradientPanel2.HorizontalAlignment = System.Drawing.StringAlignment.Center
        Me.GradientPanel2.Image = CType(resources.GetObject("GradientPanel2.Image"), System.Drawing.Image)
        Me.GradientPanel2.ImageOffsetX = 14
        Me.GradientPanel2.ImageOffsetY = 5
        Me.GradientPanel2.LeftColor = System.Drawing.SystemColors.ControlLightLight
        Me.GradientPanel2.Location = New System.Drawing.Point(3, 5)
        Me.GradientPanel2.MiddleColor = System.Drawing.SystemColors.ActiveCaption
        Me.GradientPanel2.Name = "GradientPanel2"
        Me.GradientPanel2.PanelStyle = VellaZa.Suite.Controls.GradientPanel.GradientStyle.Vertical
        Me.GradientPanel2.RightColor = System.Drawing.SystemColors.ControlLightLight
        Me.GradientPanel2.Size = New System.Drawing.Size(526, 57)
        Me.GradientPanel2.TabIndex = 33
        Me.GradientPanel2.Text3D = False
        Me.GradientPanel2.TextColor = System.Drawing.Color.Black
        Me.GradientPanel2.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.GradientPanel2.TextString = "    This feature is not available in this version."
        Me.GradientPanel2.Title = ""
        Me.GradientPanel2.TitleBodyOffsetX = 74
        Me.GradientPanel2.TitleBodyOffsetY = 10
        Me.GradientPanel2.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GradientPanel2.VerticalAlignment = System.Drawing.StringAlignment.Center
        '
        'pagNaming
        '
        Me.pagNaming.Controls.Add(Me.labNaming_NamingMaskPreview)
        Me.pagNaming.Controls.Add(Me.lvwNaming_Codes)
        Me.pagNaming.Controls.Add(Me.cmdNaming_NamingMaskPreviewRomChange)
        Me.pagNaming.Controls.Add(Me.labNaming_NamingMaskPreviewHeader)
        Me.pagNaming.Controls.Add(Me.cmdNaming_NamingMaskDefault)
        Me.pagNaming.Controls.Add(Me.labNaming_NamingMask)
        Me.pagNaming.Controls.Add(Me.txtNaming_NamingMask)
        Me.pagNaming.Controls.Add(Me.GradientPanel3)
        Me.pagNaming.Controls.Add(Me.Seperator1)
        Me.pagNaming.ImageKey = "document.png"
        Me.pagNaming.Location = New System.Drawing.Point(4, 23)
        Me.pagNaming.Name = "pagNaming"
        Me.pagNaming.Size = New System.Drawing.Size(534, 274)
        Me.pagNaming.TabIndex = 4
        Me.pagNaming.Text = "Naming"
        Me.pagNaming.UseVisualStyleBackColor = True
        '
        'labNaming_NamingMaskPreview
        '
        Me.labNaming_NamingMaskPreview.Location = New System.Drawing.Point(90, 103)
        Me.labNaming_NamingMaskPreview.Name = "labNaming_NamingMaskPreview"
        Me.labNaming_NamingMaskPreview.Size = New System.Drawing.Size(345, 26)
        Me.labNaming_NamingMaskPreview.TabIndex = 38
        Me.labNaming_NamingMaskPreview.Text = "----"
        '
        'lvwNaming_Codes
        '
        Me.lvwNaming_Codes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colNaming_Codes_Code, Me.colNaming_Codes_Description})
        Me.lvwNaming_Codes.FullRowSelect = True
        Me.lvwNaming_Codes.GridLines = True
        Me.lvwNaming_Codes.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvwNaming_Codes.Location = New System.Drawing.Point(17, 146)
        Me.lvwNaming_Codes.Name = "lvwNaming_Codes"
        Me.lvwNaming_Codes.Size = New System.Drawing.Size(498, 114)
        Me.lvwNaming_Codes.TabIndex = 40
        Me.lvwNaming_Codes.UseCompatibleStateImageBehavior = False
        Me.lvwNaming_Codes.View = System.Windows.Forms.View.Details
        '
        'colNaming_Codes_Code
        '
        Me.colNaming_Codes_Code.Text = "Code"
        Me.colNaming_Codes_Code.Width = 98
        '
        'colNaming_Codes_Description
        '
        Me.colNaming_Codes_Description.Text = "Description"
        Me.colNaming_Codes_Description.Width = 377
        '
        'cmdNaming_NamingMaskPreviewRomChange
        '
        Me.cmdNaming_NamingMaskPreviewRomChange.Location = New System.Drawing.Point(440, 98)
        Me.cmdNaming_NamingMaskPreviewRomChange.Name = "cmdNaming_NamingMaskPreviewRomChange"
        Me.cmdNaming_NamingMaskPreviewRomChange.Size = New System.Drawing.Size(75, 23)
        Me.cmdNaming_NamingMaskPreviewRomChange.TabIndex = 39
        Me.cmdNaming_NamingMaskPreviewRomChange.Text = "Change"
        Me.cmdNaming_NamingMaskPreviewRomChange.UseVisualStyleBackColor = True
        '
        'labNaming_NamingMaskPreviewHeader
        '
        Me.labNaming_NamingMaskPreviewHeader.AutoSize = True
        Me.labNaming_NamingMaskPreviewHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labNaming_NamingMaskPreviewHeader.Location = New System.Drawing.Point(32, 103)
        Me.labNaming_NamingMaskPreviewHeader.Name = "labNaming_NamingMaskPreviewHeader"
        Me.labNaming_NamingMaskPreviewHeader.Size = New System.Drawing.Size(52, 13)
        Me.labNaming_NamingMaskPreviewHeader.TabIndex = 37
        Me.labNaming_NamingMaskPreviewHeader.Text = "Preview"
        '
        'cmdNaming_NamingMaskDefault
        '
        Me.cmdNaming_NamingMaskDefault.Location = New System.Drawing.Point(440, 74)
        Me.cmdNaming_NamingMaskDefault.Name = "cmdNaming_NamingMaskDefault"
        Me.cmdNaming_NamingMaskDefault.Size = New System.Drawing.Size(75, 23)
        Me.cmdNaming_NamingMaskDefault.TabIndex = 36
        Me.cmdNaming_NamingMaskDefault.Text = "Default"
        Me.cmdNaming_NamingMaskDefault.UseVisualStyleBackColor = True
        '
        'labNaming_NamingMask
        '
        Me.labNaming_NamingMask.AutoSize = True
        Me.labNaming_NamingMask.Location = New System.Drawing.Point(15, 78)
        Me.labNaming_NamingMask.Name = "labNaming_NamingMask"
        Me.labNaming_NamingMask.Size = New System.Drawing.Size(69, 13)
        Me.labNaming_NamingMask.TabIndex = 35
        Me.labNaming_NamingMask.Text = "Naming Mask"
        '
        'txtNaming_NamingMask
        '
        Me.txtNaming_NamingMask.Location = New System.Drawing.Point(90, 75)
        Me.txtNaming_NamingMask.Name = "txtNaming_NamingMask"
        Me.txtNaming_NamingMask.Size = New System.Drawing.Size(348, 21)
        Me.txtNaming_NamingMask.TabIndex = 34
        '
        'GradientPanel3
        '
        Me.GradientPanel3.Body = resources.GetString("GradientPanel3.Body")
        Me.GradientPanel3.BodyOffsetX = -10
        Me.GradientPanel3.BodyOffsetY = -25
        Me.GradientPanel3.BorderColor = System.Drawing.Color.LightGray
        Me.GradientPanel3.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.GradientPanel3.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.GradientPanel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GradientPanel3.DisplayBottomBorder = False
        Me.GradientPanel3.DisplayTopBorder = False
        Me.GradientPanel3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GradientPanel3.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.GradientPanel3.HighlightBottom = -2
        Me.GradientPanel3.HorizontalAlignment = System.Drawing.StringAlignment.Center
        Me.GradientPanel3.Image = CType(resources.GetObject("GradientPanel3.Image"), System.Drawing.Image)
        Me.GradientPanel3.ImageOffsetX = 14
        Me.GradientPanel3.ImageOffsetY = 5
        Me.GradientPanel3.LeftColor = System.Drawing.SystemColors.ControlLightLight
        Me.GradientPanel3.Location = New System.Drawing.Point(3, 5)
        Me.GradientPanel3.MiddleColor = System.Drawing.SystemColors.ActiveCaption
        Me.GradientPanel3.Name = "GradientPanel3"
        Me.GradientPanel3.PanelStyle = VellaZa.Suite.Controls.GradientPanel.GradientStyle.Vertical
        Me.GradientPanel3.RightColor = System.Drawing.SystemColors.ControlLightLight
        Me.GradientPanel3.Size = New System.Drawing.Size(526, 57)
        Me.GradientPanel3.TabIndex = 33
        Me.GradientPanel3.Text3D = False
        Me.GradientPanel3.TextColor = System.Drawing.Color.Black
        Me.GradientPanel3.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.GradientPanel3.TextString = ""
        Me.GradientPanel3.Title = ""
        Me.GradientPanel3.TitleBodyOffsetX = 74
        Me.GradientPanel3.TitleBodyOffsetY = 10
        Me.GradientPanel3.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GradientPanel3.VerticalAlignment = System.Drawing.StringAlignment.Center
        '
        'Seperator1
        '
        Me.Seperator1.Alignment = VellaZa.Suite.Controls.Seperator.AlignmentFlag.Left
        Me.Seperator1.BackColor = System.Drawing.Color.Transparent
        Me.Seperator1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Seperator1.Location = New System.Drawing.Point(18, 125)
        Me.Seperator1.Name = "Seperator1"
        Me.Seperator1.SeperatorStyle = VellaZa.Suite.Controls.Seperator.StyleFlag.Horizontal
        Me.Seperator1.Size = New System.Drawing.Size(497, 14)
        Me.Seperator1.TabIndex = 41
        Me.Seperator1.TextString = Nothing
        '
        'pagArchiving
        '
        Me.pagArchiving.Controls.Add(Me.chkArchiving_Enable)
        Me.pagArchiving.Controls.Add(Me.grpArchiving_Options)
        Me.pagArchiving.Controls.Add(Me.GradientPanel4)
        Me.pagArchiving.ImageKey = "compress.png"
        Me.pagArchiving.Location = New System.Drawing.Point(4, 23)
        Me.pagArchiving.Name = "pagArchiving"
        Me.pagArchiving.Size = New System.Drawing.Size(534, 274)
        Me.pagArchiving.TabIndex = 1
        Me.pagArchiving.Text = "Archiving"
        Me.pagArchiving.UseVisualStyleBackColor = True
        '
        'chkArchiving_Enable
        '
        Me.chkArchiving_Enable.AutoSize = True
        Me.chkArchiving_Enable.Location = New System.Drawing.Point(24, 74)
        Me.chkArchiving_Enable.Name = "chkArchiving_Enable"
        Me.chkArchiving_Enable.Size = New System.Drawing.Size(105, 17)
        Me.chkArchiving_Enable.TabIndex = 39
        Me.chkArchiving_Enable.Text = "Enable Archiving"
        Me.chkArchiving_Enable.UseVisualStyleBackColor = True
        '
        'grpArchiving_Options
        '
        Me.grpArchiving_Options.Controls.Add(Me.chkArchiving_DeleteRomToRecycleBin)
        Me.grpArchiving_Options.Controls.Add(Me.chkArchiving_DeleteRom)
        Me.grpArchiving_Options.Controls.Add(Me.cboArchiving_Compression)
        Me.grpArchiving_Options.Controls.Add(Me.Label1)
        Me.grpArchiving_Options.Controls.Add(Me.cboArchiving_Type)
        Me.grpArchiving_Options.Controls.Add(Me.Label2)
        Me.grpArchiving_Options.Enabled = False
        Me.grpArchiving_Options.Location = New System.Drawing.Point(13, 74)
        Me.grpArchiving_Options.Name = "grpArchiving_Options"
        Me.grpArchiving_Options.Size = New System.Drawing.Size(508, 96)
        Me.grpArchiving_Options.TabIndex = 38
        Me.grpArchiving_Options.TabStop = False
        Me.grpArchiving_Options.Text = "                                 "
        '
        'chkArchiving_DeleteRomToRecycleBin
        '
        Me.chkArchiving_DeleteRomToRecycleBin.AutoSize = True
        Me.chkArchiving_DeleteRomToRecycleBin.Enabled = False
        Me.chkArchiving_DeleteRomToRecycleBin.Location = New System.Drawing.Point(296, 62)
        Me.chkArchiving_DeleteRomToRecycleBin.Name = "chkArchiving_DeleteRomToRecycleBin"
        Me.chkArchiving_DeleteRomToRecycleBin.Size = New System.Drawing.Size(176, 17)
        Me.chkArchiving_DeleteRomToRecycleBin.TabIndex = 39
        Me.chkArchiving_DeleteRomToRecycleBin.Text = "Delete ROM to the Recycle Bin."
        Me.chkArchiving_DeleteRomToRecycleBin.UseVisualStyleBackColor = True
        '
        'chkArchiving_DeleteRom
        '
        Me.chkArchiving_DeleteRom.AutoSize = True
        Me.chkArchiving_DeleteRom.Location = New System.Drawing.Point(96, 62)
        Me.chkArchiving_DeleteRom.Name = "chkArchiving_DeleteRom"
        Me.chkArchiving_DeleteRom.Size = New System.Drawing.Size(197, 17)
        Me.chkArchiving_DeleteRom.TabIndex = 38
        Me.chkArchiving_DeleteRom.Text = "Delete original ROM after archiving."
        Me.chkArchiving_DeleteRom.UseVisualStyleBackColor = True
        '
        'cboArchiving_Compression
        '
        Me.cboArchiving_Compression.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboArchiving_Compression.FormattingEnabled = True
        Me.cboArchiving_Compression.Location = New System.Drawing.Point(337, 27)
        Me.cboArchiving_Compression.Name = "cboArchiving_Compression"
        Me.cboArchiving_Compression.Size = New System.Drawing.Size(145, 21)
        Me.cboArchiving_Compression.TabIndex = 37
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(22, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "Archive Type"
        '
        'cboArchiving_Type
        '
        Me.cboArchiving_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboArchiving_Type.FormattingEnabled = True
        Me.cboArchiving_Type.Location = New System.Drawing.Point(96, 24)
        Me.cboArchiving_Type.Name = "cboArchiving_Type"
        Me.cboArchiving_Type.Size = New System.Drawing.Size(145, 21)
        Me.cboArchiving_Type.TabIndex = 35
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(263, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 13)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "Compression"
        '
        'GradientPanel4
        '
        Me.GradientPanel4.Body = "If you would like a ROM to be archived after it has been renamed, enable the arch" & _
            "iving option below. Archives will only contain a single ROM and will be named usi" & _
            "ng the same format as that ROM."
        Me.GradientPanel4.BodyOffsetX = -10
        Me.GradientPanel4.BodyOffsetY = -25
        Me.GradientPanel4.BorderColor = System.Drawing.Color.LightGray
        Me.GradientPanel4.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.GradientPanel4.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.GradientPanel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GradientPanel4.DisplayBottomBorder = False
        Me.GradientPanel4.DisplayTopBorder = False
        Me.GradientPanel4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GradientPanel4.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.GradientPanel4.HighlightAlpha = 160
        Me.GradientPanel4.HighlightBottom = -2
        Me.GradientPanel4.HorizontalAlignment = System.Drawing.StringAlignment.Center
        Me.GradientPanel4.Image = CType(resources.GetObject("GradientPanel4.Image"), System.Drawing.Image)
        Me.GradientPanel4.ImageOffsetX = 14
        Me.GradientPanel4.ImageOffsetY = 5
        Me.GradientPanel4.LeftColor = System.Drawing.SystemColors.ControlLightLight
        Me.GradientPanel4.Location = New System.Drawing.Point(3, 5)
        Me.GradientPanel4.MiddleColor = System.Drawing.SystemColors.ActiveCaption
        Me.GradientPanel4.Name = "GradientPanel4"
        Me.GradientPanel4.PanelStyle = VellaZa.Suite.Controls.GradientPanel.GradientStyle.Vertical
        Me.GradientPanel4.RightColor = System.Drawing.SystemColors.ControlLightLight
        Me.GradientPanel4.Size = New System.Drawing.Size(526, 57)
        Me.GradientPanel4.TabIndex = 33
        Me.GradientPanel4.Text3D = False
        Me.GradientPanel4.TextColor = System.Drawing.Color.Black
        Me.GradientPanel4.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.GradientPanel4.TextString = ""
        Me.GradientPanel4.Title = ""
        Me.GradientPanel4.TitleBodyOffsetX = 74
        Me.GradientPanel4.TitleBodyOffsetY = 10
        Me.GradientPanel4.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GradientPanel4.VerticalAlignment = System.Drawing.StringAlignment.Center
        '
        'imlImages
        '
        Me.imlImages.ImageStream = CType(resources.GetObject("imlImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlImages.TransparentColor = System.Drawing.Color.Transparent
        Me.imlImages.Images.SetKeyName(0, "folder.png")
        Me.imlImages.Images.SetKeyName(1, "compress.png")
        Me.imlImages.Images.SetKeyName(2, "flag_united_kingdom.png")
        Me.imlImages.Images.SetKeyName(3, "check.png")
        Me.imlImages.Images.SetKeyName(4, "document.png")
        '
        'imlSymbols
        '
        Me.imlSymbols.ImageStream = CType(resources.GetObject("imlSymbols.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlSymbols.TransparentColor = System.Drawing.Color.Transparent
        Me.imlSymbols.Images.SetKeyName(0, "flag_asiaoraustralia.png")
        Me.imlSymbols.Images.SetKeyName(1, "flag_china.png")
        Me.imlSymbols.Images.SetKeyName(2, "flag_europe.png")
        Me.imlSymbols.Images.SetKeyName(3, "flag_france.png")
        Me.imlSymbols.Images.SetKeyName(4, "flag_germany.png")
        Me.imlSymbols.Images.SetKeyName(5, "flag_italy.png")
        Me.imlSymbols.Images.SetKeyName(6, "flag_japan.png")
        Me.imlSymbols.Images.SetKeyName(7, "flag_multilanguage.png")
        Me.imlSymbols.Images.SetKeyName(8, "flag_netherlands.png")
        Me.imlSymbols.Images.SetKeyName(9, "flag_russia.png")
        Me.imlSymbols.Images.SetKeyName(10, "flag_spain.png")
        Me.imlSymbols.Images.SetKeyName(11, "flag_sweden.png")
        Me.imlSymbols.Images.SetKeyName(12, "flag_usa.png")
        '
        'graBottom
        '
        Me.graBottom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.graBottom.Body = ""
        Me.graBottom.BorderColor = System.Drawing.Color.Black
        Me.graBottom.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.graBottom.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.graBottom.Button1Text = "Cancel"
        Me.graBottom.Button2Text = "Save"
        Me.graBottom.DisplayBottomBorder = False
        Me.graBottom.DisplayTopBorder = True
        Me.graBottom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graBottom.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.graBottom.HorizontalAlignment = System.Drawing.StringAlignment.Center
        Me.graBottom.Image = Nothing
        Me.graBottom.ImageOffsetX = 14
        Me.graBottom.ImageOffsetY = 11
        Me.graBottom.LeftColor = System.Drawing.SystemColors.ControlLightLight
        Me.graBottom.Location = New System.Drawing.Point(-3, 313)
        Me.graBottom.MiddleColor = System.Drawing.SystemColors.AppWorkspace
        Me.graBottom.Name = "graBottom"
        Me.graBottom.RightColor = System.Drawing.SystemColors.Control
        Me.graBottom.Size = New System.Drawing.Size(560, 38)
        Me.graBottom.TabIndex = 1
        Me.graBottom.Text3D = False
        Me.graBottom.TextColor = System.Drawing.Color.Black
        Me.graBottom.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.graBottom.TextString = ""
        Me.graBottom.Title = ""
        Me.graBottom.TitleBodyOffsetX = 74
        Me.graBottom.TitleBodyOffsetY = 10
        Me.graBottom.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.graBottom.VerticalAlignment = System.Drawing.StringAlignment.Center
        '
        'GradientPanel5
        '
        Me.GradientPanel5.Body = "If after a ROM has been renamed, it can optionally be relocated to the path speci" & _
            "fied below. All ROMs are renamed/archived in-place, and then relocated to their " & _
            "new location."
        Me.GradientPanel5.BodyOffsetX = -10
        Me.GradientPanel5.BodyOffsetY = -25
        Me.GradientPanel5.BorderColor = System.Drawing.Color.LightGray
        Me.GradientPanel5.BorderHighlight = System.Drawing.SystemColors.ControlDark
        Me.GradientPanel5.BorderLowlight = System.Drawing.SystemColors.ControlLightLight
        Me.GradientPanel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GradientPanel5.DisplayBottomBorder = False
        Me.GradientPanel5.DisplayTopBorder = False
        Me.GradientPanel5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GradientPanel5.GradientDirection = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.GradientPanel5.HighlightBottom = -2
        Me.GradientPanel5.HorizontalAlignment = System.Drawing.StringAlignment.Center
        Me.GradientPanel5.Image = CType(resources.GetObject("GradientPanel5.Image"), System.Drawing.Image)
        Me.GradientPanel5.ImageOffsetX = 14
        Me.GradientPanel5.ImageOffsetY = 5
        Me.GradientPanel5.LeftColor = System.Drawing.SystemColors.ControlLightLight
        Me.GradientPanel5.Location = New System.Drawing.Point(3, 5)
        Me.GradientPanel5.MiddleColor = System.Drawing.SystemColors.ActiveCaption
        Me.GradientPanel5.Name = "GradientPanel5"
        Me.GradientPanel5.PanelStyle = VellaZa.Suite.Controls.GradientPanel.GradientStyle.Vertical
        Me.GradientPanel5.RightColor = System.Drawing.SystemColors.ControlLightLight
        Me.GradientPanel5.Size = New System.Drawing.Size(526, 57)
        Me.GradientPanel5.TabIndex = 33
        Me.GradientPanel5.Text3D = False
        Me.GradientPanel5.TextColor = System.Drawing.Color.Black
        Me.GradientPanel5.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.GradientPanel5.TextString = ""
        Me.GradientPanel5.Title = ""
        Me.GradientPanel5.TitleBodyOffsetX = 74
        Me.GradientPanel5.TitleBodyOffsetY = 10
        Me.GradientPanel5.TitleFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GradientPanel5.VerticalAlignment = System.Drawing.StringAlignment.Center
        '
        'Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(552, 350)
        Me.Controls.Add(Me.graBottom)
        Me.Controls.Add(Me.tabMain)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Settings"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
        Me.tabMain.ResumeLayout(False)
        Me.pagFolders.ResumeLayout(False)
        Me.pagFolders.PerformLayout()
        Me.grpFolders_Relocate.ResumeLayout(False)
        Me.grpFolders_Relocate.PerformLayout()
        Me.pagRegion.ResumeLayout(False)
        Me.pagRegion.PerformLayout()
        CType(Me.picRegion_MultiLanguage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRegion_AsiaOrAustralia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRegion_France, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRegion_Netherlands, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRegion_Germany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRegion_Sweden, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRegion_Spain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRegion_Europe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRegion_Russia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRegion_China, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRegion_Usa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRegion_Korea, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRegion_Italy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRegion_Japan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pagStatus.ResumeLayout(False)
        Me.pagNaming.ResumeLayout(False)
        Me.pagNaming.PerformLayout()
        Me.pagArchiving.ResumeLayout(False)
        Me.pagArchiving.PerformLayout()
        Me.grpArchiving_Options.ResumeLayout(False)
        Me.grpArchiving_Options.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents pagFolders As System.Windows.Forms.TabPage
    Friend WithEvents graBottom As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents imlImages As System.Windows.Forms.ImageList
    Friend WithEvents dlgFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents pagArchiving As System.Windows.Forms.TabPage
    Friend WithEvents pagRegion As System.Windows.Forms.TabPage
    Friend WithEvents pagStatus As System.Windows.Forms.TabPage
    Friend WithEvents imlSymbols As System.Windows.Forms.ImageList
    Friend WithEvents picRegion_Japan As System.Windows.Forms.PictureBox
    Friend WithEvents chkRegion_Japan As System.Windows.Forms.CheckBox
    Friend WithEvents picRegion_MultiLanguage As System.Windows.Forms.PictureBox
    Friend WithEvents chkRegion_MultiLanguage As System.Windows.Forms.CheckBox
    Friend WithEvents picRegion_AsiaOrAustralia As System.Windows.Forms.PictureBox
    Friend WithEvents chkRegion_AsiaOrAustralia As System.Windows.Forms.CheckBox
    Friend WithEvents picRegion_France As System.Windows.Forms.PictureBox
    Friend WithEvents chkRegion_France As System.Windows.Forms.CheckBox
    Friend WithEvents picRegion_Netherlands As System.Windows.Forms.PictureBox
    Friend WithEvents chkRegion_Netherlands As System.Windows.Forms.CheckBox
    Friend WithEvents picRegion_Germany As System.Windows.Forms.PictureBox
    Friend WithEvents chkRegion_Germany As System.Windows.Forms.CheckBox
    Friend WithEvents picRegion_Sweden As System.Windows.Forms.PictureBox
    Friend WithEvents chkRegion_Sweden As System.Windows.Forms.CheckBox
    Friend WithEvents picRegion_Spain As System.Windows.Forms.PictureBox
    Friend WithEvents chkRegion_Spain As System.Windows.Forms.CheckBox
    Friend WithEvents picRegion_Europe As System.Windows.Forms.PictureBox
    Friend WithEvents chkRegion_Europe As System.Windows.Forms.CheckBox
    Friend WithEvents picRegion_Russia As System.Windows.Forms.PictureBox
    Friend WithEvents chkRegion_Russia As System.Windows.Forms.CheckBox
    Friend WithEvents picRegion_China As System.Windows.Forms.PictureBox
    Friend WithEvents chkRegion_China As System.Windows.Forms.CheckBox
    Friend WithEvents picRegion_Usa As System.Windows.Forms.PictureBox
    Friend WithEvents chkRegion_Usa As System.Windows.Forms.CheckBox
    Friend WithEvents picRegion_Korea As System.Windows.Forms.PictureBox
    Friend WithEvents chkRegion_Korea As System.Windows.Forms.CheckBox
    Friend WithEvents picRegion_Italy As System.Windows.Forms.PictureBox
    Friend WithEvents chkRegion_Italy As System.Windows.Forms.CheckBox
    Friend WithEvents pagNaming As System.Windows.Forms.TabPage
    Friend WithEvents cboFolders_CopyMode As System.Windows.Forms.ComboBox
    Friend WithEvents GradientPanel1 As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents GradientPanel2 As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents GradientPanel3 As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents GradientPanel4 As VellaZa.Suite.Controls.GradientPanel
    Friend WithEvents cmdNaming_NamingMaskDefault As System.Windows.Forms.Button
    Friend WithEvents labNaming_NamingMask As System.Windows.Forms.Label
    Friend WithEvents txtNaming_NamingMask As System.Windows.Forms.TextBox
    Friend WithEvents labNaming_NamingMaskPreview As System.Windows.Forms.Label
    Friend WithEvents labNaming_NamingMaskPreviewHeader As System.Windows.Forms.Label
    Friend WithEvents cmdNaming_NamingMaskPreviewRomChange As System.Windows.Forms.Button
    Friend WithEvents lvwNaming_Codes As System.Windows.Forms.ListView
    Friend WithEvents Seperator1 As VellaZa.Suite.Controls.Seperator
    Friend WithEvents colNaming_Codes_Code As System.Windows.Forms.ColumnHeader
    Friend WithEvents colNaming_Codes_Description As System.Windows.Forms.ColumnHeader
    Friend WithEvents labRegion_FeatureNotAvailable As System.Windows.Forms.Label
    Friend WithEvents cboArchiving_Compression As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboArchiving_Type As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkArchiving_Enable As System.Windows.Forms.CheckBox
    Friend WithEvents grpArchiving_Options As System.Windows.Forms.GroupBox
    Friend WithEvents grpFolders_Relocate As System.Windows.Forms.GroupBox
    Friend WithEvents chkFolders_Relocate As System.Windows.Forms.CheckBox
    Friend WithEvents cmdFolders_Relocate As System.Windows.Forms.Button
    Friend WithEvents txtFolders_Relocate As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkFolders_OverwriteExisting As System.Windows.Forms.CheckBox
    Friend WithEvents chkArchiving_DeleteRomToRecycleBin As System.Windows.Forms.CheckBox
    Friend WithEvents chkArchiving_DeleteRom As System.Windows.Forms.CheckBox
    Friend WithEvents GradientPanel5 As VellaZa.Suite.Controls.GradientPanel
End Class
End Namespace
