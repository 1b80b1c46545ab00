' Turns an appointment typed for the weekday named in TextBox19 into a run of rows in
' DataGridView1 and marks those rows with the person in the current row of Form1's DataGridView10.
' Each weekday has its own duration box, start-time box and three radio buttons, and each branch
' runs the same steps on them. The duration text is normalized, and the start and duration are
' copied to TextBox21 and TextBox22. The start time becomes a quarter-hour index from midnight,
' stored in min_total. Adding the duration gives the last covered index, stored in dur_total, and
' both fields are then used directly as grid row numbers.
Partial Public Class Dialog1
    Inherits System.Windows.Forms.Form

    ' First and last grid rows of a typed appointment, and the flag raised before they are marked.
    Private min_total, dur_total, tbleave As Integer

    ''' <summary>
    ''' Takes no parameters. It reads only the form's text boxes and writes to the fields,
    ''' TextBox21/22, the radio buttons and DataGridView1. It returns early without touching the
    ''' grid when TextBox19 names no weekday or that day's duration or start box is empty.
    ''' </summary>
    Private Sub _TotalGraphLines()

        Dim remain As Integer
        ' Starts at 0 so that a skipped branch leaves the later zero check false and nothing is
        ' marked.
        Dim treat_dur As Double = 0
        Dim VarTot As Integer
        Dim fifteen As Integer
        Dim starthr As Integer = 0
        Dim StartTimeMin As Integer = 0
        Dim FlextimeHour As Integer
        Dim FlextimeMin As String
        Dim FlextimeAMPM As String
        ' These two offsets start at 0 on every call, so a minute figure outside 0–59 matches no
        ' range below and adds nothing.
        Dim StartTimeMinAdd As Integer
        Dim StartTimeMinAddPM As Integer

        ' ** Dont allow this function unless there is a Listbox of Monday, CallTime (Appointment Start Time), Apt Dur,13,
        ' and Full Name and also treatment time and treatment note***.


        ' **** TOTAL APPOINTMENT DURATION, STARTTIME, ELAPSED TIME AND GENERAL ORGANIZATION OF THE DATA ***
        ' *** COLUMN WIDTH for Ther 1, Ther 2 and May Be Busy is Number from 34 to 255 WIDTH  
        ' F1 helped when Column Number Selected ***
        '****************************************************************

        If TextBox19.Text = "Monday" And TextBox12.Text <> "" And TextBox1.Text <> "" Then

            ' Val reads only the leading number, so "30", "30min" and "30min " all give 30. Text
            ' with no leading digits gives 0, which later skips the grid marking.
            treat_dur = Val(TextBox12.Text)
            GroupBox8.Show()
            ' Rewrites the box as the number followed by "min ", so 45 becomes "45min ". Running
            ' the method again on that text yields the same 45, so repeated calls leave it stable.
            TextBox12.Text = treat_dur & "min "


            ' Any start text without "PM" is read as a morning time, including text that carries
            ' neither AM nor PM.
            If TextBox1.Text <> "" And InStr(TextBox1.Text, "PM") = 0 Then

                ' Val stops at the colon, so "9:30 AM" gives 9 here; the minutes are taken from
                ' the split below.
                starthr = Val(TextBox1.Text) 'Response is Number Of Hours From 12 AM

                ' *** START TIME CONVERTED INTO MINUTES ***

                If starthr = 12 Then
                    ' 12 AM is hour zero, so a start at 12:xx AM falls in the first four indexes.
                    StartTimeMin = 0
                Else
                    ' Four quarter-hour slots per hour, so 9 AM starts at index 36.
                    StartTimeMin = starthr * 4
                End If

                ' Copies the raw start text and the reformatted duration into the summary boxes;
                ' this does not depend on the index computed next.
                TextBox21.Text = TextBox1.Text
                TextBox22.Text = TextBox12.Text

                ' The start text must contain a colon; without one, GetValue(1) raises an
                ' IndexOutOfRangeException. The hour piece is converted to Integer on assignment,
                ' so a non-numeric hour raises an InvalidCastException.
                Dim FlextimeArr As Array = Split(TextBox1.Text, ":")
                FlextimeHour = FlextimeArr.GetValue(0)
                FlextimeMin = FlextimeArr.GetValue(1)
                FlextimeAMPM = "AM"
                ' split_inx holds the minute figure and is read again after the day branches to
                ' find the offset inside the quarter. Val of "30 AM" yields 30.
                split_inx = Val(FlextimeMin)


                ' Maps the minute to its quarter within the hour: 0–14 gives 0, 15–29 gives 1,
                ' 30–44 gives 2 and 45–59 gives 3.
                If split_inx < 15 Then
                    StartTimeMinAdd = 0
                ElseIf split_inx < 30 And split_inx >= 15 Then
                    StartTimeMinAdd = 1
                ElseIf split_inx < 45 And split_inx >= 30 Then
                    StartTimeMinAdd = 2
                ElseIf split_inx < 60 And split_inx >= 45 Then
                    StartTimeMinAdd = 3
                End If

                ' Quarter-hour index from midnight; "9:30 AM" gives 36 + 2 = 38.
                min_total = StartTimeMin + StartTimeMinAdd

            ElseIf TextBox1.Text <> "" And InStr(TextBox1.Text, "AM") = 0 Then

                ' Reached only when the text contains "PM" but not "AM".
                starthr = Val(TextBox1.Text) 'Response is Number Of Hours From 12 AM

                ' *** START TIME CONVERTED INTO MINUTES ***

                If starthr = 12 Then
                    ' 12 PM is noon, index 48, the first afternoon quarter.
                    StartTimeMin = 48
                Else
                    ' Afternoon hours are shifted by 48 quarters, that is twelve hours. "2:15 PM"
                    ' gives 8 + 48 = 56 before the minute offset is added.
                    StartTimeMin = (starthr * 4) + 48
                End If

                TextBox21.Text = TextBox1.Text
                TextBox22.Text = TextBox12.Text

                Dim FlextimeArr As Array = Split(TextBox1.Text, ":")
                FlextimeHour = FlextimeArr.GetValue(0)
                FlextimeMin = FlextimeArr.GetValue(1)
                FlextimeAMPM = "PM"
                split_inx = Val(FlextimeMin)

                If split_inx < 15 Then
                    StartTimeMinAddPM = 0
                ElseIf split_inx < 30 And split_inx >= 15 Then
                    StartTimeMinAddPM = 1
                ElseIf split_inx < 45 And split_inx >= 30 Then
                    StartTimeMinAddPM = 2
                ElseIf split_inx < 60 And split_inx >= 45 Then
                    StartTimeMinAddPM = 3
                End If

                ' "2:15 PM" ends as 56 + 1 = 57.
                min_total = StartTimeMin + StartTimeMinAddPM

            Else

                ' Reached only when the start text contains both "AM" and "PM". Here min_total and
                ' split_inx keep whatever they held before this call, and the marking below uses
                ' those values.
                TextBox21.Text = "" 'Erase start_time of Selected Appointment
                TextBox22.Text = TextBox12.Text 'May Be Busy Which Possibly Can Accommodate Longer Duration Than 30 Minutes
            End If

            ' Tests the reformatted text by substring, in this order. "30min " picks RadioButton1,
            ' and so does "130min " because it contains "30". "90min " matches none.
            If TextBox12.Text.ToString.Contains("30") Then
                RadioButton1.Checked = True
            ElseIf TextBox12.Text.ToString.Contains("45") Then
                RadioButton2.Checked = True
            ElseIf TextBox12.Text.ToString.Contains("60") Then
                RadioButton3.Checked = True
            Else
                ' With no match, all three choices are cleared so none stays selected from an
                ' earlier call.
                RadioButton1.Checked = False
                RadioButton2.Checked = False
                RadioButton3.Checked = False

            End If

        ElseIf TextBox19.Text = "Tuesday" And TextBox13.Text <> "" And TextBox6.Text <> "" Then

            '***** TREATMENT 1 *****


            treat_dur = Val(TextBox13.Text)
            ' Same steps as the Monday branch, with TextBox13 as the duration, TextBox6 as the
            ' start time and RadioButton4–6 as the duration choices.
            GroupBox8.Show()
            TextBox13.Text = treat_dur & "min "

            If TextBox6.Text <> "" And InStr(TextBox6.Text, "PM") = 0 Then


                starthr = Val(TextBox6.Text) 'Response is Number Of Hours From 12 AM

                ' *** START TIME CONVERTED INTO MINUTES ***

                If starthr = 12 Then
                    StartTimeMin = 0
                Else
                    StartTimeMin = starthr * 4
                End If

                TextBox21.Text = TextBox6.Text
                TextBox22.Text = TextBox13.Text

                ' As on Monday, a start text without a colon fails at GetValue(1).
                Dim FlextimeArr As Array = Split(TextBox6.Text, ":")
                FlextimeHour = FlextimeArr.GetValue(0)
                FlextimeMin = FlextimeArr.GetValue(1)
                FlextimeAMPM = "AM"
                split_inx = Val(FlextimeMin)


                If split_inx < 15 Then
                    StartTimeMinAdd = 0
                ElseIf split_inx < 30 And split_inx >= 15 Then
                    StartTimeMinAdd = 1
                ElseIf split_inx < 45 And split_inx >= 30 Then
                    StartTimeMinAdd = 2
                ElseIf split_inx < 60 And split_inx >= 45 Then
                    StartTimeMinAdd = 3
                End If

                ' "10:45 AM" gives 40 + 3 = 43.
                min_total = StartTimeMin + StartTimeMinAdd

            ElseIf TextBox6.Text <> "" And InStr(TextBox6.Text, "AM") = 0 Then

                starthr = Val(TextBox6.Text) 'Response is Number Of Hours From 12 AM

                ' *** START TIME CONVERTED INTO MINUTES ***

                If starthr = 12 Then
                    StartTimeMin = 48
                Else
                    ' "1:00 PM" gives 4 + 48 = 52.
                    StartTimeMin = (starthr * 4) + 48
                End If

                TextBox21.Text = TextBox6.Text
                TextBox22.Text = TextBox13.Text

                Dim FlextimeArr As Array = Split(TextBox6.Text, ":")
                FlextimeHour = FlextimeArr.GetValue(0)
                FlextimeMin = FlextimeArr.GetValue(1)
                FlextimeAMPM = "PM"
                split_inx = Val(FlextimeMin)


                If split_inx < 15 Then
                    StartTimeMinAddPM = 0
                ElseIf split_inx < 30 And split_inx >= 15 Then
                    StartTimeMinAddPM = 1
                ElseIf split_inx < 45 And split_inx >= 30 Then
                    StartTimeMinAddPM = 2
                ElseIf split_inx < 60 And split_inx >= 45 Then
                    StartTimeMinAddPM = 3
                End If

                min_total = StartTimeMin + StartTimeMinAddPM

            Else

                ' Both markers present: min_total is left unchanged for the marking below.
                TextBox21.Text = "" 'Erase start_time of Selected Appointment
                TextBox22.Text = TextBox13.Text 'May Be Busy Which Possibly Can Accommodate Longer Duration Than 30 Minutes

            End If

            ' Same substring order as Monday; "45min " reaches the second test and checks
            ' RadioButton5.
            If TextBox13.Text.ToString.Contains("30") Then
                RadioButton4.Checked = True
            ElseIf TextBox13.Text.ToString.Contains("45") Then
                RadioButton5.Checked = True
            ElseIf TextBox13.Text.ToString.Contains("60") Then
                RadioButton6.Checked = True
            Else
                RadioButton4.Checked = False
                RadioButton5.Checked = False
                RadioButton6.Checked = False

            End If

        ElseIf TextBox19.Text = "Wednesday" And TextBox14.Text <> "" And TextBox7.Text <> "" Then

            ' Wednesday uses TextBox14 for the duration, TextBox7 for the start and
            ' RadioButton7–9.
            treat_dur = Val(TextBox14.Text)
            GroupBox8.Show()
            TextBox14.Text = treat_dur & "min "

            If TextBox7.Text <> "" And InStr(TextBox7.Text, "PM") = 0 Then

                starthr = Val(TextBox7.Text) 'Response is Number Of Hours From 12 AM

                ' *** START TIME CONVERTED INTO MINUTES ***

                If starthr = 12 Then
                    StartTimeMin = 0
                Else
                    StartTimeMin = starthr * 4
                End If

                TextBox21.Text = TextBox7.Text
                TextBox22.Text = TextBox14.Text

                Dim FlextimeArr As Array = Split(TextBox7.Text, ":")
                FlextimeHour = FlextimeArr.GetValue(0)
                FlextimeMin = FlextimeArr.GetValue(1)
                FlextimeAMPM = "AM"
                split_inx = Val(FlextimeMin)


                If split_inx < 15 Then
                    StartTimeMinAdd = 0
                ElseIf split_inx < 30 And split_inx >= 15 Then
                    StartTimeMinAdd = 1
                ElseIf split_inx < 45 And split_inx >= 30 Then
                    StartTimeMinAdd = 2
                ElseIf split_inx < 60 And split_inx >= 45 Then
                    StartTimeMinAdd = 3
                End If

                ' "12:20 AM" gives 0 + 1 = 1, since 12 AM counts as hour zero.
                min_total = StartTimeMin + StartTimeMinAdd

            ElseIf TextBox7.Text <> "" And InStr(TextBox7.Text, "AM") = 0 Then

                starthr = Val(TextBox7.Text) 'Response is Number Of Hours From 12 AM

                ' *** START TIME CONVERTED INTO MINUTES ***

                If starthr = 12 Then
                    StartTimeMin = 48
                Else
                    StartTimeMin = (starthr * 4) + 48
                End If

                TextBox21.Text = TextBox7.Text
                TextBox22.Text = TextBox14.Text

                Dim FlextimeArr As Array = Split(TextBox7.Text, ":")
                FlextimeHour = FlextimeArr.GetValue(0)
                FlextimeMin = FlextimeArr.GetValue(1)
                FlextimeAMPM = "PM"
                split_inx = Val(FlextimeMin)

                If split_inx < 15 Then
                    StartTimeMinAddPM = 0
                ElseIf split_inx < 30 And split_inx >= 15 Then
                    StartTimeMinAddPM = 1
                ElseIf split_inx < 45 And split_inx >= 30 Then
                    StartTimeMinAddPM = 2
                ElseIf split_inx < 60 And split_inx >= 45 Then
                    StartTimeMinAddPM = 3
                End If

                ' "12:50 PM" gives 48 + 3 = 51.
                min_total = StartTimeMin + StartTimeMinAddPM

            Else

                TextBox21.Text = "" 'Erase start_time of Selected Appointment
                TextBox22.Text = TextBox14.Text 'May Be Busy Which Possibly Can Accommodate Longer Duration Than 30 Minutes


            End If

            ' "60min " reaches the third test and checks RadioButton9.
            If TextBox14.Text.ToString.Contains("30") Then
                RadioButton7.Checked = True
            ElseIf TextBox14.Text.ToString.Contains("45") Then
                RadioButton8.Checked = True
            ElseIf TextBox14.Text.ToString.Contains("60") Then
                RadioButton9.Checked = True
            Else
                RadioButton7.Checked = False
                RadioButton8.Checked = False
                RadioButton9.Checked = False

            End If

        ElseIf TextBox19.Text = "Thursday" And TextBox15.Text <> "" And TextBox8.Text <> "" Then

            ' Thursday uses TextBox15 for the duration, TextBox8 for the start and
            ' RadioButton10–12.
            treat_dur = Val(TextBox15.Text)
            GroupBox8.Show()
            TextBox15.Text = treat_dur & "min "

            If TextBox8.Text <> "" And InStr(TextBox8.Text, "PM") = 0 Then

                starthr = Val(TextBox8.Text) 'Response is Number Of Hours From 12 AM

                ' *** START TIME CONVERTED INTO MINUTES ***

                If starthr = 12 Then
                    StartTimeMin = 0
                Else
                    StartTimeMin = starthr * 4
                End If

                TextBox21.Text = TextBox8.Text
                TextBox22.Text = TextBox15.Text

                Dim FlextimeArr As Array = Split(TextBox8.Text, ":")
                FlextimeHour = FlextimeArr.GetValue(0)
                FlextimeMin = FlextimeArr.GetValue(1)
                FlextimeAMPM = "AM"
                split_inx = Val(FlextimeMin)


                If split_inx < 15 Then
                    StartTimeMinAdd = 0
                ElseIf split_inx < 30 And split_inx >= 15 Then
                    StartTimeMinAdd = 1
                ElseIf split_inx < 45 And split_inx >= 30 Then
                    StartTimeMinAdd = 2
                ElseIf split_inx < 60 And split_inx >= 45 Then
                    StartTimeMinAdd = 3
                End If

                min_total = StartTimeMin + StartTimeMinAdd

            ElseIf TextBox8.Text <> "" And InStr(TextBox8.Text, "AM") = 0 Then

                starthr = Val(TextBox8.Text) 'Response is Number Of Hours From 12 AM

                ' *** START TIME CONVERTED INTO MINUTES ***

                If starthr = 12 Then
                    StartTimeMin = 48
                Else
                    StartTimeMin = (starthr * 4) + 48
                End If


                ' In this afternoon branch, the summary boxes are filled after the index is
                ' computed rather than before; the values written are the same either way.
                Dim FlextimeArr As Array = Split(TextBox8.Text, ":")
                FlextimeHour = FlextimeArr.GetValue(0)
                FlextimeMin = FlextimeArr.GetValue(1)
                FlextimeAMPM = "PM"
                split_inx = Val(FlextimeMin)


                If split_inx < 15 Then
                    StartTimeMinAddPM = 0
                ElseIf split_inx < 30 And split_inx >= 15 Then
                    StartTimeMinAddPM = 1
                ElseIf split_inx < 45 And split_inx >= 30 Then
                    StartTimeMinAddPM = 2
                ElseIf split_inx < 60 And split_inx >= 45 Then
                    StartTimeMinAddPM = 3
                End If

                min_total = StartTimeMin + StartTimeMinAddPM

                ' TextBox15 already holds the reformatted duration here, so TextBox22 shows the
                ' "min " form.
                TextBox21.Text = TextBox8.Text
                TextBox22.Text = TextBox15.Text


            Else

                TextBox21.Text = "" 'Erase start_time of Selected Appointment
                ' As in the other days, the duration is still copied when the start time is not
                ' used.
                TextBox22.Text = TextBox15.Text 'May Be Busy Which Possibly Can Accommodate Longer Duration Than 30 Minutes

            End If

            If TextBox15.Text.ToString.Contains("30") Then
                RadioButton10.Checked = True
            ElseIf TextBox15.Text.ToString.Contains("45") Then
                RadioButton11.Checked = True
            ElseIf TextBox15.Text.ToString.Contains("60") Then
                RadioButton12.Checked = True
            Else
                RadioButton10.Checked = False
                RadioButton11.Checked = False
                RadioButton12.Checked = False

            End If

        ElseIf TextBox19.Text = "Friday" And TextBox16.Text <> "" And TextBox9.Text <> "" Then

            ' Friday uses TextBox16 for the duration, TextBox9 for the start and RadioButton13–15.
            treat_dur = Val(TextBox16.Text)
            GroupBox8.Show()
            TextBox16.Text = treat_dur & "min "

            If TextBox9.Text <> "" And InStr(TextBox9.Text, "PM") = 0 Then

                starthr = Val(TextBox9.Text) 'Response is Number Of Hours From 12 AM

                ' *** START TIME CONVERTED INTO MINUTES ***

                If starthr = 12 Then
                    StartTimeMin = 0
                Else
                    StartTimeMin = starthr * 4
                End If

                TextBox21.Text = TextBox9.Text
                TextBox22.Text = TextBox16.Text

                Dim FlextimeArr As Array = Split(TextBox9.Text, ":")
                FlextimeHour = FlextimeArr.GetValue(0)
                FlextimeMin = FlextimeArr.GetValue(1)
                FlextimeAMPM = "AM"
                split_inx = Val(FlextimeMin)


                If split_inx < 15 Then
                    StartTimeMinAdd = 0
                ElseIf split_inx < 30 And split_inx >= 15 Then
                    StartTimeMinAdd = 1
                ElseIf split_inx < 45 And split_inx >= 30 Then
                    StartTimeMinAdd = 2
                ElseIf split_inx < 60 And split_inx >= 45 Then
                    StartTimeMinAdd = 3
                End If

                ' "11:59 AM" gives 44 + 3 = 47, the last morning index before noon's 48.
                min_total = StartTimeMin + StartTimeMinAdd

            ElseIf TextBox9.Text <> "" And InStr(TextBox9.Text, "AM") = 0 Then

                starthr = Val(TextBox9.Text) 'Response is Number Of Hours From 12 AM

                ' *** START TIME CONVERTED INTO MINUTES ***

                If starthr = 12 Then
                    StartTimeMin = 48
                Else
                    StartTimeMin = (starthr * 4) + 48
                End If

                TextBox21.Text = TextBox9.Text
                TextBox22.Text = TextBox16.Text

                Dim FlextimeArr As Array = Split(TextBox9.Text, ":")
                FlextimeHour = FlextimeArr.GetValue(0)
                FlextimeMin = FlextimeArr.GetValue(1)
                FlextimeAMPM = "PM"
                split_inx = Val(FlextimeMin)


                If split_inx < 15 Then
                    StartTimeMinAddPM = 0
                ElseIf split_inx < 30 And split_inx >= 15 Then
                    StartTimeMinAddPM = 1
                ElseIf split_inx < 45 And split_inx >= 30 Then
                    StartTimeMinAddPM = 2
                ElseIf split_inx < 60 And split_inx >= 45 Then
                    StartTimeMinAddPM = 3
                End If

                min_total = StartTimeMin + StartTimeMinAddPM

            Else

                TextBox21.Text = "" 'Erase start_time of Selected Appointment
                TextBox22.Text = TextBox16.Text 'May Be Busy Which Possibly Can Accommodate Longer Duration Than 30 Minutes

            End If

            If TextBox16.Text.ToString.Contains("30") Then
                RadioButton13.Checked = True
            ElseIf TextBox16.Text.ToString.Contains("45") Then
                RadioButton14.Checked = True
            ElseIf TextBox16.Text.ToString.Contains("60") Then
                RadioButton15.Checked = True
            Else
                RadioButton13.Checked = False
                RadioButton14.Checked = False
                RadioButton15.Checked = False

            End If

        ElseIf TextBox19.Text = "Saturday" And TextBox17.Text <> "" And TextBox10.Text <> "" Then

            ' Saturday uses TextBox17 for the duration, TextBox10 for the start and
            ' RadioButton16–18.
            treat_dur = Val(TextBox17.Text)
            GroupBox8.Show()
            TextBox17.Text = treat_dur & "min "

            If TextBox10.Text <> "" And InStr(TextBox10.Text, "PM") = 0 Then

                starthr = Val(TextBox10.Text) 'Response is Number Of Hours From 12 AM

                ' *** START TIME CONVERTED INTO MINUTES ***

                If starthr = 12 Then
                    StartTimeMin = 0
                Else
                    StartTimeMin = starthr * 4
                End If

                TextBox21.Text = TextBox10.Text
                TextBox22.Text = TextBox17.Text

                Dim FlextimeArr As Array = Split(TextBox10.Text, ":")
                FlextimeHour = FlextimeArr.GetValue(0)
                FlextimeMin = FlextimeArr.GetValue(1)
                FlextimeAMPM = "AM"
                split_inx = Val(FlextimeMin)


                If split_inx < 15 Then
                    StartTimeMinAdd = 0
                ElseIf split_inx < 30 And split_inx >= 15 Then
                    StartTimeMinAdd = 1
                ElseIf split_inx < 45 And split_inx >= 30 Then
                    StartTimeMinAdd = 2
                ElseIf split_inx < 60 And split_inx >= 45 Then
                    StartTimeMinAdd = 3
                End If

                min_total = StartTimeMin + StartTimeMinAdd

            ElseIf TextBox10.Text <> "" And InStr(TextBox10.Text, "AM") = 0 Then

                starthr = Val(TextBox10.Text) 'Response is Number Of Hours From 12 AM

                ' *** START TIME CONVERTED INTO MINUTES ***

                If starthr = 12 Then
                    StartTimeMin = 48
                Else
                    StartTimeMin = (starthr * 4) + 48
                End If

                TextBox21.Text = TextBox10.Text
                TextBox22.Text = TextBox17.Text

                Dim FlextimeArr As Array = Split(TextBox10.Text, ":")
                FlextimeHour = FlextimeArr.GetValue(0)
                FlextimeMin = FlextimeArr.GetValue(1)
                FlextimeAMPM = "PM"
                split_inx = Val(FlextimeMin)

                If split_inx < 15 Then
                    StartTimeMinAddPM = 0
                ElseIf split_inx < 30 And split_inx >= 15 Then
                    StartTimeMinAddPM = 1
                ElseIf split_inx < 45 And split_inx >= 30 Then
                    StartTimeMinAddPM = 2
                ElseIf split_inx < 60 And split_inx >= 45 Then
                    StartTimeMinAddPM = 3
                End If

                ' "3:30 PM" gives 12 + 48 + 2 = 62.
                min_total = StartTimeMin + StartTimeMinAddPM


            Else

                TextBox21.Text = "" 'Erase start_time of Selected Appointment
                TextBox22.Text = TextBox17.Text 'May Be Busy Which Possibly Can Accommodate Longer Duration Than 30 Minutes


            End If

            If TextBox17.Text.ToString.Contains("30") Then
                RadioButton16.Checked = True
            ElseIf TextBox17.Text.ToString.Contains("45") Then
                RadioButton17.Checked = True
            ElseIf TextBox17.Text.ToString.Contains("60") Then
                RadioButton18.Checked = True
            Else
                RadioButton16.Checked = False
                RadioButton17.Checked = False
                RadioButton18.Checked = False

            End If

        ElseIf TextBox19.Text = "Sunday" And TextBox18.Text <> "" And TextBox11.Text <> "" Then

            ' Sunday uses TextBox18 for the duration, TextBox11 for the start and
            ' RadioButton19–21.
            treat_dur = Val(TextBox18.Text)
            GroupBox8.Show()
            TextBox18.Text = treat_dur & "min "

            If TextBox11.Text <> "" And InStr(TextBox11.Text, "PM") = 0 Then

                starthr = Val(TextBox11.Text) 'Response is Number Of Hours From 12 AM

                ' *** START TIME CONVERTED INTO MINUTES ***

                If starthr = 12 Then
                    StartTimeMin = 0
                Else
                    StartTimeMin = starthr * 4
                End If

                TextBox21.Text = TextBox11.Text
                TextBox22.Text = TextBox18.Text

                Dim FlextimeArr As Array = Split(TextBox11.Text, ":")
                FlextimeHour = FlextimeArr.GetValue(0)
                FlextimeMin = FlextimeArr.GetValue(1)
                FlextimeAMPM = "AM"
                split_inx = Val(FlextimeMin)


                If split_inx < 15 Then
                    StartTimeMinAdd = 0
                ElseIf split_inx < 30 And split_inx >= 15 Then
                    StartTimeMinAdd = 1
                ElseIf split_inx < 45 And split_inx >= 30 Then
                    StartTimeMinAdd = 2
                ElseIf split_inx < 60 And split_inx >= 45 Then
                    StartTimeMinAdd = 3
                End If

                min_total = StartTimeMin + StartTimeMinAdd

            ElseIf TextBox11.Text <> "" And InStr(TextBox11.Text, "AM") = 0 Then

                starthr = Val(TextBox11.Text) 'Response is Number Of Hours From 12 AM

                ' *** START TIME CONVERTED INTO MINUTES ***

                If starthr = 12 Then
                    StartTimeMin = 48
                Else
                    StartTimeMin = (starthr * 4) + 48
                End If

                TextBox21.Text = TextBox11.Text
                TextBox22.Text = TextBox18.Text

                Dim FlextimeArr As Array = Split(TextBox11.Text, ":")
                FlextimeHour = FlextimeArr.GetValue(0)
                FlextimeMin = FlextimeArr.GetValue(1)
                FlextimeAMPM = "PM"
                split_inx = Val(FlextimeMin)


                If split_inx < 15 Then
                    StartTimeMinAddPM = 0
                ElseIf split_inx < 30 And split_inx >= 15 Then
                    StartTimeMinAddPM = 1
                ElseIf split_inx < 45 And split_inx >= 30 Then
                    StartTimeMinAddPM = 2
                ElseIf split_inx < 60 And split_inx >= 45 Then
                    StartTimeMinAddPM = 3
                End If

                ' "5:05 PM" gives 20 + 48 + 0 = 68.
                min_total = StartTimeMin + StartTimeMinAddPM

            Else

                TextBox21.Text = "" 'Erase start_time of Selected Appointment
                TextBox22.Text = TextBox18.Text 'May Be Busy Which Possibly Can Accommodate Longer Duration Than 30 Minutes


            End If

            If TextBox18.Text.ToString.Contains("30") Then
                RadioButton19.Checked = True
            ElseIf TextBox18.Text.ToString.Contains("45") Then
                RadioButton20.Checked = True
            ElseIf TextBox18.Text.ToString.Contains("60") Then
                RadioButton21.Checked = True
            Else
                RadioButton19.Checked = False
                RadioButton20.Checked = False
                RadioButton21.Checked = False

            End If

        Else
            ' Leaves min_total, dur_total, tbleave, the grid and the summary boxes as they were.
            Exit Sub

        End If

        '*** END OF CODE READING THE APPOINTMENT START TIME IN MINUTES CONTAIN ONLY A REQUIRED AMOUNT 
        '    OF APPT STARTTIME DATA WHICH HAVE BEEN ENTERED ***
        '*****************************************************************************************************************

        fifteen = 0

        ' A Double compared with Nothing is compared with 0. A zero or non-numeric duration
        ' therefore skips the marking, while the boxes and radio buttons set above stay updated.
        If treat_dur <> Nothing Then
            ' fifteen is the number of minutes past the start of the quarter, which is the minute
            ' figure modulo 15: 9:10 and 9:40 both give 10.
            If split_inx < 15 Then
                fifteen = split_inx
            ElseIf split_inx < 30 And split_inx >= 15 Then
                fifteen = split_inx - 15
            ElseIf split_inx < 45 And split_inx >= 30 Then
                fifteen = split_inx - 30
            ElseIf split_inx < 60 And split_inx >= 45 Then
                fifteen = split_inx - 45
            End If

            ' Counts the whole quarters covered from the start of the first quarter row. With
            ' Double operands, the \ operator converts them to Long before dividing, so Fix has
            ' nothing left to truncate. For 9:10 with 30 minutes, (30 + 10) \ 15 = 2.
            VarTot = Fix((treat_dur + fifteen) \ 15)
            ' Minutes that spill into one more quarter; in the same example this is 40 − 30 = 10.
            remain = treat_dur + fifteen - (VarTot * 15)
            ' With no leftover, the appointment ends exactly on a quarter boundary. So 9:00 for 30
            ' minutes gives 36 + 2 − 1 = 37, marking rows 36–37. With a leftover, 9:10 for 30
            ' minutes gives 36 + 2 = 38, marking rows 36–38, because the visit runs until 9:40.
            If remain = 0 Then
                dur_total = min_total + VarTot - 1
            Else
                dur_total = min_total + VarTot

            End If

            ' Focus moves to the grid before the flag is raised and before any row is written.
            DataGridView1.Focus()
            tbleave = 1
            ' An empty grid skips the marking, though focus has already moved and tbleave is
            ' already 1.
            If DataGridView1.RowCount <> 0 Then


                ' Both ends are inclusive, and min_total is used directly as a row index. Every
                ' index up to dur_total must be below RowCount. A larger one raises
                ' ArgumentOutOfRangeException partway through the loop, and the rows already
                ' written stay marked.
                For j As Integer = min_total To dur_total

                DataGridView1.Rows(j).Cells(1).Value = "Selected by:"
                ' Uses the default Form1 instance, whose DataGridView10 must have a current row;
                ' otherwise the access fails with a NullReferenceException. The label is cell 1, a
                ' space, then cell 0 of that row.
                DataGridView1.Rows(j).Cells(2).Value = Form1.DataGridView10.CurrentRow.Cells(1).Value & " " & Form1.DataGridView10.CurrentRow.Cells(0).Value
                ' Each row is added to the selection; rows selected by an earlier call are not
                ' cleared here.
                DataGridView1.Rows(j).Selected = True
                ' Scrolls so the first marked row is at the top; the same index is assigned on
                ' every pass of the loop.
                DataGridView1.FirstDisplayedScrollingRowIndex = min_total
                Next
            Else
            End If

        Else
        End If

    End Sub


End Class
