' Sets the about window's forum, support, product and publisher link properties when it loads, and
' opens the donation page in the default browser when the donate picture or label is clicked.
Option Explicit On
Option Infer Off
Option Strict On

Namespace Forms

    Friend Class About

#Region " Subs "

        Private Sub About_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

            Me.ProductForumLink = "http://forum.publisher.example"
            Me.ProductSupportLink = "http://software.publisher.example/?id=romulator&view=support"
            Me.ProductWebsiteLink = "http://software.publisher.example/"
            Me.PublisherWebsiteLink = "http://www.publisher.example"

        End Sub

        ''' <summary>
        ''' The picture and label handlers open the same address, so a change to it must be made in
        ''' both.
        ''' </summary>
        Private Sub picDonate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picDonate.Click

            VellaZa.Suite.FileSystem.General.LaunchBrowser("http://www.publisher.example/software/donation/")

        End Sub

        Private Sub labDonate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles labDonate.Click

            VellaZa.Suite.FileSystem.General.LaunchBrowser("http://www.publisher.example/software/donation/")

        End Sub

#End Region

    End Class

End Namespace
