' Stand-in for VellaZa.Update, the maker's update checker that no registry serves: asks the
' update site for the newest version and tells the user in a message box.
Namespace Update

    Public Class Updater

        Private ReadOnly owner As IWin32Window
        Private ReadOnly id, url, productName, version As String

        Public Sub New(ByVal owner As IWin32Window, ByVal id As String, ByVal url As String, ByVal productName As String, ByVal version As String)
            Me.owner = owner
            Me.id = id
            Me.url = url
            Me.productName = productName
            Me.version = version
        End Sub

        ' Summary:
        ' The site answers "?id=<id>&view=version" with a version such as "0.11 Alpha"; the leading
        ' numbers are compared with this version's.
        Public Sub CheckForUpdate()
            Dim newest As String
            Try
                Using client As New Net.WebClient()
                    newest = client.DownloadString(url & "?id=" & id & "&view=version").Trim()
                End Using
            Catch ex As Exception
                MessageBox.Show(owner, "The update site could not be reached: " & ex.Message, "Update Check Failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End Try

            If NumericPart(newest) > NumericPart(version) Then
                If MessageBox.Show(owner, "A newer version of " & productName & " is available: " & newest & ". You have " & version & "." & vbCrLf & "Open the website now?", "Update Available", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                    Suite.FileSystem.General.LaunchBrowser(url)
                End If
            Else
                MessageBox.Show(owner, "You have the newest version of " & productName & " (" & version & ").", "No Update Available", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End Sub

        Private Shared Function NumericPart(ByVal text As String) As Version
            Dim parsed As Version = Nothing
            System.Version.TryParse(text.Split(" "c)(0), parsed)
            Return If(parsed, New Version(0, 0))
        End Function

    End Class

End Namespace
