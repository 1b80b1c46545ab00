' Stand-in for Pabo.Calendar (MonthCalendar control): draws the active month as a grid of days,
' paints each DateItem on its day and raises the day events from the mouse.
Imports System.Drawing.Drawing2D
Imports System.Globalization

Namespace Pabo.Calendar

    Public Enum mcGradientMode
        None = 0
        Horizontal = 1
        Vertical = 2
    End Enum

    Public Class DateItem
        Public Property [Date] As DateTime
        Public Property Text As String = ""
        Public Property Tag As String
        Public Property BackColor1 As Color
        Public Property BackColor2 As Color
        Public Property GradientMode As mcGradientMode
        Public Property BackgroundImage As Image
    End Class

    Public Class DayEventArgs
        Inherits EventArgs
        Public ReadOnly Property [Date] As DateTime

        Public Sub New(d As DateTime)
            [Date] = d
        End Sub
    End Class

    Public Class DayClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property [Date] As DateTime

        Public Sub New(d As DateTime)
            [Date] = d
        End Sub
    End Class

    Public Class DaySelectedEventArgs
        Inherits EventArgs
    End Class

    Public Class DateItemCollection
        Inherits ObjectModel.Collection(Of DateItem)
        Private ReadOnly _owner As Control

        Friend Sub New(owner As Control)
            _owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As DateItem)
            MyBase.InsertItem(index, item) : _owner.Invalidate()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index) : _owner.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems() : _owner.Invalidate()
        End Sub
    End Class

    Public Class ActiveMonthInfo
        Private ReadOnly _owner As Control
        Private _month As Integer = DateTime.Today.Month, _year As Integer = DateTime.Today.Year

        Friend Sub New(owner As Control)
            _owner = owner
        End Sub

        Public Property Month As Integer
            Get
                Return _month
            End Get
            Set(value As Integer)
                If value < 1 OrElse value > 12 Then Throw New ArgumentOutOfRangeException("Month")
                _month = value : _owner.Invalidate()
            End Set
        End Property

        Public Property Year As Integer
            Get
                Return _year
            End Get
            Set(value As Integer)
                If value < 1 OrElse value > 9999 Then Throw New ArgumentOutOfRangeException("Year")
                _year = value : _owner.Invalidate()
            End Set
        End Property
    End Class

    Public Class HeaderInfo
        Public Property BackColor1 As Color = SystemColors.ControlLightLight
        Public Property BackColor2 As Color = SystemColors.Control
        Public Property TextColor As Color = SystemColors.ControlText
    End Class

    Public Class WeekdaysInfo
        Public Property TextColor As Color = SystemColors.ControlText
    End Class

    Public Class MonthCalendar
        Inherits Control
        Private ReadOnly _active As ActiveMonthInfo
        Private ReadOnly _header As New HeaderInfo()
        Private ReadOnly _weekdays As New WeekdaysInfo()
        Private ReadOnly _dates As DateItemCollection
        Private _hot As DateTime?, _selected As DateTime?

        Public Event DayDoubleClick(sender As Object, e As DayClickEventArgs)
        Public Event DaySelected(sender As Object, e As DaySelectedEventArgs)
        Public Event DayDeselected(sender As Object, e As DaySelectedEventArgs)
        Public Event DayGotFocus(sender As Object, e As DayEventArgs)
        Public Event DayLostFocus(sender As Object, e As DayEventArgs)

        Public Sub New()
            _active = New ActiveMonthInfo(Me)
            _dates = New DateItemCollection(Me)
            BackColor = SystemColors.Window
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(280, 220)
            End Get
        End Property

        Public ReadOnly Property ActiveMonth As ActiveMonthInfo
            Get
                Return _active
            End Get
        End Property

        Public ReadOnly Property Header As HeaderInfo
            Get
                Return _header
            End Get
        End Property

        Public ReadOnly Property Weekdays As WeekdaysInfo
            Get
                Return _weekdays
            End Get
        End Property

        Public ReadOnly Property Dates As DateItemCollection
            Get
                Return _dates
            End Get
        End Property

        Private ReadOnly Property HeaderHeight As Integer
            Get
                Return Font.Height + 10
            End Get
        End Property

        Private ReadOnly Property WeekdayHeight As Integer
            Get
                Return Font.Height + 4
            End Get
        End Property

        Private Function FirstColumn() As Integer
            Dim first As New DateTime(_active.Year, _active.Month, 1)
            Return (CInt(first.DayOfWeek) - CInt(CultureInfo.CurrentCulture.DateTimeFormat.FirstDayOfWeek) + 7) Mod 7
        End Function

        ' Where the given day of the active month is drawn; Rectangle.Empty for other months.
        Public Function GetDayRectangle(d As Date) As Rectangle
            If d.Year <> _active.Year OrElse d.Month <> _active.Month Then Return Rectangle.Empty
            Dim top As Integer = HeaderHeight + WeekdayHeight
            Dim w As Integer = ClientSize.Width \ 7, h As Integer = Math.Max(0, ClientSize.Height - top) \ 6
            Dim i As Integer = FirstColumn() + d.Day - 1
            Return New Rectangle((i Mod 7) * w, top + (i \ 7) * h, w, h)
        End Function

        Private Function DayAt(p As Point) As DateTime?
            For day As Integer = 1 To DateTime.DaysInMonth(_active.Year, _active.Month)
                Dim d As New DateTime(_active.Year, _active.Month, day)
                If GetDayRectangle(d).Contains(p) Then Return d
            Next
            Return Nothing
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics, fmt As DateTimeFormatInfo = CultureInfo.CurrentCulture.DateTimeFormat
            Dim hr As New Rectangle(0, 0, ClientSize.Width, HeaderHeight)
            If hr.Width <= 0 Then Return
            Using b As New LinearGradientBrush(hr, _header.BackColor1, _header.BackColor2, LinearGradientMode.Vertical)
                g.FillRectangle(b, hr)
            End Using
            Dim center As TextFormatFlags = TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter
            Using bold As New Font(Font, FontStyle.Bold)
                TextRenderer.DrawText(g, fmt.GetMonthName(_active.Month) & " " & _active.Year, bold, hr, _header.TextColor, center)
            End Using
            Dim w As Integer = ClientSize.Width \ 7
            For c As Integer = 0 To 6
                Dim name As String = fmt.AbbreviatedDayNames((c + CInt(fmt.FirstDayOfWeek)) Mod 7)
                TextRenderer.DrawText(g, name, Font, New Rectangle(c * w, HeaderHeight, w, WeekdayHeight), _weekdays.TextColor, center)
            Next
            For day As Integer = 1 To DateTime.DaysInMonth(_active.Year, _active.Month)
                Dim d As New DateTime(_active.Year, _active.Month, day)
                Dim r As Rectangle = GetDayRectangle(d)
                If r.Width <= 0 OrElse r.Height <= 0 Then Continue For
                Dim caption As String = ""
                For Each item As DateItem In _dates
                    If item.Date.Date <> d Then Continue For
                    PaintItem(g, item, r)
                    If item.Text <> "" Then caption = item.Text
                Next
                TextRenderer.DrawText(g, CStr(day), Font, r, ForeColor, TextFormatFlags.Left Or TextFormatFlags.Top)
                If caption <> "" Then TextRenderer.DrawText(g, caption, Font, r, ForeColor,
                    TextFormatFlags.HorizontalCenter Or TextFormatFlags.Bottom Or TextFormatFlags.EndEllipsis)
                Dim sel As Boolean = _selected.HasValue AndAlso _selected.Value = d
                If sel OrElse (_hot.HasValue AndAlso _hot.Value = d) Then
                    Using p As New Pen(If(sel, SystemColors.Highlight, SystemColors.HotTrack), If(sel, 2, 1))
                        g.DrawRectangle(p, r.X + 1, r.Y + 1, r.Width - 2, r.Height - 2)
                    End Using
                Else
                    Using p As New Pen(SystemColors.ControlLight) : g.DrawRectangle(p, r) : End Using
                End If
            Next
        End Sub

        Private Shared Sub PaintItem(g As Graphics, item As DateItem, r As Rectangle)
            If Not item.BackColor1.IsEmpty Then
                If item.GradientMode = mcGradientMode.None OrElse item.BackColor2.IsEmpty Then
                    Using b As New SolidBrush(item.BackColor1) : g.FillRectangle(b, r) : End Using
                Else
                    Dim mode As LinearGradientMode = If(item.GradientMode = mcGradientMode.Horizontal,
                        LinearGradientMode.Horizontal, LinearGradientMode.Vertical)
                    Using b As New LinearGradientBrush(r, item.BackColor1, item.BackColor2, mode) : g.FillRectangle(b, r) : End Using
                End If
            End If
            If item.BackgroundImage IsNot Nothing Then g.DrawImage(item.BackgroundImage, r)
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            SetHot(DayAt(e.Location))
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            MyBase.OnMouseLeave(e)
            SetHot(Nothing)
        End Sub

        Private Sub SetHot(d As DateTime?)
            If Nullable.Equals(d, _hot) Then Return
            Dim old As DateTime? = _hot
            _hot = d
            Invalidate()
            If old.HasValue Then RaiseEvent DayLostFocus(Me, New DayEventArgs(old.Value))
            If d.HasValue Then RaiseEvent DayGotFocus(Me, New DayEventArgs(d.Value))
        End Sub

        ' A click selects a day; clicking the selected day again deselects it.
        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            Dim d As DateTime? = DayAt(e.Location)
            If e.Button <> MouseButtons.Left OrElse Not d.HasValue Then Return
            SetHot(d)
            If Nullable.Equals(d, _selected) Then
                _selected = Nothing : Invalidate()
                RaiseEvent DayDeselected(Me, New DaySelectedEventArgs())
            Else
                _selected = d : Invalidate()
                RaiseEvent DaySelected(Me, New DaySelectedEventArgs())
            End If
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            Dim d As DateTime? = DayAt(e.Location)
            If e.Button = MouseButtons.Left AndAlso d.HasValue Then RaiseEvent DayDoubleClick(Me, New DayClickEventArgs(d.Value))
        End Sub
    End Class

End Namespace
