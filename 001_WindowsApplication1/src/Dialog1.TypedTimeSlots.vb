' Converts a weekday's typed start time and duration into a range of quarter-hour slot indexes,
' and routes mouse-ups on DataGridView1 to mouseuphandler. TextBox19 names the day, and that name
' picks one start-time box and one duration box. _TextBoxTimeEnter stores the first slot in
' _TBoxSel_indx and the last slot in _TBoxCurr_indx. The minute part of the start time is kept in
' split_inx between the parsing step and the duration step. Because these values live in fields, a
' call that parses nothing leaves the results of the previous call in place.
Partial Public Class Dialog1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Minute part of the last start time that parsed, such as 45 for "2:45 PM". It is not reset
    ''' when the start box is empty, so the duration step then reuses the old value.
    ''' </summary>
    Private split_inx As Integer
    'Field ID, ie for DataGridView1's ID = 1, DataGridView2 = 2, etc
    Private _mouseupDGV1 As Integer
    ''' <summary>
    ''' One-shot suppression flag: when it is 1, the next mouse-up on DataGridView1 only clears it
    ''' back to 0 and does nothing else.
    ''' </summary>
    Private checkcontrol As Integer
    ''' <summary>
    ''' Quarter-hour slot where the typed start falls, counted from midnight at four slots per hour.
    ''' For hours 1 to 12 this gives 0 to 95; for example, 12:00–12:14 AM is slot 0 and 11:45 PM is
    ''' slot 95.
    ''' </summary>
    Private _TBoxSel_indx As Integer
    ''' <summary>
    ''' Last slot covered by start plus duration; it equals _TBoxSel_indx when there is no duration.
    ''' </summary>
    Private _TBoxCurr_indx As Integer

    ''' <summary>
    ''' A mouse-up is skipped when Form1._iconclick is 1 or when checkcontrol is set. A skip also
    ''' consumes checkcontrol, so only one mouse-up is swallowed per setting. Otherwise the flag is
    ''' raised and mouseuphandler runs.
    ''' </summary>
    Private Sub DataGridView1_mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseUp
        If (Form1._iconclick = 1) Or checkcontrol = 1 Then
            checkcontrol = 0
        Else
            _mouseupDGV1 = 1
            mouseuphandler()
        End If
    End Sub
    ''' <summary>
    ''' The same parsing is repeated for each day and differs only in which boxes it reads: Monday
    ''' uses TextBox1 and TextBox12, Tuesday 6 and 13, Wednesday 7 and 14, Thursday 8 and 15, Friday
    ''' 9 and 16, Saturday 10 and 17, Sunday 11 and 18. The day text must match exactly, including
    ''' case. Text containing "AM" is tested before "PM". Text with neither marker updates nothing
    ''' except the duration.
    ''' </summary>
    Private Sub _TextBoxTimeEnter()
        Dim duration As Double
        Dim start As Integer
        Dim timeParts As Array
        Dim minuteText As String
        Dim amPm As String
        Dim Hour As Integer
        Dim quarter As Integer
        Dim Start_minutes As Integer
        Dim minutes As Integer
        'Monday
        If TextBox19.Text = "Monday" Then

            ' Val reads only the leading number, so "9:30 AM" gives 9 here and the minutes are
            ' taken from the split below. The duration is read even when the start box is empty.
            start = Val(TextBox1.Text)
            duration = Val(TextBox12.Text)
            ' With an empty start box, _TBoxSel_indx and split_inx keep their values from the
            ' previous call.
            If TextBox1.Text = "" Then
            ElseIf TextBox1.Text.ToString.Contains("AM") Then
                start = Val(TextBox1.Text)
                ' 12 AM is the first hour of the day, so it maps to slot 0 and not to 48.
                If start = 12 Then
                    start = 0
                Else
                    ' Four quarter slots per hour, so 9 AM starts at slot 36.
                    start = start * 4
                End If
                ' Text without a colon, such as "9 AM", splits into one element and means minute 0.
                timeParts = Split(TextBox1.Text, ":")
                Hour = Val(timeParts.GetValue(0))
                minuteText = If(UBound(timeParts) > 0, timeParts.GetValue(1), "")
                amPm = "AM"

                ' Val on the text after the colon ignores the trailing " AM", so "30 AM" gives 30.
                ' With no colon, the empty text gives 0.
                Start_minutes = Val(minuteText)
                split_inx = Start_minutes
                ' Buckets the minutes into quarter 0 to 3. A minute value of 60 or more matches no
                ' branch and leaves quarter at its initial 0.
                If Start_minutes < 15 Then
                    quarter = 0
                ElseIf Start_minutes < 30 AndAlso Start_minutes >= 15 Then
                    quarter = 1
                ElseIf Start_minutes < 45 AndAlso Start_minutes >= 30 Then
                    quarter = 2
                ElseIf Start_minutes < 60 AndAlso Start_minutes >= 45 Then
                    quarter = 3
                End If
                ' Example: "9:20 AM" gives 36 + 1 = slot 37.
                _TBoxSel_indx = start + quarter
            ElseIf TextBox1.Text = "" Then
            ElseIf TextBox1.Text.ToString.Contains("PM") Then
                start = Val(TextBox1.Text)
                ' Afternoon hours are offset by 48 slots, which is 12 hours. 12 PM maps to 48, and
                ' 3 PM maps to 3 * 4 + 48 = 60.
                If start = 12 Then
                    start = 48
                Else
                    start = start * 4 + 48
                End If
                timeParts = Split(TextBox1.Text, ":")
                Hour = Val(timeParts.GetValue(0))
                minuteText = If(UBound(timeParts) > 0, timeParts.GetValue(1), "")
                amPm = "PM"

                Start_minutes = Val(minuteText)
                split_inx = Start_minutes
                If Start_minutes < 15 Then
                    quarter = 0
                ElseIf Start_minutes < 30 AndAlso Start_minutes >= 15 Then
                    quarter = 1
                ElseIf Start_minutes < 45 AndAlso Start_minutes >= 30 Then
                    quarter = 2
                ElseIf Start_minutes < 60 AndAlso Start_minutes >= 45 Then
                    quarter = 3
                End If
                ' Example: "2:45 PM" gives 2 * 4 + 48 = 56, and minute 45 is quarter 3, so the
                ' slot is 59.
                _TBoxSel_indx = start + quarter

            Else
            End If

            'Tuesday
        ElseIf TextBox19.Text = "Tuesday" Then

            ' Tuesday follows the Monday steps using TextBox6 for the start and TextBox13 for the
            ' duration.
            start = Val(TextBox6.Text)
            duration = Val(TextBox13.Text)
            If TextBox6.Text = "" Then
            ElseIf TextBox6.Text.ToString.Contains("AM") Then
                start = Val(TextBox6.Text)
                If start = 12 Then
                    start = 0
                Else
                    start = start * 4
                End If
                timeParts = Split(TextBox6.Text, ":")
                Hour = Val(timeParts.GetValue(0))
                minuteText = If(UBound(timeParts) > 0, timeParts.GetValue(1), "")
                amPm = "AM"

                Start_minutes = Val(minuteText)
                split_inx = Start_minutes
                If Start_minutes < 15 Then
                    quarter = 0
                ElseIf Start_minutes < 30 AndAlso Start_minutes >= 15 Then
                    quarter = 1
                ElseIf Start_minutes < 45 AndAlso Start_minutes >= 30 Then
                    quarter = 2
                ElseIf Start_minutes < 60 AndAlso Start_minutes >= 45 Then
                    quarter = 3
                End If
                _TBoxSel_indx = start + quarter

            ElseIf TextBox6.Text = "" Then
            ElseIf TextBox6.Text.ToString.Contains("PM") Then
                start = Val(TextBox6.Text)
                If start = 12 Then
                    start = 48
                Else
                    start = start * 4 + 48
                End If
                timeParts = Split(TextBox6.Text, ":")
                Hour = Val(timeParts.GetValue(0))
                minuteText = If(UBound(timeParts) > 0, timeParts.GetValue(1), "")
                amPm = "PM"

                Start_minutes = Val(minuteText)
                split_inx = Start_minutes
                If Start_minutes < 15 Then
                    quarter = 0
                ElseIf Start_minutes < 30 AndAlso Start_minutes >= 15 Then
                    quarter = 1
                ElseIf Start_minutes < 45 AndAlso Start_minutes >= 30 Then
                    quarter = 2
                ElseIf Start_minutes < 60 AndAlso Start_minutes >= 45 Then
                    quarter = 3
                End If
                _TBoxSel_indx = start + quarter

            Else
            End If

            'Wednesday
        ElseIf TextBox19.Text = "Wednesday" Then
            ' Wednesday follows the Monday steps using TextBox7 and TextBox14.
            start = Val(TextBox7.Text)
            duration = Val(TextBox14.Text)

            If TextBox7.Text = "" Then
            ElseIf TextBox7.Text.ToString.Contains("AM") Then
                start = Val(TextBox7.Text)
                If start = 12 Then
                    start = 0
                Else
                    start = start * 4
                End If
                timeParts = Split(TextBox7.Text, ":")
                Hour = Val(timeParts.GetValue(0))
                minuteText = If(UBound(timeParts) > 0, timeParts.GetValue(1), "")
                amPm = "AM"

                Start_minutes = Val(minuteText)
                split_inx = Start_minutes
                If Start_minutes < 15 Then
                    quarter = 0
                ElseIf Start_minutes < 30 AndAlso Start_minutes >= 15 Then
                    quarter = 1
                ElseIf Start_minutes < 45 AndAlso Start_minutes >= 30 Then
                    quarter = 2
                ElseIf Start_minutes < 60 AndAlso Start_minutes >= 45 Then
                    quarter = 3
                End If
                _TBoxSel_indx = start + quarter

            ElseIf TextBox7.Text = "" Then
            ElseIf TextBox7.Text.ToString.Contains("PM") Then
                start = Val(TextBox7.Text)
                If start = 12 Then
                    start = 48
                Else
                    start = start * 4 + 48
                End If
                timeParts = Split(TextBox7.Text, ":")
                Hour = Val(timeParts.GetValue(0))
                minuteText = If(UBound(timeParts) > 0, timeParts.GetValue(1), "")
                amPm = "PM"

                Start_minutes = Val(minuteText)
                split_inx = Start_minutes
                If Start_minutes < 15 Then
                    quarter = 0
                ElseIf Start_minutes < 30 AndAlso Start_minutes >= 15 Then
                    quarter = 1
                ElseIf Start_minutes < 45 AndAlso Start_minutes >= 30 Then
                    quarter = 2
                ElseIf Start_minutes < 60 AndAlso Start_minutes >= 45 Then
                    quarter = 3
                End If
                _TBoxSel_indx = start + quarter

            Else
            End If

            'Thursday
        ElseIf TextBox19.Text = "Thursday" Then
            ' Thursday follows the Monday steps using TextBox8 and TextBox15.
            start = Val(TextBox8.Text)
            duration = Val(TextBox15.Text)

            If TextBox8.Text = "" Then
            ElseIf TextBox8.Text.ToString.Contains("AM") Then
                start = Val(TextBox8.Text)
                If start = 12 Then
                    start = 0
                Else
                    start = start * 4
                End If
                timeParts = Split(TextBox8.Text, ":")
                Hour = Val(timeParts.GetValue(0))
                minuteText = If(UBound(timeParts) > 0, timeParts.GetValue(1), "")
                amPm = "AM"

                Start_minutes = Val(minuteText)
                split_inx = Start_minutes
                If Start_minutes < 15 Then
                    quarter = 0
                ElseIf Start_minutes < 30 AndAlso Start_minutes >= 15 Then
                    quarter = 1
                ElseIf Start_minutes < 45 AndAlso Start_minutes >= 30 Then
                    quarter = 2
                ElseIf Start_minutes < 60 AndAlso Start_minutes >= 45 Then
                    quarter = 3
                End If
                _TBoxSel_indx = start + quarter
            ElseIf TextBox8.Text = "" Then
            ElseIf TextBox8.Text.ToString.Contains("PM") Then
                start = Val(TextBox8.Text)
                If start = 12 Then
                    start = 48
                Else
                    start = start * 4 + 48
                End If
                timeParts = Split(TextBox8.Text, ":")
                Hour = Val(timeParts.GetValue(0))
                minuteText = If(UBound(timeParts) > 0, timeParts.GetValue(1), "")
                amPm = "PM"

                Start_minutes = Val(minuteText)
                split_inx = Start_minutes
                If Start_minutes < 15 Then
                    quarter = 0
                ElseIf Start_minutes < 30 AndAlso Start_minutes >= 15 Then
                    quarter = 1
                ElseIf Start_minutes < 45 AndAlso Start_minutes >= 30 Then
                    quarter = 2
                ElseIf Start_minutes < 60 AndAlso Start_minutes >= 45 Then
                    quarter = 3
                End If
                _TBoxSel_indx = start + quarter

            Else
            End If

            'Friday
        ElseIf TextBox19.Text = "Friday" Then
            ' Friday follows the Monday steps using TextBox9 and TextBox16.
            start = Val(TextBox9.Text)
            duration = Val(TextBox16.Text)

            If TextBox9.Text = "" Then
            ElseIf TextBox9.Text.ToString.Contains("AM") Then
                start = Val(TextBox9.Text)
                If start = 12 Then
                    start = 0
                Else
                    start = start * 4
                End If
                timeParts = Split(TextBox9.Text, ":")
                Hour = Val(timeParts.GetValue(0))
                minuteText = If(UBound(timeParts) > 0, timeParts.GetValue(1), "")
                amPm = "AM"

                Start_minutes = Val(minuteText)
                split_inx = Start_minutes
                If Start_minutes < 15 Then
                    quarter = 0
                ElseIf Start_minutes < 30 AndAlso Start_minutes >= 15 Then
                    quarter = 1
                ElseIf Start_minutes < 45 AndAlso Start_minutes >= 30 Then
                    quarter = 2
                ElseIf Start_minutes < 60 AndAlso Start_minutes >= 45 Then
                    quarter = 3
                End If
                _TBoxSel_indx = start + quarter
            ElseIf TextBox9.Text = "" Then
            ElseIf TextBox9.Text.ToString.Contains("PM") Then

                start = Val(TextBox9.Text)
                If start = 12 Then
                    start = 48
                Else
                    start = start * 4 + 48
                End If
                timeParts = Split(TextBox9.Text, ":")
                Hour = Val(timeParts.GetValue(0))

                minuteText = If(UBound(timeParts) > 0, timeParts.GetValue(1), "")
                amPm = "PM"

                Start_minutes = Val(minuteText)
                split_inx = Start_minutes
                If Start_minutes < 15 Then
                    quarter = 0
                ElseIf Start_minutes < 30 AndAlso Start_minutes >= 15 Then
                    quarter = 1
                ElseIf Start_minutes < 45 AndAlso Start_minutes >= 30 Then
                    quarter = 2
                ElseIf Start_minutes < 60 AndAlso Start_minutes >= 45 Then
                    quarter = 3
                End If

                _TBoxSel_indx = start + quarter

            Else
            End If

            'Saturday
        ElseIf TextBox19.Text = "Saturday" Then
            ' Saturday follows the Monday steps using TextBox10 and TextBox17.
            start = Val(TextBox10.Text)
            duration = Val(TextBox17.Text)

            If TextBox10.Text = "" Then
            ElseIf TextBox10.Text.ToString.Contains("AM") Then
                start = Val(TextBox10.Text)
                If start = 12 Then
                    start = 0
                Else
                    start = start * 4
                End If
                timeParts = Split(TextBox10.Text, ":")
                Hour = Val(timeParts.GetValue(0))
                minuteText = If(UBound(timeParts) > 0, timeParts.GetValue(1), "")
                amPm = "AM"

                Start_minutes = Val(minuteText)
                split_inx = Start_minutes
                If Start_minutes < 15 Then
                    quarter = 0
                ElseIf Start_minutes < 30 AndAlso Start_minutes >= 15 Then
                    quarter = 1
                ElseIf Start_minutes < 45 AndAlso Start_minutes >= 30 Then
                    quarter = 2
                ElseIf Start_minutes < 60 AndAlso Start_minutes >= 45 Then
                    quarter = 3
                End If
                _TBoxSel_indx = start + quarter

            ElseIf TextBox10.Text = "" Then
            ElseIf TextBox10.Text.ToString.Contains("PM") Then
                start = Val(TextBox10.Text)
                If start = 12 Then
                    start = 48
                Else
                    start = start * 4 + 48
                End If
                timeParts = Split(TextBox10.Text, ":")
                Hour = Val(timeParts.GetValue(0))
                minuteText = If(UBound(timeParts) > 0, timeParts.GetValue(1), "")
                amPm = "PM"
                Start_minutes = Val(minuteText)
                split_inx = Start_minutes
                If Start_minutes < 15 Then
                    quarter = 0
                ElseIf Start_minutes < 30 AndAlso Start_minutes >= 15 Then
                    quarter = 1
                ElseIf Start_minutes < 45 AndAlso Start_minutes >= 30 Then
                    quarter = 2
                ElseIf Start_minutes < 60 AndAlso Start_minutes >= 45 Then
                    quarter = 3
                End If
                _TBoxSel_indx = start + quarter
            Else
            End If

            'Sunday
        ElseIf TextBox19.Text = "Sunday" Then
            ' Sunday follows the Monday steps using TextBox11 and TextBox18.
            start = Val(TextBox11.Text)
            duration = Val(TextBox18.Text)

            If TextBox11.Text = "" Then
            ElseIf TextBox11.Text.ToString.Contains("AM") Then
                start = Val(TextBox11.Text)
                If start = 12 Then
                    start = 0
                Else
                    start = start * 4
                End If
                timeParts = Split(TextBox11.Text, ":")
                Hour = Val(timeParts.GetValue(0))
                minuteText = If(UBound(timeParts) > 0, timeParts.GetValue(1), "")
                amPm = "AM"

                Start_minutes = Val(minuteText)
                split_inx = Start_minutes
                If Start_minutes < 15 Then
                    quarter = 0
                ElseIf Start_minutes < 30 AndAlso Start_minutes >= 15 Then
                    quarter = 1
                ElseIf Start_minutes < 45 AndAlso Start_minutes >= 30 Then
                    quarter = 2
                ElseIf Start_minutes < 60 AndAlso Start_minutes >= 45 Then
                    quarter = 3
                End If
                _TBoxSel_indx = start + quarter
            ElseIf TextBox11.Text = "" Then
            ElseIf TextBox11.Text.ToString.Contains("PM") Then
                start = Val(TextBox11.Text)
                If start = 12 Then
                    start = 48
                Else
                    start = start * 4 + 48
                End If
                timeParts = Split(TextBox11.Text, ":")
                Hour = Val(timeParts.GetValue(0))
                minuteText = If(UBound(timeParts) > 0, timeParts.GetValue(1), "")
                amPm = "PM"

                Start_minutes = Val(minuteText)
                split_inx = Start_minutes
                If Start_minutes < 15 Then
                    quarter = 0
                ElseIf Start_minutes < 30 AndAlso Start_minutes >= 15 Then
                    quarter = 1
                ElseIf Start_minutes < 45 AndAlso Start_minutes >= 30 Then
                    quarter = 2
                ElseIf Start_minutes < 60 AndAlso Start_minutes >= 45 Then
                    quarter = 3
                End If
                _TBoxSel_indx = start + quarter
            Else
            End If
        Else
            ' An unrecognised day name leaves both slot fields untouched and skips the duration
            ' step.
            Exit Sub
        End If


        ' From here the work is the same for every day. The duration is treated as minutes and
        ' added to the offset of the start inside its quarter slot.
        minutes = 0
        ' For a Double, Nothing is 0. A zero, empty or non-numeric duration therefore takes the
        ' Else path.
        If Not duration = Nothing Then
            ' Offset of the start minute inside its quarter, which equals split_inx mod 15. For
            ' example, 9:20 gives 5 and 2:45 gives 0.
            If split_inx < 15 Then
                minutes = split_inx
            ElseIf split_inx < 30 AndAlso split_inx >= 15 Then
                minutes = split_inx - 15
            ElseIf split_inx < 45 AndAlso split_inx >= 30 Then
                minutes = split_inx - 30
            ElseIf split_inx < 60 AndAlso split_inx >= 45 Then
                minutes = split_inx - 45
            End If
            Dim quotient As Integer
            Dim remainder1 As Integer
            ' Integer division gives the number of whole quarters from the start of the first slot
            ' to the end time.
            quotient = Fix((duration + minutes) \ 15)
            ' The part of a quarter left over past those whole quarters. It is 0 when the end
            ' falls exactly on a slot boundary.
            remainder1 = duration + minutes - quotient * 15
            ' An end on a boundary does not occupy the next slot, so one is subtracted. Example:
            ' 2:45 PM for 30 minutes gives (30 + 0) \ 15 = 2 with remainder 0, so the range is
            ' slot 59 to slot 60.
            If remainder1 = 0 Then
                _TBoxCurr_indx = _TBoxSel_indx + quotient - 1
            Else
                ' A partial quarter still occupies the slot it reaches. Example: 9:20 AM for 25
                ' minutes gives (25 + 5) \ 15 = 2 with remainder 0, so the range is 37 to 38. For
                ' 30 minutes, 35 \ 15 = 2 with remainder 5, so the range is 37 to 39.
                _TBoxCurr_indx = _TBoxSel_indx + quotient

            End If
        Else
            ' Without a duration, the range is only the start slot.
            _TBoxCurr_indx = _TBoxSel_indx

        End If


    End Sub
End Class
