' Fills a month calendar with birthday, pin-note and event entries parsed from lists kept by
' Form1. Days that appear in Form1's combination lists get a shared image, and a day's entry text
' is shown when that day gets focus. _LoadCalDatesItems builds the items, and _CheckforDuplicates
' then restyles the items already present. The focus handlers share daysel and dateover with
' SplashScreen1: while its Panel3 is visible, text goes to its RichTextBox1, otherwise to a
' tooltip. A background loop shows breakSW's elapsed time, and both closing paths stop it when
' Form1._iconclick is 1 and then reset that flag.
Partial Public Class Dialog1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Clock1 As AnalogClock.Clock
    Friend WithEvents MonthCalendar2 As Pabo.Calendar.MonthCalendar
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

    ''' <summary>
    ''' 0 means no day is selected. DayGotFocus copies a focused day's text into SplashScreen1, and
    ''' DayLostFocus clears it, only while this is 0; deselecting a day sets it back to 0.
    ''' </summary>
    Public daysel As Integer
    ''' <summary>
    ''' dateover holds the day under focus while SplashScreen1.Panel3 is visible and is reset to
    ''' Nothing when that day loses focus; datelocked is cleared on deselection.
    ''' </summary>
    Public dateover, datelocked As Date
    ''' <summary>
    ''' Measures the time doTime writes into GroupBox11's caption; it is stopped on close only when
    ''' Form1._iconclick is 1.
    ''' </summary>
    Dim breakSW As New Stopwatch
    Dim breakThread As Threading.Thread
  
    ''' <summary>
    ''' Setting daysel back to 0 turns the text preview in DayGotFocus and the clearing in
    ''' DayLostFocus back on.
    ''' </summary>
    Private Sub MonthCalendar2_DateDeSel(ByVal sender As Object, ByVal e As Pabo.Calendar.DaySelectedEventArgs) Handles MonthCalendar2.DayDeselected
        datelocked = Nothing
        daysel = 0

    End Sub
    Public Sub MonthCalendar2_DayGotFocus(ByVal sender As Object, ByVal e As Pabo.Calendar.DayEventArgs) Handles MonthCalendar2.DayGotFocus

        ' With Panel3 visible the entry text goes to SplashScreen1.RichTextBox1; otherwise it is
        ' shown as a tooltip over the calendar.
        If SplashScreen1.Panel3.Visible = True Then
          
            dateover = e.Date
            If SplashScreen1.CheckBox2.CheckState = CheckState.Checked And daysel = 0 Then

                ' Dates can hold more than one item for a day, because birthdays are added even
                ' when the day is taken, so the last matching item's Tag is what stays in the text
                ' box.
                For Each d As Pabo.Calendar.DateItem In MonthCalendar2.Dates
                    If d.Date = e.Date Then

                        SplashScreen1.RichTextBox1.Text = d.Tag

                    Else : End If
                Next
            ElseIf SplashScreen1.CheckBox2.CheckState = CheckState.Checked And daysel > 0 Then

                For Each d As Pabo.Calendar.DateItem In MonthCalendar2.Dates
                    If d.Date = e.Date Then

                    Else : End If
                Next
            Else : End If
        Else

            ' The tooltip is set on the whole calendar control, not on one day, so its text
            ' follows whichever day last got focus; DayLostFocus switches it off again.
            For Each d As Pabo.Calendar.DateItem In MonthCalendar2.Dates
                If d.Date = e.Date Then
                    ToolTip1.Active = True

                    ToolTip1.SetToolTip(MonthCalendar2, d.Tag)
                Else : End If
            Next

        End If
    End Sub
    Public Sub MonthCalendar2_DayLostFocus(ByVal sender As Object, ByVal e As Pabo.Calendar.DayEventArgs) Handles MonthCalendar2.DayLostFocus
        ' The preview is cleared only when nothing is selected and Button4 is not in its "Add"
        ' state, so text being entered is kept. In every other case, including a hidden
        ' RichTextBox1, only the tooltip is switched off.
        If (SplashScreen1.RichTextBox1.Visible = True And daysel = 0 And SplashScreen1.Button4.Text <> "Add") Then
            SplashScreen1.RichTextBox1.Text = ""
            dateover = Nothing
            SplashScreen1.Label8.ForeColor = Color.DimGray
            ' Label8 returns to today's date in grey.
            SplashScreen1.Label8.Text = Date.Now.Date
           
        Else
            ToolTip1.Active = False

        End If
    End Sub
   
    Private Sub Clock1_TimeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Clock1.TimeChanged
        ' The offset is read again on each tick, so a daylight-saving change in the local zone is
        ' picked up while the dialog stays open.
        Clock1.UtcOffset = TimeZone.CurrentTimeZone.GetUtcOffset(DateTime.Now)

    End Sub

    ''' <summary>
    ''' Reference view opened from a toolbar icon: no weekday is edited, so the day box reads "WeekDay".
    ''' </summary>
    Private Sub IconClick()
        TextBox19.Text = "WeekDay"
    End Sub

    ''' <summary>
    ''' Background thread of the reference view: once a second it shows the time since the dialog
    ''' opened (breakSW) in GroupBox11's caption. It ends when breakThread is aborted on close.
    ''' </summary>
    Private Sub doTime()
        Do
            Try
                ' Controls may only be changed on the UI thread, so the update is queued with
                ' BeginInvoke. BeginInvoke throws InvalidOperationException when the form has no
                ' window handle, as while closing, and that tick is then skipped. The "hh\:mm\:ss"
                ' format escapes the colons, so 3725 seconds show as "Break  01:02:05".
                Me.BeginInvoke(New MethodInvoker(Sub() GroupBox11.Text = "Break  " & breakSW.Elapsed.ToString("hh\:mm\:ss")))
            Catch ex As InvalidOperationException
            End Try
            Threading.Thread.Sleep(1000)
        Loop
    End Sub

    Private Sub Dialog1_Close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.FormClosed
       
        ' breakSW and breakThread are stopped only when _iconclick is 1. _iconclick is then reset so the
        ' next opening starts clean.
        If Form1._iconclick = 1 Then

            breakSW.Stop()
            breakThread.Abort()
        Else : End If
        Form1._iconclick = 0
        Button4.Enabled = True
        ' Disposed once the modal loop of ShowDialog (Form4, Form5) has ended; disposed inside it,
        ' Mono never ends the loop and the toolbar under it stays disabled.
        Me.BeginInvoke(New MethodInvoker(AddressOf Dispose))

    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click

        If Form1._iconclick = 1 Then

            breakSW.Stop()
            breakThread.Abort()
        Else : End If
        ' The flag is cleared before Me.Close because Close raises FormClosed; Dialog1_Close then
        ' finds 0 and skips a second Stop and Abort.
        Form1._iconclick = 0
        Button4.Enabled = True
        ' Unlike Dialog1_Close, closing through Button11 also resets SplashScreen1.goingBack.
        SplashScreen1.goingBack = 0
        Me.Close()

    End Sub

    ''' <summary>
    ''' Builds calendar items from three lists of underscore-separated strings held by Form1:
    ''' birthdays first, then pin notes, then events. Later lists merge their text into items
    ''' already on the same day, so this order decides which item keeps its colors.
    ''' </summary>
    Private Sub _LoadCalDatesItems()

        For i As Integer = 0 To Form1._BirthdayList.Count - 1

            Dim BirthDayItem As Pabo.Calendar.DateItem = New Pabo.Calendar.DateItem
            Dim bread As String = Form1._BirthdayList.Item(i)
            Dim birthmonth As String
            Dim birthname As String
            Dim set1 As Array = Split(bread, "_")
            ' Field 0 is the name, field 1 is birthmonth and field 2 is a month/day date. Any
            ' stored year is ignored and the current year is used, so "A_B_7/4" gives birthmonth
            ' "B", birthname "A" and July 4 of this year.
            birthmonth = set1.GetValue(1)
            birthname = set1.GetValue(0)
            Dim dateString As String = CStr(set1.GetValue(2))
            Dim set2 As Array = Split(dateString, "/")
            Dim thisyear As Integer = Date.Now.Year
            Dim thismonth As Integer
            Dim thisday As Integer
            thismonth = CInt(set2.GetValue(0))
            thisday = CInt(set2.GetValue(1))
            ' A February 29 birthday falls on February 28 in a non-leap year.
            BirthDayItem.Date = New Date(thisyear, thismonth, Math.Min(thisday, Date.DaysInMonth(thisyear, thismonth)))

            Dim checkforsame As Boolean = False

            For Each existing As Pabo.Calendar.DateItem In MonthCalendar2.Dates
                ' A birthday on a day that already holds an item with a different name has its own
                ' text put in front of that item's Tag. When several such items exist, the last
                ' one in Dates wins. The new item is added in every case, beside the existing one.
                If existing.Date = BirthDayItem.Date AndAlso existing.Tag.ToString.Contains(birthmonth & " " & birthname) = False Then

                    BirthDayItem.Text = "BR.."
                    BirthDayItem.Tag = CStr(birthmonth & " " & birthname & vbNewLine & "& " & existing.Tag)
                    checkforsame = True
                Else : End If

            Next
            If checkforsame = True Then
                checkforsame = False
            Else : BirthDayItem.Text = "BR.." : BirthDayItem.Tag = birthmonth & " " & birthname & vbNewLine & "Celebrating Birthday !!!" & vbNewLine
            End If

            BirthDayItem.BackColor1 = System.Drawing.Color.CornflowerBlue
            BirthDayItem.BackColor2 = System.Drawing.Color.LightBlue
            BirthDayItem.GradientMode = Pabo.Calendar.mcGradientMode.Vertical
            MonthCalendar2.Dates.Add(BirthDayItem)

        Next

        ' Pin notes use the same layout, but field 2 is month/day/year and its year is kept; field
        ' 0 is the note text.
        For i As Integer = 0 To Form1._PinNoteList.Count - 1

            Dim PinNoteItem As Pabo.Calendar.DateItem = New Pabo.Calendar.DateItem
            Dim bread As String = Form1._PinNoteList.Item(i)
            Dim note As String

            Dim psn As String
            Dim set1 As Array = Split(bread, "_")

            note = set1.GetValue(0)
            psn = set1.GetValue(1)

            Dim dateString As String = CStr(set1.GetValue(2))
            Dim set2 As Array = Split(dateString, "/")

            Dim thisyear As Integer
            Dim thismonth As Integer
            Dim thisday As Integer
            thisyear = CInt(set2.GetValue(2))
            thismonth = CInt(set2.GetValue(0))
            thisday = CInt(set2.GetValue(1))
            PinNoteItem.Date = New Date(thisyear, thismonth, thisday)

            PinNoteItem.BackColor1 = System.Drawing.Color.YellowGreen
            PinNoteItem.BackColor2 = System.Drawing.Color.LightGreen
            PinNoteItem.Text = "PN.."
            PinNoteItem.Tag = note & "  " & vbNewLine
            PinNoteItem.GradientMode = Pabo.Calendar.mcGradientMode.Vertical
            Dim checkforsame As Boolean = False
            
            ' A pin note on a day that is already taken is appended to each existing item on that
            ' day and is not added itself, so the day keeps the first item's colors and label.
            For Each existing As Pabo.Calendar.DateItem In MonthCalendar2.Dates
                If existing.Date = PinNoteItem.Date Then

                    existing.Tag = existing.Tag & vbNewLine & PinNoteItem.Tag
                    checkforsame = True
                Else : End If
            Next
            If checkforsame = False Then MonthCalendar2.Dates.Add(PinNoteItem)

        Next

        ' Fields 0 and 1 are joined with no space between them, then the full date string is
        ' appended: "X_Y_5/1/2030" gives the Tag "XY 5/1/2030".
        For i As Integer = 0 To Form1._EventList.Count - 1

            Dim EventItem As Pabo.Calendar.DateItem = New Pabo.Calendar.DateItem
            Dim bread As String = Form1._EventList.Item(i)
            Dim eventmonth As String
            Dim eventname1 As String
            Dim set1 As Array = Split(bread, "_")

            eventmonth = set1.GetValue(0)
            eventname1 = set1.GetValue(1)

            Dim dateString As String = CStr(set1.GetValue(2))
            Dim set2 As Array = Split(dateString, "/")

            Dim thisyear As Integer
            Dim thismonth As Integer
            Dim thisday As Integer
            thisyear = CInt(set2.GetValue(2))
            thismonth = CInt(set2.GetValue(0))
            thisday = CInt(set2.GetValue(1))
            EventItem.Date = New Date(thisyear, thismonth, thisday)

            EventItem.BackColor1 = System.Drawing.Color.Goldenrod
            EventItem.BackColor2 = System.Drawing.Color.Yellow
            EventItem.Text = "EV.."
            EventItem.Tag = eventmonth & eventname1 & " " & dateString

            EventItem.GradientMode = Pabo.Calendar.mcGradientMode.Vertical
            Dim checkforsame As Boolean = False

            For Each date1 As Pabo.Calendar.DateItem In MonthCalendar2.Dates
                If date1.Date = EventItem.Date Then

                    ' As with pin notes, an event on a day that is already taken only extends the
                    ' Tag of each item already there.
                    date1.Tag = date1.Tag & vbNewLine & EventItem.Tag & vbNewLine
                    checkforsame = True
                Else : End If
            Next
            If checkforsame = False Then MonthCalendar2.Dates.Add(EventItem)
        Next
        ' Invalidate forces a repaint so the new items show at once.
        MonthCalendar2.Invalidate()

    End Sub
    ''' <summary>
    ''' Only items already in MonthCalendar2.Dates are changed, so this has an effect only after
    ''' _LoadCalDatesItems. A date found in one of Form1's combination lists loses its text label
    ''' and gets that combination's image. The lists are checked in the order shown, so a date in
    ''' several lists ends with the last match, and _BD_EV_PNdates takes precedence.
    ''' </summary>
    Private Sub _CheckforDuplicates()

        For Each MDI1 As Pabo.Calendar.DateItem In MonthCalendar2.Dates

            For j As Integer = 0 To Form1._BD_EVdates.Count - 1
                If MDI1.Date = Form1._BD_EVdates(j) Then
                    MDI1.Date = MDI1.Date
                    MDI1.Text = ""
                    MDI1.BackgroundImage = My.Resources.B_E_Entry_Image
                Else : End If
            Next
            For j As Integer = 0 To Form1._BD_PNdates.Count - 1
                If MDI1.Date = Form1._BD_PNdates(j) Then
                    MDI1.Date = MDI1.Date
                    MDI1.Text = ""
                    MDI1.BackgroundImage = My.Resources.B_PN_Entry_image
                Else : End If
            Next

            For j As Integer = 0 To Form1._EV_PNdates.Count - 1
                If MDI1.Date = Form1._EV_PNdates(j) Then
                    MDI1.Date = MDI1.Date
                    MDI1.Text = ""
                    MDI1.BackgroundImage = My.Resources.PN_E_Entry_image
                Else : End If
            Next
            For j As Integer = 0 To Form1._BD_EV_PNdates.Count - 1
                If MDI1.Date = Form1._BD_EV_PNdates(j) Then
                    MDI1.Date = MDI1.Date
                    MDI1.Text = ""
                    MDI1.BackgroundImage = My.Resources.MultiEntry_image
                Else : End If
            Next

        Next

        MonthCalendar2.Invalidate()

    End Sub

    ''' <summary>
    ''' Fills the label with the same Goldenrod-to-Yellow pair used for event items, as a color key.
    ''' A new brush is created on each Paint event, so it is disposed right after use.
    ''' </summary>
    Private Sub Label18_paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label18.Paint
        Dim pntRect As Rectangle = Label18.DisplayRectangle()
        Dim pntBrush As New Drawing2D.LinearGradientBrush( _
        pntRect, Color.Goldenrod, Color.Yellow, _
        Drawing2D.LinearGradientMode.Horizontal)
        e.Graphics.FillRectangle(pntBrush, pntRect)
        pntBrush.Dispose()
    End Sub

    ''' <summary>
    ''' Uses the pin-note item colors.
    ''' </summary>
    Private Sub Label19_paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label19.Paint
        Dim pntRect As Rectangle = Label19.DisplayRectangle()
        Dim pntBrush As New Drawing2D.LinearGradientBrush( _
        pntRect, Color.YellowGreen, Color.LightGreen, _
        Drawing2D.LinearGradientMode.Horizontal)
        e.Graphics.FillRectangle(pntBrush, pntRect)
        pntBrush.Dispose()
    End Sub
    ''' <summary>
    ''' Uses the birthday item colors.
    ''' </summary>
    Private Sub Label20_paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label20.Paint
        Dim pntRect As Rectangle = Label20.DisplayRectangle()
        Dim pntBrush As New Drawing2D.LinearGradientBrush( _
        pntRect, Color.CornflowerBlue, Color.LightBlue, _
        Drawing2D.LinearGradientMode.Horizontal)
        e.Graphics.FillRectangle(pntBrush, pntRect)
        pntBrush.Dispose()
    End Sub
    ''' <summary>
    ''' Fades the birthday blue into transparency instead of a second solid color.
    ''' </summary>
    Private Sub Label34_paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label34.Paint
        Dim pntRect As Rectangle = Label34.DisplayRectangle()
        Dim pntBrush As New Drawing2D.LinearGradientBrush( _
        pntRect, Color.CornflowerBlue, Color.Transparent, _
        Drawing2D.LinearGradientMode.Horizontal)
        e.Graphics.FillRectangle(pntBrush, pntRect)
        pntBrush.Dispose()
    End Sub
End Class
