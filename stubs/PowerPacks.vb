' Stand-in for Microsoft.VisualBasic.PowerPacks: a ShapeContainer control that paints its
' rectangle shapes (fill colour or gradient, border, rounded corners).
Imports System.Drawing.Drawing2D

Namespace Microsoft.VisualBasic.PowerPacks

    Public Enum BackStyle
        Transparent = 0
        Opaque = 1
    End Enum

    ''' <summary>
    ''' Only Transparent and Solid are defined in this stub, while the PowerPacks FillStyle also
    ''' lists many hatch patterns, such as Horizontal, Vertical and Cross.
    ''' </summary>
    Public Enum FillStyle
        Transparent = 0
        Solid = 1
    End Enum

    Public Enum FillGradientStyle
        None = 0
        Vertical = 1
        ForwardDiagonal = 2
    End Enum

    Public Class ShapeCollection
        Friend ReadOnly Items As New List(Of Shape)
        Private ReadOnly _owner As ShapeContainer

        Friend Sub New(owner As ShapeContainer)
            _owner = owner
        End Sub

        ''' <summary>
        ''' AddRange is the only way to add shapes in this stub, while the PowerPacks
        ''' ShapeCollection also has Add, Remove, Clear, Count and an indexer.
        ''' </summary>
        Public Sub AddRange(shapes As Shape())
            For Each s As Shape In shapes
                If s.Parent IsNot Nothing Then s.Parent.Shapes.Items.Remove(s)
                Items.Add(s) : s.Parent = _owner
            Next
            _owner.Invalidate()
        End Sub
    End Class

    Public Class ShapeContainer
        Inherits Control
        Private ReadOnly _shapes As ShapeCollection
        Friend FocusedShape As Shape

        Public Sub New()
            _shapes = New ShapeCollection(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Public ReadOnly Property Shapes As ShapeCollection
            Get
                Return _shapes
            End Get
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each s As Shape In _shapes.Items.ToArray()
                If s.Visible Then s.Draw(e.Graphics)
            Next
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            MyBase.OnLostFocus(e) : Invalidate()
        End Sub
    End Class

    Public MustInherit Class Shape
        Private _visible As Boolean = True
        Private _enabled As Boolean = True
        Friend Parent As ShapeContainer

        Public Property Name As String

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : Invalidate()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value : Invalidate()
            End Set
        End Property

        ' Moves the shape to the end of its container's list, so it is painted last (on top).
        Public Sub BringToFront()
            If Parent Is Nothing Then Return
            Parent.Shapes.Items.Remove(Me) : Parent.Shapes.Items.Add(Me) : Invalidate()
        End Sub

        ' Gives the container the input focus and makes this its focused shape.
        Public Function Focus() As Boolean
            If Parent Is Nothing OrElse Not _visible OrElse Not _enabled OrElse Not Parent.CanFocus Then Return False
            Parent.FocusedShape = Me
            Dim ok As Boolean = Parent.Focus()
            Invalidate()
            Return ok
        End Function

        Protected Sub Invalidate()
            If Parent IsNot Nothing Then Parent.Invalidate()
        End Sub

        Friend MustOverride Sub Draw(g As Graphics)
    End Class

    Public Class RectangleShape
        Inherits Shape
        Private _location As Point, _size As Size = New Size(75, 23), _radius As Integer
        Private _back As Color = SystemColors.Control, _border As Color = SystemColors.WindowText
        Private _fill As Color = Color.Transparent, _gradient As Color = Color.LightGray
        Private _selection As Color = SystemColors.Highlight
        Private _backStyle As BackStyle, _fillStyle As FillStyle, _gradientStyle As FillGradientStyle

        Public Property Location As Point
            Get
                Return _location
            End Get
            Set(value As Point)
                _location = value : Invalidate()
            End Set
        End Property

        Public Property Size As Size
            Get
                Return _size
            End Get
            Set(value As Size)
                _size = value : Invalidate()
            End Set
        End Property

        Public Property CornerRadius As Integer
            Get
                Return _radius
            End Get
            Set(value As Integer)
                _radius = Math.Max(0, value) : Invalidate()
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _back
            End Get
            Set(value As Color)
                _back = value : Invalidate()
            End Set
        End Property

        Public Property BorderColor As Color
            Get
                Return _border
            End Get
            Set(value As Color)
                _border = value : Invalidate()
            End Set
        End Property

        Public Property FillColor As Color
            Get
                Return _fill
            End Get
            Set(value As Color)
                _fill = value : Invalidate()
            End Set
        End Property

        Public Property FillGradientColor As Color
            Get
                Return _gradient
            End Get
            Set(value As Color)
                _gradient = value : Invalidate()
            End Set
        End Property

        Public Property SelectionColor As Color
            Get
                Return _selection
            End Get
            Set(value As Color)
                _selection = value : Invalidate()
            End Set
        End Property

        Public Property BackStyle As BackStyle
            Get
                Return _backStyle
            End Get
            Set(value As BackStyle)
                _backStyle = value : Invalidate()
            End Set
        End Property

        Public Property FillStyle As FillStyle
            Get
                Return _fillStyle
            End Get
            Set(value As FillStyle)
                _fillStyle = value : Invalidate()
            End Set
        End Property

        Public Property FillGradientStyle As FillGradientStyle
            Get
                Return _gradientStyle
            End Get
            Set(value As FillGradientStyle)
                _gradientStyle = value : Invalidate()
            End Set
        End Property

        Friend Overrides Sub Draw(g As Graphics)
            Dim r As New Rectangle(_location, _size)
            If r.Width <= 0 OrElse r.Height <= 0 Then Return
            g.SmoothingMode = SmoothingMode.AntiAlias
            Using path As GraphicsPath = Outline(r, Math.Min(_radius, Math.Min(r.Width, r.Height) \ 2))
                If _backStyle = BackStyle.Opaque Then
                    Using b As New SolidBrush(_back) : g.FillPath(b, path) : End Using
                End If
                If _fillStyle = FillStyle.Solid Then
                    Dim b As Brush
                    If _gradientStyle = FillGradientStyle.None Then
                        b = New SolidBrush(_fill)
                    Else
                        b = New LinearGradientBrush(r, _fill, _gradient, If(_gradientStyle = FillGradientStyle.Vertical,
                            LinearGradientMode.Vertical, LinearGradientMode.ForwardDiagonal))
                    End If
                    g.FillPath(b, path) : b.Dispose()
                End If
                ' The border is always drawn as a solid line with a one-pixel pen in this stub,
                ' while PowerPacks shapes also take BorderWidth and BorderStyle.
                Using p As New Pen(_border) : g.DrawPath(p, path) : End Using
                If Parent.FocusedShape Is Me AndAlso Parent.Focused Then
                    Using p As New Pen(_selection) With {.DashStyle = DashStyle.Dot}
                        g.DrawRectangle(p, r.X + 1, r.Y + 1, r.Width - 2, r.Height - 2)
                    End Using
                End If
            End Using
        End Sub

        Private Shared Function Outline(r As Rectangle, radius As Integer) As GraphicsPath
            Dim path As New GraphicsPath()
            If radius <= 0 Then path.AddRectangle(r) : Return path
            Dim d As Integer = radius * 2
            path.AddArc(r.X, r.Y, d, d, 180, 90)
            path.AddArc(r.Right - d, r.Y, d, d, 270, 90)
            path.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
            path.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
            path.CloseFigure()
            Return path
        End Function
    End Class

End Namespace
