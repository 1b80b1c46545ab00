' Fills the schedule controls of Dialog1 from the current row of Form1.DataGridView10, whose
' columns 3, 4 and 5 hold a day string, a time string and a duration string. _LoadStudentDays
' copies those cells into the shared strday, strtime and strdur fields. It then checks the seven
' days in fixed order from Monday to Sunday. For each day whose three-letter abbreviation occurs
' in the day string, it ticks that day's check box, fills its time and duration text boxes and
' picks a duration radio button. Times and durations are backslash-separated lists read left to
' right, so the n-th matched day gets the n-th segment, and the cursors t and r carry the read
' position from one day block to the next.
Partial Public Class Dialog1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Raw text of the current row's day cell (column 3). Being Shared, it is one value for the
    ''' type, so every Dialog1 instance sees what the latest load stored.
    ''' </summary>
    Public Shared strday As String
    ''' <summary>
    ''' Raw time cell text (column 4): either one value, or segments each followed by a backslash,
    ''' such as "10:00\14:00\", as the parsing below reads it.
    ''' </summary>
    Public Shared strtime As String
    ''' <summary>
    ''' Raw duration cell text (column 5), split at its own backslashes in step with strtime, so
    ''' segment n of each belongs to the same day.
    ''' </summary>
    Public Shared strdur As String

    ''' <summary>
    ''' Sunday's duration box. Each day has a duration text box, TextBox12 for Monday up to
    ''' TextBox18 for Sunday, plus three radio buttons that mark 30, 45 or 60; RadioButton19 to 21
    ''' belong to Sunday.
    ''' </summary>
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton21 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton20 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton19 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton18 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton17 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton16 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton15 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Time boxes are TextBox1 for Monday, then TextBox6 to TextBox11 for Tuesday to Sunday.
    ''' </summary>
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Day check boxes run in reverse: CheckBox14 is Monday, down to CheckBox8 for Sunday.
    ''' </summary>
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Receives the full name of the last matched day in Monday-to-Sunday order, so a day string
    ''' holding "Mon" and "Thu" leaves it as "Thursday".
    ''' </summary>
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Needs Form1.DataGridView10 to have a current row, and only reads from the grid. Controls of
    ''' days absent from the day string are not touched, so they keep whatever an earlier load or
    ''' the user put there.
    ''' </summary>
    Private Sub _LoadStudentDays()
        Dim timeEntry As String
        Dim lengthEntry As String
        Dim intx As Integer
        Dim inty As Integer
        ' z and intx hold the next backslash found after the cursors t and r; cellX and inty are
        ' reused in the Tuesday to Sunday blocks for the first backslash of each string.
        Dim z As Integer
        Dim r As Integer
        ' t and r are the 1-based positions of the last backslash consumed in strtime and strdur.
        ' They stay 0 until some day takes a list segment, which is how later blocks tell a first
        ' segment from a following one.
        Dim t As Integer

        Dim cellX As Integer
        cellX = Form1.DataGridView10.CurrentCell.ColumnIndex

        ' Skips all filling only when all three cells are DBNull. If any one has a value, all
        ' three are read as strings, a DBNull one as "".
        If IsDBNull(Form1.DataGridView10.CurrentRow.Cells.Item(3).Value) = True AndAlso IsDBNull(Form1.DataGridView10.CurrentRow.Cells.Item(4).Value) = True AndAlso IsDBNull(Form1.DataGridView10.CurrentRow.Cells.Item(5).Value) = True Then

        Else
            '3 - day
            '4 - time
            '5 - duration

            strday = Form1.DataGridView10.CurrentRow.Cells.Item(3).Value.ToString
            strtime = Form1.DataGridView10.CurrentRow.Cells.Item(4).Value.ToString
            strdur = Form1.DataGridView10.CurrentRow.Cells.Item(5).Value.ToString

            ' Day matching is a substring test, and the day blocks are separate Ifs rather than
            ' ElseIf, so a day string such as "Mon Wed" fills both days in one call.
            If InStr(strday, "Mon") <> 0 Then
                CheckBox14.CheckState = CheckState.Checked

                ' First backslash of each string; these values also become the cursors that the
                ' later day blocks continue from.
                t = InStr(strtime, "\")
                r = InStr(strdur, "\")
                ' Without a backslash but with a time, Monday gets the whole time and duration,
                ' and t stays 0, so every later matched day also gets the whole strings. An empty
                ' time without a backslash fills nothing.
                If t = 0 And strtime <> "" Then
                    TextBox1.Text = strtime
                    TextBox12.Text = strdur
                Else
                    If t > 0 Then
                        ' With strtime "10:00\14:00\", t is 6, so Mid(strtime, 1, 5) gives
                        ' "10:00". The duration is cut at its own backslash r, not at t.
                        timeEntry = Mid(strtime, 1, t - 1)
                        lengthEntry = Mid(strdur, 1, r - 1)

                        TextBox1.Text = timeEntry
                        TextBox12.Text = lengthEntry
                    End If

                End If

                ' Substring test in order 30, 45, 60: "30" selects RadioButton1 and "45" selects
                ' RadioButton2, but "130" also counts as 30 because it contains "30". Any text
                ' matching none of the three clears all three buttons.
                If TextBox12.Text.ToString.Contains("30") Then
                    RadioButton1.Checked = True
                ElseIf TextBox12.Text.ToString.Contains("45") Then
                    RadioButton2.Checked = True
                ElseIf TextBox12.Text.ToString.Contains("60") Then
                    RadioButton3.Checked = True
                Else
                    RadioButton1.Checked = False
                    RadioButton2.Checked = False
                    RadioButton3.Checked = False

                End If

                TextBox19.Text = "Monday"
            End If

            If InStr(strday, "Tue") <> 0 Then
                CheckBox13.CheckState = CheckState.Checked

                ' First backslash of each string, used only when no earlier day has consumed a
                ' segment.
                cellX = InStr(strtime, "\")
                inty = InStr(strdur, "\")

                ' t = 0 means no earlier day took a segment. If the time also has no backslash,
                ' the whole strings are copied, as in the Monday block.
                If t = 0 And strtime <> "" And cellX = 0 Then
                    TextBox6.Text = strtime
                    TextBox13.Text = strdur
                Else
                    If t > 0 Then
                        ' Step past the last consumed backslash. Tracing Monday then Tuesday with
                        ' times "10:00\14:00\" and durations "30\45\": t goes from 6 to 7 and r
                        ' from 3 to 4. z becomes 12 and intx becomes 6, giving "14:00" and "45".
                        t = t + 1
                        r = r + 1
                        z = InStr(t, strtime, "\")
                        intx = InStr(r, strdur, "\")
                        timeEntry = Mid(strtime, t, z - t)
                        lengthEntry = Mid(strdur, r, intx - r)

                        TextBox6.Text = timeEntry
                        TextBox13.Text = lengthEntry
                        ' Move the cursors to the backslash that ends this segment, here 12 and 6,
                        ' so the next matched day reads the following segment.
                        t = z
                        r = intx

                    ElseIf t = 0 And cellX > 0 Then
                        ' Tuesday is the first matched day and the time is a list, so it takes the
                        ' first segment and sets the cursors just as the Monday block would.
                        t = cellX
                        r = inty
                        timeEntry = Mid(strtime, 1, t - 1)
                        lengthEntry = Mid(strdur, 1, r - 1)

                        TextBox6.Text = timeEntry
                        TextBox13.Text = lengthEntry
                    End If
                End If

                ' Same 30, 45, 60 substring choice as Monday, applied to Tuesday's duration and
                ' RadioButton4 to 6.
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

                TextBox19.Text = "Tuesday"

            End If

            ' Wednesday to Sunday repeat the Tuesday block with their own controls; only the
            ' cursor values t and r link one block to the next.
            If InStr(strday, "Wed") <> 0 Then
                CheckBox12.CheckState = CheckState.Checked

                cellX = InStr(strtime, "\")
                inty = InStr(strdur, "\")

                If t = 0 And strtime <> "" And cellX = 0 Then
                    TextBox7.Text = strtime
                    TextBox14.Text = strdur


                Else
                    If t > 0 Then
                        t = t + 1
                        r = r + 1
                        z = InStr(t, strtime, "\")
                        intx = InStr(r, strdur, "\")
                        timeEntry = Mid(strtime, t, z - t)
                        lengthEntry = Mid(strdur, r, intx - r)

                        TextBox7.Text = timeEntry
                        TextBox14.Text = lengthEntry
                        ' With Monday, Tuesday and Wednesday all matched, Wednesday reads the
                        ' third segment, and t and r end on the backslash after it.
                        t = z
                        r = intx

                    ElseIf t = 0 And cellX > 0 Then
                        t = cellX
                        r = inty
                        timeEntry = Mid(strtime, 1, t - 1)
                        lengthEntry = Mid(strdur, 1, r - 1)

                        TextBox7.Text = timeEntry
                        TextBox14.Text = lengthEntry
                    End If
                End If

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


                TextBox19.Text = "Wednesday"

            End If

            ' If Thursday is the first matched day and the time is a list, t is still 0, so the
            ' ElseIf branch gives Thursday the first segment, not the fourth.
            If InStr(strday, "Thu") <> 0 Then
                CheckBox11.CheckState = CheckState.Checked

                cellX = InStr(strtime, "\")
                inty = InStr(strdur, "\")

                If t = 0 And strtime <> "" And cellX = 0 Then
                    TextBox8.Text = strtime
                    TextBox15.Text = strdur


                Else
                    If t > 0 Then
                        t = t + 1
                        r = r + 1
                        z = InStr(t, strtime, "\")
                        intx = InStr(r, strdur, "\")
                        timeEntry = Mid(strtime, t, z - t)
                        lengthEntry = Mid(strdur, r, intx - r)

                        TextBox8.Text = timeEntry
                        TextBox15.Text = lengthEntry
                        t = z
                        r = intx

                    ElseIf t = 0 And cellX > 0 Then
                        t = cellX
                        r = inty
                        timeEntry = Mid(strtime, 1, t - 1)
                        lengthEntry = Mid(strdur, 1, r - 1)

                        TextBox8.Text = timeEntry
                        TextBox15.Text = lengthEntry
                    End If
                End If

                ' A Thursday duration of "45" selects RadioButton11; an empty duration box clears
                ' RadioButton10 to 12.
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


                TextBox19.Text = "Thursday"

            End If

            If InStr(strday, "Fri") <> 0 Then
                CheckBox10.CheckState = CheckState.Checked

                cellX = InStr(strtime, "\")
                inty = InStr(strdur, "\")

                ' When no earlier day took a segment and the time has no backslash, Friday copies
                ' the whole time and duration, the same values any earlier matched day received.
                If t = 0 And strtime <> "" And cellX = 0 Then
                    TextBox9.Text = strtime
                    TextBox16.Text = strdur


                Else
                    If t > 0 Then
                        t = t + 1
                        r = r + 1
                        z = InStr(t, strtime, "\")
                        intx = InStr(r, strdur, "\")
                        timeEntry = Mid(strtime, t, z - t)
                        lengthEntry = Mid(strdur, r, intx - r)

                        TextBox9.Text = timeEntry
                        TextBox16.Text = lengthEntry
                        ' After Friday, t and r point at the backslash ending Friday's segment,
                        ' ready for Saturday or Sunday.
                        t = z
                        r = intx

                    ElseIf t = 0 And cellX > 0 Then
                        t = cellX
                        r = inty
                        timeEntry = Mid(strtime, 1, t - 1)
                        lengthEntry = Mid(strdur, 1, r - 1)

                        TextBox9.Text = timeEntry
                        TextBox16.Text = lengthEntry
                    End If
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


                TextBox19.Text = "Friday"

            End If

            If InStr(strday, "Sat") <> 0 Then
                CheckBox9.CheckState = CheckState.Checked

                cellX = InStr(strtime, "\")
                inty = InStr(strdur, "\")

                ' Saturday uses TextBox10 for time, TextBox17 for duration and RadioButton16 to 18
                ' for the 30, 45 and 60 choice.
                If t = 0 And strtime <> "" And cellX = 0 Then
                    TextBox10.Text = strtime
                    TextBox17.Text = strdur


                Else
                    If t > 0 Then
                        t = t + 1
                        r = r + 1
                        z = InStr(t, strtime, "\")
                        intx = InStr(r, strdur, "\")
                        timeEntry = Mid(strtime, t, z - t)
                        lengthEntry = Mid(strdur, r, intx - r)

                        TextBox10.Text = timeEntry
                        TextBox17.Text = lengthEntry
                        t = z
                        r = intx

                    ElseIf t = 0 And cellX > 0 Then
                        t = cellX
                        r = inty
                        timeEntry = Mid(strtime, 1, t - 1)
                        lengthEntry = Mid(strdur, 1, r - 1)

                        TextBox10.Text = timeEntry
                        TextBox17.Text = lengthEntry
                    End If
                End If

                ' A duration of "60" selects RadioButton18; "90" or an empty box clears all three
                ' Saturday buttons.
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


                TextBox19.Text = "Saturday"

            End If

            If InStr(strday, "Sun") <> 0 Then
                CheckBox8.CheckState = CheckState.Checked

                cellX = InStr(strtime, "\")
                inty = InStr(strdur, "\")

                If t = 0 And strtime <> "" And cellX = 0 Then
                    TextBox11.Text = strtime
                    TextBox18.Text = strdur


                Else
                    ' Sunday is the last block, so the cursor values it leaves in t and r are not
                    ' read again.
                    If t > 0 Then
                        t = t + 1
                        r = r + 1
                        z = InStr(t, strtime, "\")
                        intx = InStr(r, strdur, "\")
                        timeEntry = Mid(strtime, t, z - t)
                        lengthEntry = Mid(strdur, r, intx - r)

                        TextBox11.Text = timeEntry
                        TextBox18.Text = lengthEntry
                        t = z
                        r = intx

                    ElseIf t = 0 And cellX > 0 Then
                        t = cellX
                        r = inty
                        timeEntry = Mid(strtime, 1, t - 1)
                        lengthEntry = Mid(strdur, 1, r - 1)

                        TextBox11.Text = timeEntry
                        TextBox18.Text = lengthEntry
                    End If
                End If

                ' A duration of "30" selects RadioButton19; "45" and "60" select RadioButton20 and
                ' RadioButton21.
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

                ' Sunday is checked last, so when it matches it replaces any earlier day name in
                ' TextBox19.
                TextBox19.Text = "Sunday"

            End If
        End If
    End Sub
End Class
