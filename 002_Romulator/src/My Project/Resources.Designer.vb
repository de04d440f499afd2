Option Strict On
Option Explicit On

Namespace My.Resources

    ' The program's images; each is a blank placeholder.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Romulator.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Private Function GetBitmap(ByVal name As String) As Global.System.Drawing.Bitmap
            Return CType(ResourceManager.GetObject(name), Global.System.Drawing.Bitmap)
        End Function

        Friend ReadOnly Property joystick() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("joystick")
            End Get
        End Property

        Friend ReadOnly Property joystick1() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("joystick1")
            End Get
        End Property

        Friend ReadOnly Property information2() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("information2")
            End Get
        End Property

        Friend ReadOnly Property cpu() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("cpu")
            End Get
        End Property

        Friend ReadOnly Property folder_closed() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("folder_closed")
            End Get
        End Property

        Friend ReadOnly Property exit_application() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("exit_application")
            End Get
        End Property

        Friend ReadOnly Property preferences() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("preferences")
            End Get
        End Property

        Friend ReadOnly Property data_new() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("data_new")
            End Get
        End Property

        Friend ReadOnly Property refresh() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("refresh")
            End Get
        End Property

        Friend ReadOnly Property about() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("about")
            End Get
        End Property

        Friend ReadOnly Property Paypal() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Paypal")
            End Get
        End Property

        Friend ReadOnly Property data_ok() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("data_ok")
            End Get
        End Property

    End Module

End Namespace
