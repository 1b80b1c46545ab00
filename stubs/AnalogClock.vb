' Stand-in for the AnalogClock control library: a clock face showing UTC plus UtcOffset, which
' raises TimeChanged every second.
Imports System.Drawing.Drawing2D

Namespace AnalogClock

    Public Class Clock
        Inherits Control
        Private WithEvents _timer As New Timer() With {.Interval = 1000}
        Private _offset As TimeSpan = TimeZone.CurrentTimeZone.GetUtcOffset(DateTime.Now)

        Public Event TimeChanged As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(150, 150)
            End Get
        End Property

        ' The time shown is UTC plus this offset.
        Public Property UtcOffset As TimeSpan
            Get
                Return _offset
            End Get
            Set(value As TimeSpan)
                If value = _offset Then Return
                _offset = value : Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            _timer.Start()
        End Sub

        Protected Overrides Sub OnHandleDestroyed(e As EventArgs)
            _timer.Stop()
            MyBase.OnHandleDestroyed(e)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _timer.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        Private Sub Tick(sender As Object, e As EventArgs) Handles _timer.Tick
            Invalidate()
            RaiseEvent TimeChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim size As Integer = Math.Min(ClientSize.Width, ClientSize.Height) - 4
            If size <= 10 Then Return
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim c As New PointF(ClientSize.Width / 2.0F, ClientSize.Height / 2.0F), rad As Single = size / 2.0F
            Using face As New SolidBrush(Color.White), rim As New Pen(ForeColor, 2)
                g.FillEllipse(face, c.X - rad, c.Y - rad, size, size)
                g.DrawEllipse(rim, c.X - rad, c.Y - rad, size, size)
                For i As Integer = 0 To 59
                    Dim inner As Single = If(i Mod 5 = 0, 0.85F, 0.93F)
                    rim.Width = If(i Mod 5 = 0, 2, 1)
                    g.DrawLine(rim, Hand(c, rad * inner, i / 60.0), Hand(c, rad * 0.97F, i / 60.0))
                Next
            End Using
            Dim t As DateTime = DateTime.UtcNow + _offset
            Dim sec As Double = t.Second / 60.0, min As Double = (t.Minute + sec) / 60.0
            Using p As New Pen(ForeColor, Math.Max(2, size / 30.0F)) With {.StartCap = LineCap.Round, .EndCap = LineCap.Round}
                g.DrawLine(p, c, Hand(c, rad * 0.5F, ((t.Hour Mod 12) + min) / 12.0))
                p.Width = Math.Max(1.5F, size / 45.0F)
                g.DrawLine(p, c, Hand(c, rad * 0.75F, min))
            End Using
            Using p As New Pen(Color.Red, 1)
                g.DrawLine(p, c, Hand(c, rad * 0.85F, sec))
            End Using
        End Sub

        ' The point at the given length along a hand pointing at the given fraction of a turn.
        Private Shared Function Hand(c As PointF, length As Single, turn As Double) As PointF
            Dim a As Double = turn * 2 * Math.PI
            Return New PointF(c.X + CSng(Math.Sin(a) * length), c.Y - CSng(Math.Cos(a) * length))
        End Function
    End Class

End Namespace
