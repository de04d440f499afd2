Namespace Forms

    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
        Inherits VellaZa.Suite.Controls.Forms.About

        'Form overrides dispose to clean up the component list.
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.picDonate = New System.Windows.Forms.PictureBox()
            Me.labDonate = New System.Windows.Forms.Label()
            CType(Me.picDonate, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'picDonate
            '
            Me.picDonate.Cursor = System.Windows.Forms.Cursors.Hand
            Me.picDonate.Image = My.Resources.Resources.Paypal
            Me.picDonate.Location = New System.Drawing.Point(35, 143)
            Me.picDonate.Name = "picDonate"
            Me.picDonate.Size = New System.Drawing.Size(73, 44)
            Me.picDonate.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
            Me.picDonate.TabIndex = 17
            Me.picDonate.TabStop = False
            '
            'labDonate
            '
            Me.labDonate.Cursor = System.Windows.Forms.Cursors.Hand
            Me.labDonate.Location = New System.Drawing.Point(118, 145)
            Me.labDonate.Name = "labDonate"
            Me.labDonate.Size = New System.Drawing.Size(291, 40)
            Me.labDonate.TabIndex = 18
            Me.labDonate.Text = "This application is donationware. If you feel that it is worth using, then you ar" & _
                "e encouraged to make a donation by clicking on the PayPal donation button."
            '
            'About
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.ClientSize = New System.Drawing.Size(444, 292)
            Me.CompilationDate = "22nd July, 2008."
            Me.Controls.Add(Me.labDonate)
            Me.Controls.Add(Me.picDonate)
            Me.DisplayInformationGroupBox = False
            Me.Name = "About"
            Me.ProductImage = My.Resources.Resources.joystick1
            Me.ProductImageOffsetY = 7
            Me.VersionSuffix = "Alpha"
            Me.Controls.SetChildIndex(Me.picDonate, 0)
            Me.Controls.SetChildIndex(Me.labDonate, 0)
            CType(Me.picDonate, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub
        Friend WithEvents picDonate As System.Windows.Forms.PictureBox
        Friend WithEvents labDonate As System.Windows.Forms.Label
    End Class

End Namespace
