' Stand-in for VellaZa.Suite.Controls, the maker's control library that no registry serves:
' GradientPanel, Seperator and the base About form, with the members Romulator's forms use.
Imports System.Drawing.Drawing2D

Namespace Suite.Controls

    ' Summary:
    ' A panel painted with a three-colour gradient, optional border lines, an image, a title with a
    ' body below it, a centred text, and up to two buttons at the right.
    Public Class GradientPanel
        Inherits Panel

        Public Enum GradientStyle
            Style1
            Vertical
        End Enum

        Public Event Button2Clicked As EventHandler

        Public ReadOnly Button1 As New Button()
        Public ReadOnly Button2 As New Button()

        Public Property LeftColor As Color = SystemColors.ControlLightLight
        Public Property MiddleColor As Color = SystemColors.AppWorkspace
        Public Property RightColor As Color = SystemColors.Control
        Public Property GradientDirection As LinearGradientMode = LinearGradientMode.Horizontal
        Public Property PanelStyle As GradientStyle = GradientStyle.Style1
        Public Property BorderColor As Color = Color.Black
        Public Property BorderHighlight As Color = SystemColors.ControlDark
        Public Property BorderLowlight As Color = SystemColors.ControlLightLight
        Public Property DisplayTopBorder As Boolean
        Public Property DisplayBottomBorder As Boolean
        Public Property HighlightAlpha As Integer
        Public Property HighlightBottom As Integer
        Public Property Image As Image
        Public Property ImageOffsetX As Integer
        Public Property ImageOffsetY As Integer
        Public Property Title As String = ""
        Public Property TitleFont As Font = New Font("Arial", 12.0!, FontStyle.Bold)
        Public Property Body As String = ""
        Public Property TitleBodyOffsetX As Integer
        Public Property TitleBodyOffsetY As Integer
        Public Property BodyOffsetX As Integer
        Public Property BodyOffsetY As Integer
        Public Property TextString As String = ""
        Public Property TextColor As Color = Color.Black
        Public Property Text3D As Boolean
        Public Property TextRenderingHint As Drawing.Text.TextRenderingHint
        Public Property HorizontalAlignment As StringAlignment = StringAlignment.Center
        Public Property VerticalAlignment As StringAlignment = StringAlignment.Center

        Public Sub New()
            Me.DoubleBuffered = True
            Me.ResizeRedraw = True
            Me.Button1.DialogResult = DialogResult.Cancel
            For Each b As Button In New Button() {Me.Button1, Me.Button2}
                b.Visible = False
                b.Size = New Size(75, 23)
                b.UseVisualStyleBackColor = True
                Me.Controls.Add(b)
            Next
            AddHandler Me.Button2.Click, Sub(sender, e) RaiseEvent Button2Clicked(Me, e)
        End Sub

        Public Property Button1Text As String
            Get
                Return Me.Button1.Text
            End Get
            Set(ByVal value As String)
                Me.Button1.Text = value
                Me.LayoutButtons()
            End Set
        End Property

        Public Property Button2Text As String
            Get
                Return Me.Button2.Text
            End Get
            Set(ByVal value As String)
                Me.Button2.Text = value
                Me.LayoutButtons()
            End Set
        End Property

        ' Button1 sits at the right edge and Button2 to its left.
        Private Sub LayoutButtons()
            Dim x As Integer = Me.Width - 8
            For Each b As Button In New Button() {Me.Button1, Me.Button2}
                b.Visible = b.Text.Length > 0
                If b.Visible Then
                    x -= b.Width
                    b.Location = New Point(x, (Me.Height - b.Height) \ 2)
                    x -= 6
                End If
            Next
        End Sub

        Protected Overrides Sub OnResize(ByVal eventargs As EventArgs)
            MyBase.OnResize(eventargs)
            Me.LayoutButtons()
        End Sub

        Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
            If Me.Width <= 0 OrElse Me.Height <= 0 Then Return
            Dim mode As LinearGradientMode = If(Me.PanelStyle = GradientStyle.Vertical, LinearGradientMode.Vertical, Me.GradientDirection)
            Using brush As New LinearGradientBrush(Me.ClientRectangle, Me.LeftColor, Me.RightColor, mode)
                Dim blend As New ColorBlend()
                blend.Colors = New Color() {Me.LeftColor, Me.MiddleColor, Me.RightColor}
                blend.Positions = New Single() {0.0!, 0.5!, 1.0!}
                brush.InterpolationColors = blend
                e.Graphics.FillRectangle(brush, Me.ClientRectangle)
            End Using
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.TextRenderingHint = Me.TextRenderingHint

            If Me.DisplayTopBorder Then
                DrawBorder(g, 0, Me.BorderHighlight, Me.BorderLowlight)
            End If
            If Me.DisplayBottomBorder Then
                DrawBorder(g, Me.Height - 2, Me.BorderHighlight, Me.BorderLowlight)
            End If

            If Me.Image IsNot Nothing Then g.DrawImage(Me.Image, Me.ImageOffsetX, Me.ImageOffsetY, Me.Image.Width, Me.Image.Height)

            ' The body starts below the title, moved by the body offsets.
            Dim titleHeight As Integer = CInt(g.MeasureString(If(Me.Title.Length > 0, Me.Title, " "), Me.TitleFont).Height)
            Using textBrush As New SolidBrush(Me.TextColor)
                If Me.Title.Length > 0 Then g.DrawString(Me.Title, Me.TitleFont, textBrush, Me.TitleBodyOffsetX, Me.TitleBodyOffsetY)
                If Me.Body.Length > 0 Then
                    Dim left As Integer = Me.TitleBodyOffsetX + Me.BodyOffsetX
                    Dim top As Integer = Me.TitleBodyOffsetY + titleHeight + Me.BodyOffsetY
                    g.DrawString(Me.Body, Me.Font, textBrush, New RectangleF(left, top, Me.Width - left - 8, Me.Height - top))
                End If
                If Not String.IsNullOrEmpty(Me.TextString) Then
                    Using format As New StringFormat()
                        format.Alignment = Me.HorizontalAlignment
                        format.LineAlignment = Me.VerticalAlignment
                        If Me.Text3D Then
                            Using shadow As New SolidBrush(Me.BorderLowlight)
                                g.DrawString(Me.TextString, Me.Font, shadow, New RectangleF(1, 1, Me.Width, Me.Height), format)
                            End Using
                        End If
                        g.DrawString(Me.TextString, Me.Font, textBrush, New RectangleF(0, 0, Me.Width, Me.Height), format)
                    End Using
                End If
            End Using
        End Sub

        Private Sub DrawBorder(ByVal g As Graphics, ByVal y As Integer, ByVal first As Color, ByVal second As Color)
            Using firstPen As New Pen(first), secondPen As New Pen(second)
                g.DrawLine(firstPen, 0, y, Me.Width, y)
                g.DrawLine(secondPen, 0, y + 1, Me.Width, y + 1)
            End Using
        End Sub

    End Class

    ' Summary:
    ' An etched separator line: horizontal, with TextString at the Alignment side, or a vertical
    ' line for the Header style.
    Public Class Seperator
        Inherits Control

        Public Enum AlignmentFlag
            Left
            Right
        End Enum

        Public Enum StyleFlag
            Header
            Horizontal
        End Enum

        Public Property Alignment As AlignmentFlag
        Public Property SeperatorStyle As StyleFlag = StyleFlag.Horizontal
        Public Property TextString As String

        Public Sub New()
            Me.SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.ResizeRedraw, True)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Me.SeperatorStyle = StyleFlag.Header Then
                Dim x As Integer = Me.Width \ 2
                e.Graphics.DrawLine(SystemPens.ControlDark, x, 0, x, Me.Height)
                e.Graphics.DrawLine(SystemPens.ControlLightLight, x + 1, 0, x + 1, Me.Height)
                Return
            End If

            Dim textWidth As Integer = 0
            If Not String.IsNullOrEmpty(Me.TextString) Then
                textWidth = CInt(e.Graphics.MeasureString(Me.TextString, Me.Font).Width) + 4
                Dim textX As Single = If(Me.Alignment = AlignmentFlag.Left, 0, Me.Width - textWidth)
                e.Graphics.DrawString(Me.TextString, Me.Font, SystemBrushes.ControlText, textX, 0)
            End If
            Dim y As Integer = Me.Height \ 2
            Dim startX As Integer = If(Me.Alignment = AlignmentFlag.Left, textWidth, 0)
            Dim endX As Integer = Me.Width - If(Me.Alignment = AlignmentFlag.Right, textWidth, 0)
            e.Graphics.DrawLine(SystemPens.ControlDark, startX, y, endX, y)
            e.Graphics.DrawLine(SystemPens.ControlLightLight, startX, y + 1, endX, y + 1)
        End Sub

    End Class

End Namespace
