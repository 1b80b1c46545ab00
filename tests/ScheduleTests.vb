Imports System.Reflection
Imports WindowsApplication1.My

''' <summary>Dialog1 (the schedule and the reference calendar) and SplashScreen1 (PinNote), started from Form1.</summary>
<Collection("UI")>
Public Class ScheduleTests

    ''' <summary>
    ''' Drives Dialog1 (the scheduling dialog opened from Form1) and the reference calendar opened
    ''' through SplashScreen1. The tests feed both from files they write under MyDocs\Mazurka\User.
    ''' Student records go to Students\Allegro.xml and are bound to Form1's DataGridView10 before
    ''' the Schedule button is pressed. Day graphs are copied from the shipped
    ''' Schedule\Timegraph.xml, whose 96 rows are quarter hours, so row r starts r×15 minutes after
    ''' midnight: row 36 is 9:00AM, row 40 is 10:00AM, row 56 is 2:00PM. Protected handlers that
    ''' have no PerformClick are called by reflection through Raise, and every control access runs
    ''' on the UI thread through UI.Run. UserFile joins its parts below the user folder and creates
    ''' the parent directory first, so the callers can write without checking.
    ''' </summary>
    Private Shared Function UserFile(ParamArray parts() As String) As String
        Dim p = Path.Combine({UI.MyDocs(), "Mazurka", "User"}.Concat(parts).ToArray())
        Directory.CreateDirectory(Path.GetDirectoryName(p))
        Return p
    End Function

    ''' <summary>
    ''' Days, Times and Lengths each hold one backslash-terminated entry per lesson day, in the same
    ''' order: Monday is 9:30AM for 30min and Wednesday is 2:00PM for 45min.
    ''' </summary>
    Private Const Anna As String = "<Student><Last>Smith</Last><First>Anna</First><Instrument>Piano</Instrument><Days>Mon\Wed\</Days><Times>9:30AM\2:00PM\</Times><Lengths>30min\45min\</Lengths></Student>"
    ''' <summary>
    ''' Uses single values without a trailing backslash and no instrument, and is the student who
    ''' holds Wednesday's 10:00–11:00AM in WriteWednesday.
    ''' </summary>
    Private Const Tom As String = "<Student><Last>Brown</Last><First>Tom</First><Instrument>-none-</Instrument><Days>Wednesday</Days><Times>10:00AM</Times><Lengths>60min</Lengths></Student>"

    Private Shared Sub WriteStudents(ParamArray students() As String)
        ' The records sit inside a NewDataSet root, so ReadXml in OpenSchedule loads them as a
        ' table named Student.
        File.WriteAllText(UserFile("Students", "Allegro.xml"), "<NewDataSet>" & String.Concat(students) & "</NewDataSet>")
    End Sub

    ' Fresh day graphs from the template; on Wednesday Tom Brown holds rows from..to with the given status.
    Private Shared Sub WriteWednesday(from As Integer, [to] As Integer, Optional status As String = "Occupy by:")
        ' Removes every day graph left by an earlier test, so only Wednesday comes from this call
        ' and the other days start from the template.
        For Each f In Directory.GetFiles(Path.GetDirectoryName(UserFile("Schedule", "x")), "*day*.xml")
            File.Delete(f)
        Next
        Dim ds As New DataSet
        ds.ReadXml(Path.Combine(Path.GetDirectoryName(GetType(WindowsApplication1.Dialog1).Assembly.Location), "Schedule", "Timegraph.xml"))
        ' For example, (40, 43) marks 10:00, 10:15, 10:30 and 10:45AM, which is one hour. Column 1
        ' holds the status and column 2 the owner.
        For r = from To [to]
            ds.Tables(0).Rows(r)(1) = status
            ds.Tables(0).Rows(r)(2) = "Tom Brown"
        Next
        ds.WriteXml(UserFile("Schedule", "Wednesdaygraph.xml"))
        ' Wednesday's contact row; c9 and c10 are the e-mail and phone that the slot tooltip
        ' shows.
        File.WriteAllText(UserFile("Daily", "Wednesday.xml"), "<NewDataSet><Table1><c0>Brown</c0><c1>Tom</c1><c2/><c3/><c4/><c5/><c6/><c7/><c8/>" &
                          "<c9>tom@example.org</c9><c10>555-0101</c10></Table1></NewDataSet>")
    End Sub

    ' The program shows the student list read from Allegro.xml; the user selects a student and opens the schedule.
    Private Shared Function OpenSchedule(row As Integer) As WindowsApplication1.Dialog1
        ' Closes any Dialog1 a failed test left open and clears the message queue, so the default
        ' instance read at the end is the new dialog.
        CloseLeftovers()
        UI.Run(Sub()
                   Dim f = Forms.Form1
                   f.Show()
                   Dim ds As New DataSet
                   ds.ReadXml(UserFile("Students", "Allegro.xml"))
                   ' A fresh DataSet each time, so records rewritten by WriteStudents are the ones
                   ' shown.
                   f.DataGridView10.DataSource = ds
                   f.DataGridView10.DataMember = "Student"
                   f.DataGridView10.CurrentCell = f.DataGridView10.Rows(row).Cells(0)
                   ' The click returns while the dialog stays open, so the dialog is read back
                   ' afterwards as the default instance.
                   f.ScheduleToolStripButton.PerformClick()
               End Sub)
        Return UI.Run(Function() Forms.Dialog1)
    End Function

    ' Anna, Wednesday's graph shown (Tom holds 10:00-11:00AM).
    Private Shared Function OpenWednesdayGraph(Optional student As Integer = 0, Optional status As String = "Occupy by:") As WindowsApplication1.Dialog1
        WriteStudents(Anna, Tom)
        ' Status is passed through, so callers can make the hour "Commited to:" instead of "Occupy
        ' by:".
        WriteWednesday(40, 43, status)
        Dim d = OpenSchedule(student)
        ' Button4 shows the graph of the day in TextBox19; for the first student that is Wednesday
        ' at 2:00PM.
        UI.Run(Sub() d.Button4.PerformClick())
        Return d
    End Function

    ' A dialog left open by a failed test.
    Private Shared Sub CloseLeftovers()
        UI.Messages.Clear()
        UI.Run(Sub()
                   ' ToList takes a copy first, because closing a form removes it from OpenForms
                   ' while the loop is running.
                   For Each f In Application.OpenForms.OfType(Of WindowsApplication1.Dialog1).ToList()
                       f.Close()
                   Next
               End Sub)
    End Sub

    Private Shared Sub CloseDialog(d As WindowsApplication1.Dialog1)
        ' Skipped when the dialog is already disposed, for example after Cancel has closed it.
        UI.Run(Sub() If Not d.IsDisposed Then d.Button11.PerformClick())
    End Sub

    Private Shared Function Status(d As WindowsApplication1.Dialog1, row As Integer) As String
        ' Joins the status and owner cells as "status|owner"; a free row reads "Unoccupyed:|"
        ' because its owner cell is empty.
        Return UI.Run(Function() d.DataGridView1.Rows(row).Cells(1).Value & "|" & d.DataGridView1.Rows(row).Cells(2).Value)
    End Function

    Private Shared Sub Raise(c As Control, method As String, e As EventArgs)
        ' Finds the non-public On… method whose single parameter type matches e exactly, then
        ' invokes it as the control would when handling that event.
        c.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    ' The user drags over the given rows of the day graph and lets the mouse go.
    Private Shared Sub Drag(d As WindowsApplication1.Dialog1, from As Integer, [to] As Integer)
        UI.Run(Sub()
                   Dim g = d.DataGridView1
                   g.CurrentCell = g.Rows(from).Cells(0)
                   ' Math.Sign makes the selection run down or up depending on which way the drag
                   ' goes; the cell click then starts the booking and the mouse-up ends it.
                   For r = from To [to] Step Math.Sign([to] - from)
                       g.Rows(r).Selected = True
                   Next
                   Raise(g, "OnCellClick", New DataGridViewCellEventArgs(0, from))
                   Raise(g, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
               End Sub)
    End Sub

    <Fact>
    Public Sub ScheduleOpensTheSelectedStudentsTimetable()
        WriteStudents(Anna, Tom)
        WriteWednesday(40, 43)
        Dim d = OpenSchedule(0)
        ' Monday (RadioButton1) and Wednesday (RadioButton8) take their start and length from
        ' Anna's lists; TextBox19 names the day the graph will show.
        Assert.Equal("9:30AM 30min True 2:00PM 45min True Wednesday",
                     UI.Run(Function() String.Join(" ", d.TextBox1.Text, d.TextBox12.Text, d.RadioButton1.Checked, d.TextBox7.Text, d.TextBox14.Text, d.RadioButton8.Checked, d.TextBox19.Text)))
        Assert.True(UI.Run(Function() d.CheckBox14.Checked AndAlso d.CheckBox12.Checked AndAlso Not d.CheckBox13.Checked))
        Assert.Equal("Mon\Wed\", UI.Run(Function() d.TextBox20.Text))
        ' Opening the schedule writes graphs for the student's days that had no file, here
        ' Monday's.
        Assert.True(File.Exists(UserFile("Schedule", "Mondaygraph.xml")))
        Assert.EndsWith("* School of Music", UI.Run(Function() d.Label14.Text))
        CloseDialog(d)
        ' Closing the dialog leaves Form1's _iconclick at zero.
        Assert.Equal(0, UI.Run(Function() Forms.Form1._iconclick))
        ' a student with days but no times or lengths yet, and one with none of the three
        WriteStudents(Anna, "<Student><Last>Green</Last><First>Eve</First><Instrument>Violin</Instrument><Days>Mon\</Days></Student>",
                      "<Student><Last>White</Last><First>Joe</First><Instrument>-none-</Instrument></Student>")
        d = OpenSchedule(1)
        ' The second student has only a day, so Monday is ticked but its start box stays empty.
        Assert.True(UI.Run(Function() d.CheckBox14.Checked AndAlso d.TextBox1.Text = ""))
        CloseDialog(d)
        d = OpenSchedule(2)
        ' Ticking and unticking Monday and Friday after typing a start time must leave their
        ' groups hidden and add nothing to the day list.
        UI.Run(Sub()
                   d.TextBox1.Text = "9:00AM"
                   d.CheckBox14.Checked = True
                   d.CheckBox14.Checked = False
                   d.TextBox9.Text = "9:00AM"
                   d.CheckBox10.Checked = True
                   d.CheckBox10.Checked = False
               End Sub)
        Assert.False(UI.Run(Function() d.GroupBox1.Visible OrElse d.GroupBox5.Visible))
        Assert.Equal("", UI.Run(Function() d.TextBox20.Text))
        CloseDialog(d)
    End Sub

    <Fact>
    Public Sub DisplayGraphShowsTheDaysSlotsAndContacts()
        Dim d = OpenWednesdayGraph()
        Assert.Equal("Student Anna Smith", UI.Run(Function() d.GroupBox9.Text))
        Assert.Equal(96, UI.Run(Function() d.DataGridView1.RowCount))
        ' The graph opens scrolled to the start row, 56 for 2:00PM.
        Assert.Equal(56, UI.Run(Function() d.DataGridView1.FirstDisplayedScrollingRowIndex))
        ' Row 40, which the other student holds, is drawn OrangeRed; the free row 39 is PaleGreen.
        Assert.Equal(Drawing.Color.OrangeRed, UI.Run(Function() d.DataGridView1.Rows(40).Cells(2).Style.BackColor))
        Assert.Equal(Drawing.Color.PaleGreen, UI.Run(Function() d.DataGridView1.Rows(39).Cells(2).Style.BackColor))
        ' Button4 is disabled once the graph is shown; DisplayGraphNeedsATickedDay checks that it
        ' stays enabled when showing is refused.
        Assert.False(UI.Run(Function() d.Button4.Enabled))
        ' pointing at Tom's slot shows his contacts from Daily\Wednesday.xml
        UI.Run(Sub() Raise(d.DataGridView1, "OnCellMouseEnter", New DataGridViewCellEventArgs(2, 41)))
        Assert.Contains("E-mail: tom@example.org", UI.Run(Function() d.DataGridView1.Rows(41).Cells(2).ToolTipText))
        ' a slot with no status in the day's file is shown free when the day is picked again
        UI.Run(Sub()
                   ' Row 50 is given no status, and clicking the Wednesday start box redraws the
                   ' graph, which shows that row as free.
                   d.graph2.Tables(0).Rows(50)(1) = DBNull.Value
                   Raise(d.TextBox7, "OnClick", EventArgs.Empty)
               End Sub)
        Assert.Equal(Drawing.Color.PaleGreen, UI.Run(Function() d.DataGridView1.Rows(50).Cells(1).Style.BackColor))
        CloseDialog(d)
    End Sub

    <Fact>
    Public Sub DisplayGraphNeedsATickedDay()
        WriteStudents(Anna, Tom)
        WriteWednesday(40, 43)
        Dim d = OpenSchedule(0)
        ' With Wednesday unticked, Display has no day to show.
        UI.Run(Sub() d.CheckBox12.Checked = False)
        UI.Run(Sub() d.Button4.PerformClick())
        Assert.Contains("without selecting a DayofWeek first", UI.NextMessage())
        Assert.True(UI.Run(Function() d.Button4.Enabled))
        CloseDialog(d)
    End Sub

    <Fact>
    Public Sub NextAndPreviousDay()
        Dim d = OpenWednesdayGraph()
        ' Button2 moves on to Thursday, ticks it, shows its group and binds graph3; graph2 is
        ' Wednesday and graph4 is Friday.
        UI.Run(Sub() d.Button2.PerformClick())
        Assert.Equal("Thursday", UI.Run(Function() d.TextBox19.Text))
        Assert.True(UI.Run(Function() d.CheckBox11.Checked AndAlso d.GroupBox4.Visible))
        Assert.Same(d.graph3, UI.Run(Function() d.DataGridView1.DataSource))
        ' Thursday has no start time and opens at row 48 (12:00PM); back on Wednesday it opens at
        ' row 40.
        Assert.Equal(48, UI.Run(Function() d.DataGridView1.FirstDisplayedScrollingRowIndex))
        ' back to Wednesday: Thursday has no start time, so it is unticked again
        UI.Run(Sub() d.Button1.PerformClick())
        Assert.Equal("Wednesday", UI.Run(Function() d.TextBox19.Text))
        Assert.False(UI.Run(Function() d.CheckBox11.Checked OrElse d.GroupBox4.Visible))
        Assert.Same(d.graph2, UI.Run(Function() d.DataGridView1.DataSource))
        Assert.Equal(40, UI.Run(Function() d.DataGridView1.FirstDisplayedScrollingRowIndex))
        CloseDialog(d)
    End Sub

    ' Runs a step in a US culture: the code reads start times as "h:mm AM/PM".
    Private Shared Sub RunUS(action As Action)
        ' The culture is swapped on the UI thread, where the action runs, and restored in Finally
        ' so later steps parse with the original culture.
        UI.Run(Sub()
                   Dim culture = Threading.Thread.CurrentThread.CurrentCulture
                   Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
                   Try
                       action()
                   Finally
                       Threading.Thread.CurrentThread.CurrentCulture = culture
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub TimePickerSetsTheStartTime()
        Dim d = OpenWednesdayGraph()
        ' Clicking the label shows the time picker; clicking the start box then copies the picked
        ' time into it and hides the picker.
        UI.Run(Sub() Raise(d.Label9, "OnClick", EventArgs.Empty))
        Assert.True(UI.Run(Function() d.DateTimePicker1.Visible))
        UI.Run(Sub() d.DateTimePicker1.Value = Date.Today.AddHours(15))
        RunUS(Sub() Raise(d.TextBox7, "OnClick", EventArgs.Empty))
        Assert.Equal("3:00:00 PM", UI.Run(Function() d.TextBox7.Text))
        Assert.False(UI.Run(Function() d.DateTimePicker1.Visible))
        ' The 45 minutes of 3:00PM fill rows 60–62, so row 62 is selected and row 63 stays free.
        Assert.Equal("Selected by:|Anna Smith", Status(d, 62))
        Assert.Equal("Unoccupyed:|", Status(d, 63))
        ' a start typed without minutes books from the full hour
        UI.Run(Sub() d.TextBox7.Text = "4 PM")
        UI.Run(Sub() d.RadioButton7.PerformClick())
        ' "4 PM" starts at row 64, and the 30 minutes chosen by RadioButton7 fill rows 64–65, so
        ' row 66 stays free.
        Assert.Equal("Selected by:|Anna Smith", Status(d, 65))
        Assert.Equal("Unoccupyed:|", Status(d, 66))
        CloseDialog(d)
    End Sub

    <Fact>
    Public Sub LessonLengthMarksTheGrid()
        Dim d = OpenWednesdayGraph()
        UI.Run(Sub() d.RadioButton7.PerformClick())
        Assert.Equal("30min", UI.Run(Function() d.TextBox14.Text))
        Assert.True(UI.Run(Function() d.RadioButton7.Checked AndAlso Not d.RadioButton8.Checked))
        ' From 2:00PM, 30 minutes fill rows 56–57.
        Assert.Equal("Selected by:|Anna Smith", Status(d, 57))
        Assert.Equal("Unoccupyed:|", Status(d, 58))
        ' from Monday's graph, Wednesday's 45 shows Wednesday again and books 45 minutes
        UI.Run(Sub() Raise(d.TextBox1, "OnClick", EventArgs.Empty))
        UI.Run(Sub() d.RadioButton8.PerformClick())
        Assert.Equal("45min Selected by:|Anna Smith", UI.Run(Function() d.TextBox14.Text) & " " & Status(d, 58))
        Assert.Equal("Unoccupyed:|", Status(d, 59))
        ' Friday booked 9:00-9:45AM, then cut to 30 minutes on its own graph
        UI.Run(Sub() d.CheckBox10.Checked = True)
        ' Rows 36–38 are 9:00–9:45AM on Friday; RadioButton13 then cuts the lesson to 30 minutes,
        ' which frees row 38.
        Drag(d, 36, 38)
        UI.Run(Sub() d.RadioButton13.PerformClick())
        Assert.Equal("30min Unoccupyed:|", UI.Run(Function() d.TextBox16.Text) & " " & Status(d, 38))
        CloseDialog(d)
    End Sub

    <Fact>
    Public Sub LessonLengthOfSixtyMarksTheGrid()
        Dim d = OpenWednesdayGraph()
        ' from Monday's graph, Wednesday's 60 shows Wednesday again and books 60 minutes
        UI.Run(Sub() Raise(d.TextBox1, "OnClick", EventArgs.Empty))
        ' 60 minutes from 2:00PM fill rows 56–59, leaving row 60 free.
        UI.Run(Sub() d.RadioButton9.PerformClick())
        Assert.Equal("60min", UI.Run(Function() d.TextBox14.Text))
        Assert.Equal("Selected by:|Anna Smith", Status(d, 59))
        Assert.Equal("Unoccupyed:|", Status(d, 60))
        CloseDialog(d)
    End Sub

    <Fact>
    Public Sub TickingFridayShowsItsRowAndBooksIt()
        Dim d = OpenWednesdayGraph()
        UI.Run(Sub() d.CheckBox10.Checked = True)
        Assert.True(UI.Run(Function() d.TextBox9.Visible AndAlso d.Label11.Visible AndAlso d.GroupBox5.Visible))
        Assert.Same(d.graph4, UI.Run(Function() d.DataGridView1.DataSource))
        Drag(d, 36, 37)
        ' Booking rows 36–37 on Friday appends Fri\ to the day list and sets Friday's start to
        ' 9:00AM.
        Assert.Equal("Mon\Wed\Fri\ 9:00AM", UI.Run(Function() d.TextBox20.Text & " " & d.TextBox9.Text))
        UI.Run(Sub() d.CheckBox10.Checked = False)
        Assert.False(UI.Run(Function() d.TextBox9.Visible OrElse d.GroupBox5.Visible))
        CloseDialog(d)
    End Sub

    <Fact>
    Public Sub BookingOnTheGridAndItsConflictPrompt()
        Dim d = OpenWednesdayGraph()
        Drag(d, 36, 37)
        Assert.Equal("Selected by:|Anna Smith", Status(d, 37))
        Assert.Equal("9:00AM 30min True", UI.Run(Function() String.Join(" ", d.TextBox7.Text, d.TextBox14.Text, d.RadioButton7.Checked)))
        ' The times and lengths lists keep Monday's entry first and add Wednesday's 9:00AM for
        ' 30min, in the same order as the days.
        Assert.Equal("Mon\Wed\ 9:30AM\9:00AM\ 30min\30min\", UI.Run(Function() String.Join(" ", d.TextBox20.Text, d.TextBox21.Text, d.TextBox22.Text)))
        ' Tom holds 10:00AM
        Drag(d, 40, 41)
        Assert.Contains("already {Occupy by:} another student", UI.NextMessage())
        CloseDialog(d)
    End Sub

    <Fact>
    Public Sub ASecondSlotOnTheSameDayAsksToAmend()
        Dim d = OpenWednesdayGraph(1)
        ' Opened for the second student, who already holds 10:00AM on Wednesday; a new slot at
        ' 12:30PM is refused and both rows keep their old state.
        Drag(d, 50, 51)
        Assert.Contains("The current student Tom Brown has a time slot already assigned", UI.NextMessage())
        Assert.Equal("Unoccupyed:|", Status(d, 50))
        Assert.Equal("Occupy by:|Tom Brown", Status(d, 40))
        ' 9:30-10:15AM also takes Anna's 9:30AM slot: that is a conflict with another student
        UI.Run(Sub()
                   ' Row 38 (9:30AM) is given to the first student, so 45 minutes from 9:30AM run
                   ' into it and raise the conflict prompt.
                   d.DataGridView1.Rows(38).Cells(1).Value = "Occupy by:"
                   d.DataGridView1.Rows(38).Cells(2).Value = "Anna Smith"
                   d.TextBox7.Text = "9:30AM"
               End Sub)
        UI.Messages.Clear()
        UI.Run(Sub() d.RadioButton8.PerformClick())
        Assert.Contains("already {Occupy by:} another student", UI.NextMessage())
        CloseDialog(d)
    End Sub

    <Fact>
    Public Sub AmendingACommittedSlotKeepsTheStudent()
        Dim d = OpenWednesdayGraph(1, "Commited to:")
        ' For the student holding the committed 10:00–11:00AM, a 30-minute lesson from 10:30AM is
        ' rows 42–43; the confirmation is answered Yes, and the old row 40 is freed.
        UI.Run(Sub() d.TextBox7.Text = "10:30AM")
        ' Posted through WorkShopTests.PostAnsweredYes; PostedDone then waits for that click to
        ' finish.
        WorkShopTests.PostAnsweredYes(Sub() d.RadioButton7.PerformClick())
        UI.WaitFor(AddressOf UI.PostedDone)
        Assert.Equal("Selected by:|Tom Brown", Status(d, 43))
        Assert.Equal("Unoccupyed:|", Status(d, 40))
        CloseDialog(d)
    End Sub

    <Fact>
    Public Sub DoubleBookingKeepsEachOwnerAndOneSlot()
        Dim d = OpenWednesdayGraph(0, "Commited to:")
        ' Eve holds 10:30AM of Tom's hour, and Anna already has 2:00PM
        UI.Run(Sub()
                   ' Rows 42–43 keep the "Commited to:" status under another student's name, and
                   ' row 56 gives the first student her usual 2:00PM.
                   d.DataGridView1.Rows(42).Cells(2).Value = "Eve Green"
                   d.DataGridView1.Rows(43).Cells(2).Value = "Eve Green"
                   d.DataGridView1.Rows(56).Cells(1).Value = "Occupy by:"
                   d.DataGridView1.Rows(56).Cells(2).Value = "Anna Smith"
                   d.TextBox7.Text = "10:00AM"
               End Sub)
        WorkShopTests.PostAnsweredYes(Sub() d.RadioButton9.PerformClick())
        UI.WaitFor(AddressOf UI.PostedDone)
        ' After the 60 minutes from 10:00AM are confirmed, a committed row that is also selected
        ' joins both statuses and both owners with "_". The old 2:00PM slot is freed because the
        ' lesson moved.
        Assert.Equal("Commited to:_Selected by:|Eve Green_Anna Smith", Status(d, 43))
        Assert.Equal("Unoccupyed:|", Status(d, 56))
        ' a new selection gives each committed row back to its own student
        Drag(d, 36, 37)
        Assert.Equal("Commited to:|Tom Brown", Status(d, 40))
        Assert.Equal("Commited to:|Eve Green", Status(d, 43))
        CloseDialog(d)
    End Sub

    <Fact>
    Public Sub CancelReloadsTheStudentListAndCloses()
        Dim d = OpenWednesdayGraph()
        Drag(d, 36, 37)
        ' The list is rewritten after the dialog opened, so four rows after Cancel show the list
        ' was read from file again.
        WriteStudents(Anna, Tom, "<Student><Last>White</Last><First>Joe</First><Instrument>-none-</Instrument></Student>", "<Student><Last>Green</Last><First>Eve</First><Instrument>-none-</Instrument><Days>-none-</Days><Times>-none-</Times><Lengths>-none-</Lengths></Student>")
        UI.Run(Sub() d.Button40.PerformClick())
        Assert.Contains("Only entries marked  {Selected by:}   will be cancel", UI.NextMessage())
        Assert.True(UI.Run(Function() d.IsDisposed))
        Assert.Equal(4, UI.Run(Function() Forms.Form1.DataGridView10.RowCount))
        Assert.Equal(Drawing.Color.Gray, UI.Run(Function() Forms.Form1.DataGridView10.Rows(1).Cells(2).Style.ForeColor))
        Assert.Equal(Drawing.Color.Gray, UI.Run(Function() Forms.Form1.DataGridView10.Rows(3).Cells(2).Style.ForeColor))
        ' the day's graph is read back from its file, not added to
        Assert.Equal("96 Unoccupyed:", UI.Run(Function() d.graph2.Tables(0).Rows.Count & " " & d.graph2.Tables(0).Rows(37)(1)))
    End Sub

    <Fact>
    Public Sub ScheduleNeedsASelectedStudent()
        UI.Messages.Clear()
        UI.Run(Sub()
                   Forms.Form1.Show()
                   ' With no current cell, the Schedule button has no student to open.
                   Forms.Form1.DataGridView10.CurrentCell = Nothing
                   Forms.Form1.ScheduleToolStripButton.PerformClick()
               End Sub)
        Assert.Contains("Select a student", UI.NextMessage())
    End Sub

    ' SplashScreen1 opens the calendar; a double-click picks the day of a new PinNote.
    Private Shared Sub DoubleClickDay(d As WindowsApplication1.Dialog1, day As Date)
        UI.Run(Sub()
                   Dim r = d.MonthCalendar2.GetDayRectangle(day)
                   ' Double-clicks the centre of the day's rectangle, which is where the
                   ' calendar's hit test looks for that day.
                   Raise(d.MonthCalendar2, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0))
               End Sub)
    End Sub

    Private Shared Function ItemOn(d As WindowsApplication1.Dialog1, day As Date) As String
        ' Joins the Text and Tag of every calendar item on that date, separated by ";", as
        ' "text|tag".
        Return UI.Run(Function() String.Join(";", d.MonthCalendar2.Dates.Where(Function(i) i.Date = day).Select(Function(i) i.Text & "|" & i.Tag)))
    End Function

    <Fact>
    Public Sub ReferenceCalendarShowsBirthdaysEventsAndPinNotes()
        ' Days 3, 10 and 20 exist in every month and differ from each other, so each item lands on
        ' its own day.
        Dim today = Date.Today, birthday = New Date(today.Year, today.Month, 3), eventDay = New Date(today.Year, today.Month, 10), pinDay = New Date(today.Year, today.Month, 20)
        CloseLeftovers()
        UI.Run(Sub()
                   Forms.Form1.Show()
                   ' The three lists are cleared first, so only the entries added here are shown;
                   ' Form1 must be shown before the lists are used.
                   Forms.Form1._BirthdayList.Clear() : Forms.Form1._EventList.Clear() : Forms.Form1._PinNoteList.Clear()
                   Forms.Form1._BirthdayList.Add("Anna_Smith_" & birthday.Month & "/3/2001")
                   Forms.Form1._BirthdayList.Add("Leo_Gray_2/29/2000")
                   Forms.Form1._EventList.Add("Spring _Recital_" & eventDay.Month & "/10/" & eventDay.Year)
                   Forms.Form1.PinNoteToolStripButton.PerformClick()
                   Forms.SplashScreen1.Button1.PerformClick()
               End Sub)
        Dim d = UI.Run(Function() Forms.Dialog1)
        Assert.Equal("Scheduling  (...reference only)", UI.Run(Function() d.Text))
        Assert.False(UI.Run(Function() d.Button1.Visible OrElse d.Button2.Visible))
        DoubleClickDay(d, pinDay)
        ' Double-clicking a day opens a new PinNote for that date in SplashScreen1.
        Assert.Equal(pinDay, UI.Run(Function() CDate(Forms.SplashScreen1.Label8.Text)))
        UI.Run(Sub()
                   Forms.SplashScreen1.RichTextBox1.Text = "Bring the violin"
                   Forms.SplashScreen1.Button4.PerformClick()
               End Sub)
        ' A saved note is stored as "text_number_M/D/YYYY"; the first new note here gets number 1.
        Assert.Equal("Bring the violin_1_" & pinDay.Month & "/20/" & pinDay.Year, UI.Run(Function() Forms.Form1._PinNoteList(0)))
        ' the calendar opened again shows all three, each on its day
        CloseDialog(d)
        UI.Run(Sub() Forms.SplashScreen1.Button1.PerformClick())
        d = UI.Run(Function() Forms.Dialog1)
        ' A birthday shows as "BR..", then surname and first name, then the word "Celebrating
        ' Birthday".
        Assert.StartsWith("BR..|Smith Anna" & vbCrLf & "Celebrating Birthday", ItemOn(d, birthday))
        Assert.StartsWith("BR..|Gray Leo", ItemOn(d, New Date(today.Year, 2, Date.DaysInMonth(today.Year, 2))))
        Assert.Equal("EV..|Spring Recital " & eventDay.Month & "/10/" & eventDay.Year, ItemOn(d, eventDay))
        Assert.StartsWith("PN..|Bring the violin", ItemOn(d, pinDay))
        ' a second note on the same day is refused
        DoubleClickDay(d, pinDay)
        ' Only one PinNote is allowed per date.
        Assert.Contains("PinNote already exists for selected date", UI.NextMessage())
        CloseDialog(d)
        UI.Run(Sub() Forms.SplashScreen1.Close())
        UI.Run(Sub() Forms.Form1._PinNoteList.Clear())
    End Sub

    <Fact>
    Public Sub PinNotePickedOnTheCalendarIsEdited()
        Dim day = New Date(Date.Today.Year, Date.Today.Month, 20)
        CloseLeftovers()
        UI.Run(Sub()
                   Forms.Form1.Show()
                   Forms.Form1._PinNoteList.Clear()
                   Forms.Form1._PinNoteList.Add("Lesson moved_7_" & day.Month & "/20/" & day.Year)
                   Forms.Form1.PinNoteToolStripButton.PerformClick()
                   Forms.SplashScreen1.Button1.PerformClick()
                   ' CheckBox2 is ticked before the calendar is used, so a single click on a
                   ' note's day opens that note for editing.
                   Forms.SplashScreen1.CheckBox2.Checked = True
               End Sub)
        Dim d = UI.Run(Function() Forms.Dialog1)
        UI.Run(Sub()
                   Dim r = d.MonthCalendar2.GetDayRectangle(day)
                   Dim at As New MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)
                   ' The move comes before the click, so the calendar knows which day is under the
                   ' pointer when the click arrives.
                   Raise(d.MonthCalendar2, "OnMouseMove", at)
                   Raise(d.MonthCalendar2, "OnMouseClick", at)
               End Sub)
        Assert.Equal("Lesson moved", UI.Run(Function() Forms.SplashScreen1.RichTextBox1.Text))
        UI.Run(Sub()
                   Forms.SplashScreen1.RichTextBox1.Text = "Lesson moved to 5pm"
                   Forms.SplashScreen1.Button4.PerformClick()
               End Sub)
        ' Editing keeps the note's number and date and replaces only its text, with no second
        ' entry added.
        Assert.Equal("Lesson moved to 5pm_7_" & day.Month & "/20/" & day.Year, UI.Run(Function() Forms.Form1._PinNoteList.Single()))
        CloseDialog(d)
        UI.Run(Sub() Forms.SplashScreen1.Close())
        UI.Run(Sub() Forms.Form1._PinNoteList.Clear())
    End Sub

    <Fact>
    Public Sub ClockShowsLocalTimeAndTheBreakTime()
        CloseLeftovers()
        UI.Run(Sub()
                   Forms.Form1.Show()
                   Forms.Form1.PinNoteToolStripButton.PerformClick()
                   Forms.SplashScreen1.Button1.PerformClick()
               End Sub)
        Dim d = UI.Run(Function() Forms.Dialog1)
        ' The offset is set to a value other than the local one; the wait then checks that the
        ' clock puts back the local offset by itself.
        UI.Run(Sub() d.Clock1.UtcOffset = TimeSpan.FromHours(5.5))
        UI.WaitFor(Function() d.Clock1.UtcOffset = TimeZone.CurrentTimeZone.GetUtcOffset(DateTime.Now))
        ' The break timer counts from zero, so within ten seconds of opening, its text reads
        ' "Break  00:00:0" followed by the seconds digit.
        UI.WaitFor(Function() d.GroupBox11.Text.StartsWith("Break  00:00:0"))
        CloseDialog(d)
        UI.Run(Sub() Forms.SplashScreen1.Close())
    End Sub

End Class

