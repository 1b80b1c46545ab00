' Routes Dialog1's day tick boxes, picker labels and lesson-length buttons into three shared
' helpers, each handler passing its own day's controls, names and chbN field. DayTicked opens a
' day's start-time row or, on untick, greys the current Form1.DataGridView10 student's rows in the
' DataGridView1 timetable grid and frees every "Selected by:" row. PickerLabelClicked moves the
' one shared DateTimePicker1 between days, with _LabelClick naming the day that owns it.
' LessonLength binds the day's DataSet to DataGridView1, colours it by each row's status text,
' then calls mouseuphandler and restores the old length when _errorrespond comes back as 1.
' TextBox19 to TextBox22, DateTimePicker1 and NumericUpDown1 are shared by all three helpers, so
' each call resets what it needs first.
Partial Public Class Dialog1
    Inherits System.Windows.Forms.Form

    Private Sub CheckBox10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox10.CheckedChanged
        ' chb10 is passed ByRef, so DayTicked writes Friday's field itself rather than a copy.
        DayTicked(CheckBox10, TextBox9, Label11, GroupBox5, chb10, "Fri", "Friday")
    End Sub

    Private Sub CheckBox9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox9.CheckedChanged
        DayTicked(CheckBox9, TextBox10, Label12, GroupBox6, chb9, "Sat", "Saturday")
    End Sub

    Private Sub CheckBox8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox8.CheckedChanged
        DayTicked(CheckBox8, TextBox11, Label13, GroupBox7, chb8, "Sun", "Sunday")
    End Sub

    ''' <summary>
    ''' A day's row box (Friday to Sunday): the steps of Thursday's CheckBox11, for the day's start time
    ''' box, its picker label and group box, and its chbN field (day is "Fri", dayName "Friday").
    ''' Its tick branch runs only on a tick, as on Monday and Tuesday. Unticking greys this person's
    ''' booked rows and frees tentative ones.
    ''' </summary>
    Private Sub DayTicked(ByVal box As CheckBox, ByVal timeBox As TextBox, ByVal timeLabel As Label, ByVal group As GroupBox, _
                          ByRef chb As String, ByVal day As String, ByVal dayName As String)
        ' Both shared pop-ups are hidden on every call, so a picker left open under another day
        ' does not stay on screen.
        DateTimePicker1.Visible = False
        NumericUpDown1.Visible = False
        ' A tick on a day that already has a start time only reopens its row for editing; the grid
        ' is not shown here.
        If box.CheckState = CheckState.Checked And timeBox.Text <> "" Then
            ' Through ByRef the caller's field becomes the day plus a backslash, e.g. chb10 =
            ' "Fri\".
            chb = day + "\"
            TextBox19.Text = dayName
            timeLabel.Visible = True
            timeBox.Visible = True
            group.Visible = True
            TextBox20.Text = Form1.DataGridView10.CurrentRow.Cells(3).Value.ToString
            timeBox.Focus()
        ElseIf box.CheckState = CheckState.Checked And timeBox.Text = "" Then
            chb = day + "\"
            timeLabel.Visible = True
            timeBox.Visible = True
            group.Visible = True
            DataGridView1.Visible = True
            ' TextBox20 takes the day name only when the student's column 3 is null; otherwise it
            ' keeps its text.
            If Not IsDBNull(Form1.DataGridView10.CurrentRow.Cells(3).Value) Then
            Else
                TextBox20.Text = dayName
            End If
            timeBox.Focus()
        End If
        ' Column 1, a space, then column 0; rows below match only when grid column 2 equals this
        ' string exactly.
        Dim studentName As String = Form1.DataGridView10.CurrentRow.Cells(1).Value & " " & Form1.DataGridView10.CurrentRow.Cells(0).Value
        If box.CheckState = CheckState.Unchecked Then
            ' Focus moves to the time box only when the box's text does not contain the day name
            ' in TextBox19.
            If (box.Text).Contains(TextBox19.Text) = True Then
            Else
                timeBox.Focus()
            End If
            ' Each untick appends another "*" to the status, so "Occupy by:" becomes "Occupy by:*"
            ' and no longer matches any status LessonLength colours by.
            For y As Integer = 0 To DataGridView1.RowCount - 1 Step +1
                If IsDBNull(DataGridView1.Rows(y).Cells(2).Value) Then
                Else
                    If DataGridView1.Rows(y).Cells(2).Value = studentName Then
                        DataGridView1.Rows(y).Cells(0).Style.BackColor = Color.Silver
                        DataGridView1.Rows(y).Cells(1).Style.ForeColor = Color.Gray
                        DataGridView1.Rows(y).Cells(1).Style.BackColor = Color.Silver
                        DataGridView1.Rows(y).Cells(1).Value = DataGridView1.Rows(y).Cells(1).Value & "*"
                        DataGridView1.Rows(y).Cells(2).Style.BackColor = Color.Silver
                    End If
                End If
            Next
            ' Tentative rows of any student are freed, not only this one's, since no name is
            ' compared.
            For c As Integer = 0 To DataGridView1.RowCount - 1 Step +1
                If DataGridView1.Rows(c).Cells(1).Value.ToString = "Selected by:" Then
                    DataGridView1.Rows(c).Cells(1).Value = "Unoccupyed:"
                    DataGridView1.Rows(c).Cells(2).Value = ""
                End If
            Next
            DataGridView1.ClearSelection()
            ' Empties the caller's chbN field, so it no longer names the day.
            chb = ""
            timeLabel.Visible = False
            timeBox.Visible = False
            group.Visible = False
            ' TextBox20 to TextBox22 go back to the student's columns 3, 4 and 5 from Form1's
            ' selected row.
            TextBox20.Text = Form1.DataGridView10.CurrentRow.Cells(3).Value.ToString
            TextBox21.Text = Form1.DataGridView10.CurrentRow.Cells(4).Value.ToString
            TextBox22.Text = Form1.DataGridView10.CurrentRow.Cells(5).Value.ToString
            DataGridView1.Visible = True
            DataGridView1.ClearSelection()
        End If
    End Sub

    ''' <summary>
    ''' Label7 belongs to Monday, whose start time box is TextBox1.
    ''' </summary>
    Private Sub Label7_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label7.Click
        PickerLabelClicked(TextBox1, "Mon")
    End Sub

    Private Sub Label12_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label12.Click
        PickerLabelClicked(TextBox10, "Sat")
    End Sub

    Private Sub Label13_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label13.Click
        PickerLabelClicked(TextBox11, "Sun")
    End Sub

    ''' <summary>
    ''' The time picker toggle of Label11, for a day's label (day is "Mon", "Sat" or "Sun"), placing
    ''' the picker under that day's start time box. A click on the label that owns the shown picker
    ''' hides it.
    ''' </summary>
    Private Sub PickerLabelClicked(ByVal timeBox As TextBox, ByVal day As String)
        ' Three cases: a hidden picker opens for this day; a picker shown for another day moves
        ' here; a picker shown for this day closes.
        NumericUpDown1.Visible = False
        If Not DateTimePicker1.Visible Then
            DateTimePicker1.BringToFront()
            ' Just below the time box: a box at (100, 40) and 20 high puts the picker at (100,
            ' 60).
            DateTimePicker1.Location = New Point(timeBox.Location.X, timeBox.Location.Y + timeBox.Height)
            DateTimePicker1.Visible = True
            _LabelClick = day
        Else
            If DateTimePicker1.Visible AndAlso _LabelClick <> day Then
                DateTimePicker1.BringToFront()
                DateTimePicker1.Location = New Point(timeBox.Location.X, timeBox.Location.Y + timeBox.Height)
                ' The picker goes back to the current time, so a time picked for the other day is
                ' not carried over.
                DateTimePicker1.Text = TimeOfDay
                _LabelClick = day
            Else
                DateTimePicker1.Visible = False
                DateTimePicker1.Text = TimeOfDay
                ' An empty _LabelClick means no day owns the picker, so the next click opens it.
                _LabelClick = ""
            End If
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        ' Monday's 30, 45 and 60 buttons are RadioButton1, 2 and 3; this one passes "45".
        LessonLength("45", TextBox1, TextBox12, RadioButton1, RadioButton2, RadioButton3, graph0, "Monday")
    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        LessonLength("45", TextBox6, TextBox13, RadioButton4, RadioButton5, RadioButton6, graph1, "Tuesday")
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        LessonLength("60", TextBox1, TextBox12, RadioButton1, RadioButton2, RadioButton3, graph0, "Monday")
    End Sub

    Private Sub RadioButton6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        LessonLength("60", TextBox6, TextBox13, RadioButton4, RadioButton5, RadioButton6, graph1, "Tuesday")
    End Sub

    Private Sub RadioButton9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton9.Click
        LessonLength("60", TextBox7, TextBox14, RadioButton7, RadioButton8, RadioButton9, graph2, "Wednesday")
    End Sub

    Private Sub RadioButton16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton16.Click
        ' RadioButton16 is Saturday's 30-minute button; RadioButton17 and 18 are its 45 and 60.
        LessonLength("30", TextBox10, TextBox17, RadioButton16, RadioButton17, RadioButton18, graph5, "Saturday")
    End Sub

    Private Sub RadioButton19_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton19.Click
        LessonLength("30", TextBox11, TextBox18, RadioButton19, RadioButton20, RadioButton21, graph6, "Sunday")
    End Sub

    Private Sub RadioButton20_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton20.Click
        LessonLength("45", TextBox11, TextBox18, RadioButton19, RadioButton20, RadioButton21, graph6, "Sunday")
    End Sub

    ''' <summary>
    ''' A lesson length button (minutes "30", "45" or "60") of one day: the same steps as RadioButton8
    ''' for Wednesday, with the day's start time box, length box, its 30/45/60 buttons and its graph.
    ''' The buttons handle Click, not CheckedChanged, so setting Checked in here does not run it again.
    ''' </summary>
    Private Sub LessonLength(ByVal minutes As String, ByVal timeBox As TextBox, ByVal lengthBox As TextBox, _
                             ByVal r30 As RadioButton, ByVal r45 As RadioButton, ByVal r60 As RadioButton, _
                             ByVal graph As DataSet, ByVal dayName As String)
        ' "30" picks r30, "45" picks r45, any other text r60.
        Dim own As RadioButton = If(minutes = "30", r30, If(minutes = "45", r45, r60))
        NumericUpDown1.Visible = False
        ' The previous length, put back if the check rejects the new one.
        Dim temp As String = lengthBox.Text
        ' Clicking the length already chosen only keeps its button checked.
        If lengthBox.Text.ToString.Contains(minutes) Then
            own.Checked = True
            Exit Sub
        End If
        ' Stays True unless the day has no start time; only then is mouseuphandler skipped.
        Dim checkedBooking As Boolean = True
        Dim drewGraph As Boolean = False
        ' A reference test: the grid already shows this very DataSet.
        If DataGridView1.DataSource Is graph AndAlso timeBox.Text <> "" Then
            ' The day is already on the grid: only the length changes, and it is set before
            ' mouseuphandler checks the booking.
            lengthBox.Text = minutes & "min"
        ElseIf Val(timeBox.Text) <> 0 Then
            ' Show the day's graph scrolled to the start time (four rows an hour, PM from row 48);
            ' mouseuphandler then checks the booking with the new length.
            Dim num1 As Integer = Val(timeBox.Text)
            ' Val reads only the hour: "3:45 PM" gives 3, then 3 * 4 + 48 = row 60; "12:30 PM"
            ' gives row 48, "12 AM" row 0, "9 AM" row 36.
            If timeBox.Text.ToString.Contains("PM") Then
                num1 = If(num1 = 12, num1 * 4, num1 * 4 + 48)
            ElseIf timeBox.Text.ToString.Contains("AM") Then
                num1 = If(num1 = 12, 0, num1 * 4)
            End If
            DataGridView1.DataSource = graph
            DataGridView1.DataMember = "Student"
            ' Each status text is also drawn in its own back colour, so the cell shows only the
            ' colour.
            For i As Integer = 0 To DataGridView1.RowCount - 1
                If DataGridView1.Rows(i).Cells(1).Value = "Occupy by:" Then
                    DataGridView1.Rows(i).Cells(0).Style.BackColor = Color.OrangeRed
                    DataGridView1.Rows(i).Cells(1).Style.BackColor = Color.OrangeRed
                    DataGridView1.Rows(i).Cells(2).Style.BackColor = Color.OrangeRed
                    DataGridView1.Rows(i).Cells(1).Style.ForeColor = Color.OrangeRed
                ElseIf DataGridView1.Rows(i).Cells(1).Value = "Commited to:" OrElse _
                DataGridView1.Rows(i).Cells(1).Value = "Occupy by:_Commited to:" Then
                    DataGridView1.Rows(i).Cells(0).Style.BackColor = Color.DarkOrange
                    DataGridView1.Rows(i).Cells(1).Style.BackColor = Color.DarkOrange
                    DataGridView1.Rows(i).Cells(2).Style.BackColor = Color.DarkOrange
                    DataGridView1.Rows(i).Cells(1).Style.ForeColor = Color.DarkOrange
                ElseIf DataGridView1.Rows(i).Cells(1).Value = "Selected by:" OrElse _
                DataGridView1.Rows(i).Cells(1).Value = "Occupy by:_Selected by:" Then
                    DataGridView1.Rows(i).Cells(0).Style.BackColor = Color.DodgerBlue
                    DataGridView1.Rows(i).Cells(1).Style.BackColor = Color.DodgerBlue
                    DataGridView1.Rows(i).Cells(2).Style.BackColor = Color.DodgerBlue
                    DataGridView1.Rows(i).Cells(1).Style.ForeColor = Color.DodgerBlue
                Else
                    DataGridView1.Rows(i).Cells(1).Style.BackColor = Color.PaleGreen
                    DataGridView1.Rows(i).Cells(1).Style.ForeColor = Color.PaleGreen
                End If
            Next i
            ' Must be a row index of the bound table, or the grid throws.
            DataGridView1.FirstDisplayedScrollingRowIndex = num1
            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200
            DataGridView1.ClearSelection()
            TextBox20.Text = dayName
            TextBox19.Text = TextBox20.Text
            ' Marks that this call showed the graph, so a rejected length also hides the picker.
            drewGraph = True
            lengthBox.Text = minutes & "min"
        Else
            ' No start time: nothing to check, the length is only noted below.
            checkedBooking = False
        End If
        If checkedBooking Then
            mouseuphandler()
            ' mouseuphandler reports a rejected booking as 1; it is reset at once so a later call
            ' does not see the old rejection.
            If _errorrespond = 1 Then
                _errorrespond = 0
                ' Rejected: the old length comes back, and the buttons are set to match it.
                lengthBox.Text = temp
                own.Checked = False
                ' The buttons follow the restored text: "45min" checks r45; an empty old length
                ' leaves all three unchecked.
                If lengthBox.Text.ToString.Contains("30") Then
                    r30.Checked = True
                ElseIf lengthBox.Text.ToString.Contains("45") Then
                    r45.Checked = True
                ElseIf lengthBox.Text.ToString.Contains("60") Then
                    r60.Checked = True
                Else
                    r30.Checked = False
                    r45.Checked = False
                    r60.Checked = False
                End If
                ' TextBox21 and TextBox22 repeat the day's start time and the restored length.
                TextBox21.Text = timeBox.Text
                TextBox22.Text = lengthBox.Text
                If drewGraph Then DateTimePicker1.Visible = False
                Exit Sub
            End If
        End If
        ' Reached on acceptance or with no start time: the new length is written and TextBox19
        ' names the day.
        lengthBox.Text = minutes & "min"
        TextBox19.Text = dayName
        DateTimePicker1.Visible = False
    End Sub

End Class
