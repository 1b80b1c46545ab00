' Drives a form with two modes, picked when it loads by Form1._iconclick, and both modes first try
' to read today's weekday XML into dgv1mail_phone. When _iconclick is 1 it shows a calendar for
' reference only: MonthCalendar2 is moved into GroupBox10 and filled with date items, and doTime
' starts on a background thread. Any other value gives schedule mode, which makes sure seven
' weekday graph files exist, loads graph0 to graph6 from either the saved or the temp copies, and
' shows the selected student's details from Form1.DataGridView10. The two calendar handlers work
' with SplashScreen1's panel: a double-click starts a new PinNote, and a selection while its edit
' box is checked loads the existing note for dateover.
Imports System.Threading
Imports Pabo.Calendar

Partial Public Class Dialog1
    Inherits System.Windows.Forms.Form


    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    ' The saved day graphs have been read by this dialog.
    Private dgv1select As Boolean


#Region "DATA grid..."

    ''' <summary>
    ''' Setting DialogResult before Close is what hands OK back to a caller that opened this dialog
    ''' with ShowDialog.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    ''' <summary>
    ''' Form1._iconclick chooses the branch below, and the branches leave different controls
    ''' visible, so code that runs later must not take it for granted that MonthCalendar2 or the
    ''' graph panels are showing.
    ''' </summary>
    Private Sub Dialog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' displaying the key files as per WeekDay
        Dim dayoftheWeek As String 'based on "value type"
        ' DayOfWeek.ToString gives the enum name, so on a Tuesday this reads
        ' ...\Daily\Tuesday.xml. A missing or bad file is ignored, and dgv1mail_phone then holds
        ' the DataSet created here, not an earlier one.
        Try
            dayoftheWeek = DateTime.Now.DayOfWeek.ToString
            dgv1mail_phone = New DataSet
            dgv1mail_phone.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments _
            + "\Mazurka\User\Daily\" & dayoftheWeek & ".xml") 'dayoftheWeek --it is a String value
        Catch
        End Try

        ' Both labels use the first family in Form1.fontColMC, so that collection must hold at
        ' least one font. A logname of Abc shows "* Abc * School of Music".
        Label14.Font = New Font(Form1.fontColMC.Families(0), 27.75, FontStyle.Italic)
        Label14.Text = "* " & Form1.logname & " * School of Music"
        Label15.Font = New Font(Form1.fontColMC.Families(0), 18, FontStyle.Italic)
        DataGridView1.ColumnHeadersDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold)
        'timezone issue w/Clock
        Clock1.UtcOffset = TimeZone.CurrentTimeZone.GetUtcOffset(DateTime.Now)
        ' Month and year are set one after the other so the calendar opens on the current month.
        MonthCalendar2.ActiveMonth.Month = DateTime.Today.Month
        MonthCalendar2.ActiveMonth.Year = DateTime.Today.Year
        ' Calendar mode runs only when the value is exactly 1.
        If Form1._iconclick = 1 Then
            ' Adding the calendar to GroupBox10 makes that group its parent, so the Location set
            ' below is measured inside the group box.
            GroupBox10.Controls.Add(MonthCalendar2)
            MonthCalendar2.Header.BackColor2 = Color.LightSteelBlue
            MonthCalendar2.Header.BackColor1 = Color.Lavender
            MonthCalendar2.Header.TextColor = Color.MidnightBlue
            MonthCalendar2.Weekdays.TextColor = Color.MidnightBlue
            MonthCalendar2.Location = New Point(13, 162)
            MonthCalendar2.ActiveMonth.Month = DateTime.Today.Month
            ' _LoadCalDatesItems fills the items in MonthCalendar2.Dates. The two handlers below
            ' search those items by Date, Text and Tag.
            _LoadCalDatesItems()
            _CheckforDuplicates()
            Me.Text = "Scheduling  (...reference only)"
            ' Hiding both buttons is what makes this view reference only.
            Button1.Visible = False
            Button2.Visible = False
            IconClick()

            breakSW.Start()

            ' IsBackground lets the process end while doTime is still running, and doTime runs off
            ' the UI thread. breakSW is started first, before the thread begins.
            breakThread = New Thread(AddressOf doTime)
            breakThread.IsBackground = True
            breakThread.Start()

            GroupBox11.Show()
            PictureBox1.Show()

        Else
            ' Schedule mode: the calendar is hidden and the form and grid are made shorter to
            ' match.
            MonthCalendar2.Hide()
            Me.Height = 500
            '-->change the DataGridView height as well
            DataGridView1.Height = 311
            Label33.Height = 311
            GroupBox8.Height = 361

            ' ReadXml adds rows to what a DataSet already holds, so all seven graphs are emptied
            ' first. Without this, a second load would duplicate rows. graph0 is Monday and graph6
            ' is Sunday.
            graph0.Clear()
            graph1.Clear()
            graph2.Clear()
            graph3.Clear()
            graph4.Clear()
            graph5.Clear()
            graph6.Clear()

            Dim studentRow As Integer

            ' The student is whichever row is current in Form1.DataGridView10 when the dialog
            ' loads.
            studentRow = Form1.DataGridView10.CurrentRow.Index

            Panel2.Visible = True
            DataGridView1.Hide()
            Label33.BringToFront()
            Label33.ForeColor = Color.LightGray
            GroupBox8.Visible = True
            GroupBox9.Visible = True


            'initiating/copying the "Timegraph.xml" for graph only once
            'or if the filename does not exist!
            If Not System.IO.File.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\Mondaygraph.xml") Then
                ' Timegraph.xml is only the template: a day file is created from it when missing
                ' and is never overwritten. The copy shows no progress dialog: Mono's CopyFile with
                ' a UIOption copies a directory instead of the file.
                My.Computer.FileSystem.CopyFile(My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\Timegraph.xml", My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\Mondaygraph.xml")
            End If
            If Not System.IO.File.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\Tuesdaygraph.xml") Then
                My.Computer.FileSystem.CopyFile(My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\Timegraph.xml", My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\Tuesdaygraph.xml")
            End If
            If Not System.IO.File.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\Wednesdaygraph.xml") Then
                My.Computer.FileSystem.CopyFile(My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\Timegraph.xml", My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\Wednesdaygraph.xml")
            End If
            If Not System.IO.File.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\Thursdaygraph.xml") Then
                My.Computer.FileSystem.CopyFile(My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\Timegraph.xml", My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\Thursdaygraph.xml")
            End If
            If Not System.IO.File.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\Fridaygraph.xml") Then
                My.Computer.FileSystem.CopyFile(My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\Timegraph.xml", My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\Fridaygraph.xml")
            End If
            If Not System.IO.File.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\Saturdaygraph.xml") Then
                My.Computer.FileSystem.CopyFile(My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\Timegraph.xml", My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\Saturdaygraph.xml")
            End If
            If Not System.IO.File.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\Sundaygraph.xml") Then
                My.Computer.FileSystem.CopyFile(My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\Timegraph.xml", My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\Sundaygraph.xml")
            End If

            ' Saved files are read only while dgv1select is False and the current cell is not red.
            ' For example, the first load with a black cell reads the saved files and sets the
            ' flag, so a later load on the same instance reads the temp files. The temp files are
            ' not created here, so they must already exist when the Else branch runs.
            If Not (dgv1select = True OrElse Form1.DataGridView10.CurrentCell.Style.ForeColor = Color.Red) Then

                graph0.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\Mondaygraph.xml")
                graph1.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\Tuesdaygraph.xml")
                graph2.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\Wednesdaygraph.xml")
                graph3.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\Thursdaygraph.xml")
                graph4.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\Fridaygraph.xml")
                graph5.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\Saturdaygraph.xml")
                graph6.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\Sundaygraph.xml")
                dgv1select = True
                ' The flag is copied to Form1 as well, so the main form can see that the saved
                ' graphs were read.
                Form1.F1dgv1select = True

            Else
                '"Temp..." files based
                graph0.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\temp\TempMondaygraph.xml")
                graph1.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\temp\TempTuesdaygraph.xml")
                graph2.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\temp\TempWednesdaygraph.xml")
                graph3.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\temp\TempThursdaygraph.xml")
                graph4.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\temp\TempFridaygraph.xml")
                graph5.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\temp\TempSaturdaygraph.xml")
                graph6.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments _
                + "\Mazurka\User\Schedule\temp\TempSundaygraph.xml")
            End If

            Try
                ' The DBNull test looks at column 3 of CurrentRow while the reads use index
                ' studentRow; both are the same row. Any exception leaves the three boxes as they
                ' were.
                If IsDBNull(Form1.DataGridView10.CurrentRow.Cells(3).Value) = True Then
                    TextBox20.Text = "" : TextBox21.Text = "" : TextBox22.Text = ""
                Else
                    TextBox20.Text = CType(Form1.DataGridView10.Rows(studentRow).Cells(3).Value, String)
                    TextBox21.Text = Form1.DataGridView10.Rows(studentRow).Cells(4).Value.ToString
                    TextBox22.Text = Form1.DataGridView10.Rows(studentRow).Cells(5).Value.ToString
                    ' Form1.TextBox4 changes only when column 3 holds a value. A name of Abc gives
                    ' "Abc Tutaj".
                    Form1.TextBox4.Text = TextBox20.Text & " Tutaj"
                End If
            Catch
            End Try

            ' One ToolTip object gives the same hint to all seven labels, Label7 to Label13.
            Dim toolTip1 As New ToolTip()
            toolTip1.SetToolTip(Me.Label7, "View Time Picker")
            toolTip1.SetToolTip(Me.Label8, "View Time Picker")
            toolTip1.SetToolTip(Me.Label9, "View Time Picker")
            toolTip1.SetToolTip(Me.Label10, "View Time Picker")
            toolTip1.SetToolTip(Me.Label11, "View Time Picker")
            toolTip1.SetToolTip(Me.Label12, "View Time Picker")
            toolTip1.SetToolTip(Me.Label13, "View Time Picker")
            ' _LoadStudentDays runs last, after the graphs and the student boxes have been filled.
            _LoadStudentDays()
        End If

    End Sub

    ''' <summary>
    ''' Although it is named DateChanged, this runs on DayDoubleClick. It acts only when
    ''' SplashScreen1.Panel3 is visible and CheckBox2 is unchecked, which is the create mode, not
    ''' the edit mode.
    ''' </summary>
    Private Sub MonthCalendar2_DateChanged(ByVal sender As Object, ByVal e As Pabo.Calendar.DayClickEventArgs) Handles MonthCalendar2.DayDoubleClick
        If SplashScreen1.Panel3.Visible = False OrElse SplashScreen1.CheckBox2.CheckState <> CheckState.Unchecked Then
            Exit Sub  '//control
        Else

            SplashScreen1.Label8.ForeColor = Color.Black
            ' e.Date is turned into text in the current culture's date format.
            SplashScreen1.Label8.Text = e.Date
            Dim dateitem0 As DateItem
            ' Each item whose date matches is tested with Contains, so these are substring tests
            ' and not the exact Text checks that the DaySelected handler uses. The first match
            ' shows the warning, puts Label8 back to today in grey and stops the loop.
            For Each dateitem0 In MonthCalendar2.Dates
                If dateitem0.Date = e.Date AndAlso dateitem0.Text.Contains("PN") Then
                    MsgBox("      PinNote already exists for selected date. Use the {Edit PinNote} check box to append the text or remove its content...", MsgBoxStyle.OkOnly, "Create PinNote...")
                    SplashScreen1.Label8.ForeColor = Color.DimGray
                    SplashScreen1.Label8.Text = DateTime.Now.Date : Exit For
                ElseIf dateitem0.Date = e.Date AndAlso dateitem0.Text.Contains("2") Then
                    MsgBox("      PinNote already exists for selected date. Use the {Edit PinNote} check box to append the text or remove its content...", MsgBoxStyle.OkOnly, "Create PinNote...")
                    SplashScreen1.Label8.ForeColor = Color.DimGray
                    SplashScreen1.Label8.Text = DateTime.Now.Date : Exit For
                ElseIf dateitem0.Date = e.Date AndAlso dateitem0.Text.Contains("3") Then
                    MsgBox("      PinNote already exists for selected date. Use the {Edit PinNote} check box to append the text or remove its content...", MsgBoxStyle.OkOnly, "Create PinNote...")
                    SplashScreen1.Label8.ForeColor = Color.DimGray
                    SplashScreen1.Label8.Text = DateTime.Now.Date : Exit For
                ElseIf dateitem0.Date = e.Date AndAlso dateitem0.Text.Contains("4") Then
                    MsgBox("      PinNote already exists for selected date. Use the {Edit PinNote} check box to append the text or remove its content...", MsgBoxStyle.OkOnly, "Create PinNote...")
                    SplashScreen1.Label8.ForeColor = Color.DimGray
                    SplashScreen1.Label8.Text = DateTime.Now.Date : Exit For
                Else : SplashScreen1.Button4.Text = "Add"
                    SplashScreen1.Label4.Text = "Create PinNote"
                    SplashScreen1.RichTextBox1.Focus()
                    SplashScreen1.RichTextBox1.Focus()
                    ' The caret goes to the end of any text already in the box.
                    SplashScreen1.RichTextBox1.SelectionStart = SplashScreen1.RichTextBox1.TextLength

                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' This runs only in edit mode, when Panel3 is visible and CheckBox2 is checked. It looks for
    ''' the item whose date equals the field dateover, not the date carried by e.
    ''' </summary>
    Private Sub MonthCalendar2_DateSelect(ByVal sender As Object, ByVal e As Pabo.Calendar.DaySelectedEventArgs) Handles MonthCalendar2.DaySelected

        If SplashScreen1.Panel3.Visible = True AndAlso SplashScreen1.CheckBox2.CheckState = CheckState.Checked Then
            'user clicks another day in the active month....
            Dim daylocked As Integer = 0
            Dim dateitem0 As DateItem
            For Each dateitem0 In MonthCalendar2.Dates   ''avoid all loading regions and other days
                If dateitem0.Date = dateover Then
                    ' A day marked "1", BR or EV has no editable note, so the panel goes back to
                    ' create mode with an empty box.
                    If dateitem0.Text = "1" OrElse dateitem0.Text.Contains("BR") OrElse dateitem0.Text.Contains("EV") Then
                        SplashScreen1.CheckBox2.CheckState = CheckState.Unchecked
                        SplashScreen1.Button4.Text = "Add"
                        SplashScreen1.Label4.Text = "Create PinNote"
                        SplashScreen1.RichTextBox1.Text = "" '>>>
                        SplashScreen1.RichTextBox1.Focus()  '>>
                    ElseIf dateitem0.Text = "2" OrElse dateitem0.Text = "3" OrElse dateitem0.Text = "4" Then
                        ' The Tag must split on "***" into at least three parts, and the note is
                        ' the second part without its first four characters. For example, a Tag of
                        ' a***xxxxHello***b gives Hello.
                        Dim namer() As String = Split(dateitem0.Tag, "***")
                        Dim vuexd, note, vguideline As String
                        vuexd = namer.GetValue(0) : note = namer.GetValue(1) : vguideline = namer.GetValue(2)
                        SplashScreen1.RichTextBox1.Text = note.Remove(0, 4)
                        SplashScreen1.Label8.ForeColor = Color.Black
                        SplashScreen1.Label8.Text = dateitem0.Date
                        ' The note as it was loaded and its date are kept on SplashScreen1 next to
                        ' the editable copy.
                        SplashScreen1.Text_original = SplashScreen1.RichTextBox1.Text
                        SplashScreen1.TargetDate_original = dateitem0.Date
                        SplashScreen1.RichTextBox1.Focus()
                        ' Here the caret goes one character before the end, unlike the
                        ' double-click handler, which uses TextLength.
                        SplashScreen1.RichTextBox1.SelectionStart = SplashScreen1.RichTextBox1.TextLength - 1
                    ElseIf dateitem0.Text.Contains("PN") Then
                        Dim note As String
                        note = dateitem0.Tag
                        ' The two spaces and the line break that _LoadCalDatesItems puts after the
                        ' note are dropped, which gives back the note.
                        SplashScreen1.RichTextBox1.Text = note.Remove(note.Length - 4, 4)
                        SplashScreen1.Label8.ForeColor = Color.Black
                        SplashScreen1.Label8.Text = dateitem0.Date
                        SplashScreen1.Text_original = SplashScreen1.RichTextBox1.Text
                        SplashScreen1.TargetDate_original = dateitem0.Date
                        SplashScreen1.RichTextBox1.Focus()
                        SplashScreen1.RichTextBox1.SelectionStart = SplashScreen1.RichTextBox1.TextLength - 1
                    Else : MsgBox("    Error occurred in MonthCalendar day selection. Unable to complete the request !!!", MsgBoxStyle.Critical, "Day Selection...")
                    End If
                    ' Only the first item on dateover is used, because of Exit For. daysel and
                    ' datelocked record that this day is locked for editing.
                    daysel = 1
                    daylocked = 1
                    datelocked = dateover
                    Exit For
                End If
            Next '--dateitem0
            ' When no item falls on dateover, CheckBox2 is unchecked, which leaves edit mode.
            If daylocked = 1 Then
                'Has the current daye been selected and locked, while user clicks another?!!!!!

            Else : SplashScreen1.CheckBox2.CheckState = CheckState.Unchecked
            End If
        End If
    End Sub

#End Region

End Class
