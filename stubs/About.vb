' Stand-in for VellaZa.Suite.Controls.Forms.About, the maker's base About dialog that no
' registry serves: product name and version, compilation date, image, four links and a close
' button.
Namespace Suite.Controls.Forms

    Public Class About
        Inherits Form

        Private ReadOnly picProduct As New PictureBox()
        Private ReadOnly labProduct As New Label()
        Private ReadOnly labCompilationDate As New Label()
        Private ReadOnly grpInformation As New GroupBox()
        Private ReadOnly lnkProductWebsite As New LinkLabel()
        Private ReadOnly lnkProductSupport As New LinkLabel()
        Private ReadOnly lnkProductForum As New LinkLabel()
        Private ReadOnly lnkPublisherWebsite As New LinkLabel()
        Private ReadOnly cmdClose As New Button()
        Private _versionSuffix As String = ""
        Private _productImageOffsetY As Integer

        Public Sub New()
            Me.Text = "About " & Application.ProductName
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.ShowInTaskbar = False
            Me.StartPosition = FormStartPosition.CenterParent
            Me.ClientSize = New Size(444, 292)

            Me.picProduct.Location = New Point(12, 12)
            Me.picProduct.SizeMode = PictureBoxSizeMode.AutoSize
            Me.labProduct.Location = New Point(118, 15)
            Me.labProduct.AutoSize = True
            Me.labProduct.Font = New Font("Arial", 12.0!, FontStyle.Bold)
            Me.labCompilationDate.Location = New Point(118, 42)
            Me.labCompilationDate.AutoSize = True
            Me.grpInformation.Text = "Information"
            Me.grpInformation.Bounds = New Rectangle(12, 64, 420, 72)
            Me.grpInformation.Visible = False

            Dim links As LinkLabel() = {Me.lnkProductSupport, Me.lnkProductWebsite, Me.lnkProductForum, Me.lnkPublisherWebsite}
            For i As Integer = 0 To links.Length - 1
                links(i).Location = New Point(35, 195 + i * 16)
                links(i).AutoSize = True
                links(i).UseMnemonic = False
                AddHandler links(i).LinkClicked, AddressOf Link_LinkClicked
            Next

            Me.cmdClose.Text = "Close"
            Me.cmdClose.DialogResult = DialogResult.Cancel
            Me.cmdClose.Bounds = New Rectangle(357, 257, 75, 23)
            Me.CancelButton = Me.cmdClose
            Me.AcceptButton = Me.cmdClose

            Me.Controls.AddRange(New Control() {Me.picProduct, Me.labProduct, Me.labCompilationDate, Me.grpInformation, Me.lnkProductWebsite, Me.lnkProductSupport, Me.lnkProductForum, Me.lnkPublisherWebsite, Me.cmdClose})
            Me.ShowProductName()
        End Sub

        Public Property VersionSuffix As String
            Get
                Return Me._versionSuffix
            End Get
            Set(ByVal value As String)
                Me._versionSuffix = value
                Me.ShowProductName()
            End Set
        End Property

        Public Property CompilationDate As String
            Get
                Return Me.labCompilationDate.Text
            End Get
            Set(ByVal value As String)
                Me.labCompilationDate.Text = value
            End Set
        End Property

        Public Property ProductImage As Image
            Get
                Return Me.picProduct.Image
            End Get
            Set(ByVal value As Image)
                Me.picProduct.Image = value
            End Set
        End Property

        Public Property ProductImageOffsetY As Integer
            Get
                Return Me._productImageOffsetY
            End Get
            Set(ByVal value As Integer)
                Me._productImageOffsetY = value
                Me.picProduct.Top = 12 + value
            End Set
        End Property

        Public Property DisplayInformationGroupBox As Boolean
            Get
                Return Me.grpInformation.Visible
            End Get
            Set(ByVal value As Boolean)
                Me.grpInformation.Visible = value
            End Set
        End Property

        Public Property ProductWebsiteLink As String
            Get
                Return Me.lnkProductWebsite.Text
            End Get
            Set(ByVal value As String)
                Me.lnkProductWebsite.Text = value
            End Set
        End Property

        Public Property ProductSupportLink As String
            Get
                Return Me.lnkProductSupport.Text
            End Get
            Set(ByVal value As String)
                Me.lnkProductSupport.Text = value
            End Set
        End Property

        Public Property ProductForumLink As String
            Get
                Return Me.lnkProductForum.Text
            End Get
            Set(ByVal value As String)
                Me.lnkProductForum.Text = value
            End Set
        End Property

        Public Property PublisherWebsiteLink As String
            Get
                Return Me.lnkPublisherWebsite.Text
            End Get
            Set(ByVal value As String)
                Me.lnkPublisherWebsite.Text = value
            End Set
        End Property

        Private Sub ShowProductName()
            Me.labProduct.Text = (Application.ProductName & " v" & Application.ProductVersion & " " & Me._versionSuffix).Trim()
        End Sub

        Private Sub Link_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
            Suite.FileSystem.General.LaunchBrowser(CType(sender, LinkLabel).Text)
        End Sub

    End Class

End Namespace
