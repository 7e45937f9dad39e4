' Stand-in for the BlueActivity.Controls gradient panel library (no registry serves it): a panel
' that paints its colours as a gradient, with rounded corners, a border and an image, with the
' members that the program's designers set. See the README.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Namespace BlueActivity.Controls

    <Flags()>
    Public Enum Corner
        None = 0
        TopLeft = 1
        TopRight = 2
        BottomLeft = 4
        BottomRight = 8
        All = TopLeft Or TopRight Or BottomLeft Or BottomRight
    End Enum

    Public Enum ImagePosition
        ''' <summary>At the left edge, halfway down.</summary>
        Middle
        ''' <summary>In the centre of the panel.</summary>
        Center
        ''' <summary>Halfway across, at the top.</summary>
        Centered
    End Enum

    ''' <summary>One colour of a panel's gradient, with its own opacity.</summary>
    Public Class ColorWithAlpha
        Private _color As Color = Color.Black
        Private _alpha As Integer = 255

        Public Property Color As Color
            Get
                Return _color
            End Get
            Set(ByVal value As Color)
                _color = value
                If Parent IsNot Nothing Then Parent.Invalidate()
            End Set
        End Property

        Public Property Alpha As Integer
            Get
                Return _alpha
            End Get
            Set(ByVal value As Integer)
                _alpha = value
                If Parent IsNot Nothing Then Parent.Invalidate()
            End Set
        End Property

        Public Property Parent As AlphaGradientPanel

        Friend ReadOnly Property Value As Color
            Get
                Return Color.FromArgb(_alpha, _color)
            End Get
        End Property
    End Class

    Public Class AlphaGradientPanel
        Inherits Panel

        Public ReadOnly Property Colors As New List(Of ColorWithAlpha)
        Public Property Border As Boolean
        Public Property BorderColor As Color = SystemColors.ActiveBorder
        Public Property ContentPadding As Padding
        Public Property CornerRadius As Integer = 20
        Public Property Corners As Corner = Corner.All
        Public Property Rounded As Boolean
        Public Property Gradient As Boolean = True
        Public Property GradientMode As LinearGradientMode = LinearGradientMode.Vertical
        Public Property GradientOffset As Single
        Public Property GradientSize As Size
        Public Property GradientWrapMode As WrapMode = WrapMode.Tile
        Public Property Grayscale As Boolean
        Public Property Image As Image
        Public Property ImageAlpha As Integer = 255
        Public Property ImagePadding As Padding
        Public Property ImagePosition As ImagePosition
        Public Property ImageSize As New Size(48, 48)

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        ''' <summary>Paints in the background, so that transparent children show the gradient too.</summary>
        Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
            MyBase.OnPaintBackground(e)
            Dim area As New Rectangle(0, 0, Width - 1, Height - 1)
            If area.Width < 1 OrElse area.Height < 1 Then Return
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
            Using path As GraphicsPath = Outline(area)
                If Colors.Count > 0 Then
                    Using fill As Brush = MakeBrush(area)
                        e.Graphics.FillPath(fill, path)
                    End Using
                End If
                If Image IsNot Nothing Then DrawImage(e.Graphics)
                If Border Then
                    Using pen As New Pen(BorderColor)
                        e.Graphics.DrawPath(pen, path)
                    End Using
                End If
            End Using
        End Sub

        ''' <summary>The panel's outline, with the named corners rounded by CornerRadius when Rounded.</summary>
        Private Function Outline(ByVal area As Rectangle) As GraphicsPath
            Dim path As New GraphicsPath()
            Dim d As Integer = Math.Min(CornerRadius * 2, Math.Min(area.Width, area.Height))
            If Not Rounded OrElse d < 1 Then
                path.AddRectangle(area)
                Return path
            End If
            AddCorner(path, Corner.TopLeft, New Rectangle(area.Left, area.Top, d, d), 180, New Point(area.Left, area.Top))
            AddCorner(path, Corner.TopRight, New Rectangle(area.Right - d, area.Top, d, d), 270, New Point(area.Right, area.Top))
            AddCorner(path, Corner.BottomRight, New Rectangle(area.Right - d, area.Bottom - d, d, d), 0, New Point(area.Right, area.Bottom))
            AddCorner(path, Corner.BottomLeft, New Rectangle(area.Left, area.Bottom - d, d, d), 90, New Point(area.Left, area.Bottom))
            path.CloseFigure()
            Return path
        End Function

        Private Sub AddCorner(ByVal path As GraphicsPath, ByVal which As Corner, ByVal arc As Rectangle, ByVal startAngle As Single, ByVal point As Point)
            If (Corners And which) = which Then
                path.AddArc(arc, startAngle, 90)
            Else
                path.AddLine(point, point)
            End If
        End Sub

        Private Function MakeBrush(ByVal area As Rectangle) As Brush
            If Not Gradient OrElse Colors.Count = 1 Then Return New SolidBrush(Colors(0).Value)
            Dim brush As New LinearGradientBrush(area, Colors(0).Value, Colors(Colors.Count - 1).Value, GradientMode)
            Dim blend As New ColorBlend(Colors.Count)
            For i As Integer = 0 To Colors.Count - 1
                blend.Colors(i) = Colors(i).Value
                blend.Positions(i) = CSng(i / (Colors.Count - 1))
            Next
            brush.InterpolationColors = blend
            brush.WrapMode = GradientWrapMode
            Return brush
        End Function

        ''' <summary>Draws Image at ImagePosition, ImageSize large, with ImageAlpha as its opacity.</summary>
        Private Sub DrawImage(ByVal g As Graphics)
            Dim inner As Rectangle = ClientRectangle
            inner = New Rectangle(inner.Left + ImagePadding.Left, inner.Top + ImagePadding.Top, inner.Width - ImagePadding.Horizontal, inner.Height - ImagePadding.Vertical)
            Dim x As Integer = inner.Left + (inner.Width - ImageSize.Width) \ 2
            Dim y As Integer = inner.Top + (inner.Height - ImageSize.Height) \ 2
            If ImagePosition = ImagePosition.Middle Then x = inner.Left
            If ImagePosition = ImagePosition.Centered Then y = inner.Top
            Dim matrix As New ColorMatrix()
            matrix.Matrix33 = ImageAlpha / 255.0F
            Using attributes As New ImageAttributes()
                attributes.SetColorMatrix(matrix)
                g.DrawImage(Image, New Rectangle(x, y, ImageSize.Width, ImageSize.Height), 0, 0, Image.Width, Image.Height, GraphicsUnit.Pixel, attributes)
            End Using
        End Sub
    End Class

End Namespace
