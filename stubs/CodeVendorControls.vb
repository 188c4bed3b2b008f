'' Stand-in for the CodeVendor.Controls library (the Grouper group box and the GlassButton that the
'' forms use): only the members the forms set or read, drawn simply.
Imports System.Drawing.Drawing2D

Namespace CodeVendor.Controls

    ''' <summary>
    ''' A panel that draws its background, a rounded border and GroupTitle in a title box at the top.
    ''' </summary>
    Public Class Grouper
        Inherits Panel

        Public Enum GroupBoxGradientMode
            None
        End Enum

        ''' <summary>
        ''' In this stub, OnPaint reads only BackgroundColor, BorderColor, BorderThickness,
        ''' RoundCorners, GroupTitle, PaintGroupBox and CustomGroupBoxColor.
        ''' BackgroundGradientColor, BackgroundGradientMode, GroupImage and the three shadow
        ''' properties are only stored, so setting them changes nothing on screen, unlike the
        ''' library's Grouper, which draws the gradient, the group image and the shadow.
        ''' </summary>
        Public Property BackgroundColor As Color = Color.White
        Public Property BackgroundGradientColor As Color = Color.White
        Public Property BackgroundGradientMode As GroupBoxGradientMode = GroupBoxGradientMode.None
        Public Property BorderColor As Color = Color.Black
        Public Property BorderThickness As Single = 1
        Public Property CustomGroupBoxColor As Color = Color.White
        Public Property GroupImage As Image
        Public Property GroupTitle As String = ""
        Public Property PaintGroupBox As Boolean
        Public Property RoundCorners As Integer = 10
        Public Property ShadowColor As Color = Color.DarkGray
        Public Property ShadowControl As Boolean
        Public Property ShadowThickness As Integer = 3

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        ''' <summary>
        ''' A rectangle with corners of the given radius (square when it is 0).
        ''' </summary>
        Friend Shared Function RoundRect(ByVal r As Rectangle, ByVal radius As Integer) As GraphicsPath
            Dim p As New GraphicsPath()
            Dim d As Integer = Math.Min(radius * 2, Math.Min(r.Width, r.Height))
            If d <= 0 Then
                p.AddRectangle(r)
                Return p
            End If
            p.AddArc(r.X, r.Y, d, d, 180, 90)
            p.AddArc(r.Right - d, r.Y, d, d, 270, 90)
            p.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
            p.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
            p.CloseFigure()
            Return p
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim ts As Size = TextRenderer.MeasureText(GroupTitle, Font)
            Dim th As Integer = ts.Height + 6
            Dim body As New Rectangle(0, th \ 2, Width - 1, Height - th \ 2 - 1)
            Using p As GraphicsPath = RoundRect(body, RoundCorners)
                Using b As New SolidBrush(BackgroundColor)
                    g.FillPath(b, p)
                End Using
                Using pen As New Pen(BorderColor, BorderThickness)
                    g.DrawPath(pen, p)
                End Using
            End Using
            If GroupTitle.Length > 0 Then
                Dim tr As New Rectangle(RoundCorners + 4, 0, ts.Width + 10, th)
                Using p As GraphicsPath = RoundRect(tr, 4)
                    If PaintGroupBox Then
                        Using b As New SolidBrush(CustomGroupBoxColor)
                            g.FillPath(b, p)
                        End Using
                    End If
                    Using pen As New Pen(BorderColor, BorderThickness)
                        g.DrawPath(pen, p)
                    End Using
                End Using
                TextRenderer.DrawText(g, GroupTitle, Font, tr, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            End If
            MyBase.OnPaint(e)
        End Sub
    End Class

    ''' <summary>
    ''' A button drawn with its colours: BackColor (and BackgroundImage) with a shine toward ShineColor
    ''' on the top half, GlowColor while the mouse is over it (or it has focus when FadeOnFocus), the
    ''' outer and inner borders, then Image and Text.
    ''' </summary>
    Public Class GlassButton
        Inherits Button

        Private _glow As Color = Color.White
        Private _inner As Color = Color.Black
        Private _outer As Color = Color.White
        Private _shine As Color = Color.White
        Private isHot As Boolean

        Public Property FadeOnFocus As Boolean

        Public Property GlowColor As Color
            Get
                Return _glow
            End Get
            Set(ByVal value As Color)
                _glow = value
                Invalidate()
            End Set
        End Property

        Public Property InnerBorderColor As Color
            Get
                Return _inner
            End Get
            Set(ByVal value As Color)
                _inner = value
                Invalidate()
            End Set
        End Property

        Public Property OuterBorderColor As Color
            Get
                Return _outer
            End Get
            Set(ByVal value As Color)
                _outer = value
                Invalidate()
            End Set
        End Property

        Public Property ShineColor As Color
            Get
                Return _shine
            End Get
            Set(ByVal value As Color)
                _shine = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
            isHot = True
            Invalidate()
            MyBase.OnMouseEnter(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
            isHot = False
            Invalidate()
            MyBase.OnMouseLeave(e)
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            Invalidate()
            MyBase.OnGotFocus(e)
        End Sub

        Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
            Invalidate()
            MyBase.OnLostFocus(e)
        End Sub

        ''' <summary>
        ''' Where a block of size sz goes inside the button for alignment a.
        ''' </summary>
        Private Function Place(ByVal sz As Size, ByVal a As ContentAlignment) As Rectangle
            Dim r As Rectangle = Rectangle.Inflate(ClientRectangle, -4, -3)
            Dim x As Integer = r.X + (r.Width - sz.Width) \ 2
            Dim y As Integer = r.Y + (r.Height - sz.Height) \ 2
            If (a And (ContentAlignment.TopLeft Or ContentAlignment.MiddleLeft Or ContentAlignment.BottomLeft)) <> 0 Then x = r.X
            If (a And (ContentAlignment.TopRight Or ContentAlignment.MiddleRight Or ContentAlignment.BottomRight)) <> 0 Then x = r.Right - sz.Width
            If (a And (ContentAlignment.TopLeft Or ContentAlignment.TopCenter Or ContentAlignment.TopRight)) <> 0 Then y = r.Y
            If (a And (ContentAlignment.BottomLeft Or ContentAlignment.BottomCenter Or ContentAlignment.BottomRight)) <> 0 Then y = r.Bottom - sz.Height
            Return New Rectangle(New Point(x, y), sz)
        End Function

        ''' <summary>
        ''' The background (BackColor, BackgroundImage) is already painted by OnPaintBackground.
        ''' </summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim r As New Rectangle(0, 0, Width - 1, Height - 1)
            Dim top As New Rectangle(0, 0, Width, Math.Max(1, Height \ 2))
            Using b As New LinearGradientBrush(top, Color.FromArgb(ShineColor.A \ 2, ShineColor), Color.FromArgb(0, ShineColor), LinearGradientMode.Vertical)
                g.FillRectangle(b, top)
            End Using
            If Enabled AndAlso (isHot OrElse (FadeOnFocus AndAlso Focused)) Then
                Using b As New SolidBrush(Color.FromArgb(GlowColor.A \ 3, GlowColor))
                    g.FillRectangle(b, r)
                End Using
            End If
            Using p As New Pen(OuterBorderColor)
                g.DrawRectangle(p, r)
            End Using
            Using p As New Pen(InnerBorderColor)
                g.DrawRectangle(p, Rectangle.Inflate(r, -1, -1))
            End Using
            If Image IsNot Nothing Then
                g.DrawImage(Image, Place(Image.Size, ImageAlign))
            End If
            TextRenderer.DrawText(g, Text, Font, Place(TextRenderer.MeasureText(Text, Font), TextAlign), If(Enabled, ForeColor, SystemColors.GrayText))
        End Sub
    End Class

End Namespace
