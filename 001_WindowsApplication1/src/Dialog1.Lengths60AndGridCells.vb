' Handles the 60-minute duration buttons for Thursday to Sunday and the mouse events of the shared
' schedule grid DataGridView1. Each duration handler saves that day's duration text, writes
' "60min", and calls mouseuphandler. If that leaves _errorrespond at 1, the handler puts back the
' saved duration and its matching radio button. When the grid is not yet showing that day's table,
' the handler first binds it (graph3 to graph6, member "Student"), colours the rows by the status
' text in column 1, and scrolls to the hour taken from the day's time box. TextBox19 carries the
' chosen day name, which the RowEnter handler uses to pick the day's CheckBox, while the
' CellMouseEnter handler adds contact tooltips to rows coloured OrangeRed.
Partial Public Class Dialog1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on a click of RadioButton12, not on every Checked change, and drives Thursday:
    ''' TextBox15 holds the duration, TextBox8 the start time, graph3 the day's table, and
    ''' RadioButton10 and RadioButton11 are the 30- and 45-minute buttons used when restoring.
    ''' </summary>
    Private Sub RadioButton12_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton12.Click
        NumericUpDown1.Visible = False
        ' Saved before anything writes "60min", so every rejection path below can put the earlier
        ' duration back.
        Dim durationchange As String = TextBox15.Text
        Dim row As Integer
        Dim rowpoint As Integer

        ' The duration is already 60 minutes, so the button just stays checked and mouseuphandler
        ' is not called again; a repeated click changes nothing.
        If TextBox15.Text.ToString.Contains("60") Then
            RadioButton12.Checked = True
            Exit Sub
        End If


        ' The grid already shows Thursday and a start time exists, so nothing is rebound and only
        ' the new duration is tried. With an empty start time this branch is skipped and the Val
        ' test below decides instead.
        If DataGridView1.DataSource Is graph3 AndAlso TextBox8.Text <> "" Then
            TextBox15.Text = "60min"

            ' mouseuphandler reports a rejection by leaving _errorrespond at 1.
            mouseuphandler()

            ' The flag is cleared first, so the next call starts from 0.
            If _errorrespond = 1 Then
                _errorrespond = 0
                TextBox15.Text = durationchange
                RadioButton12.Checked = False
                ' The restored text chooses the button to check, testing "30" before "45" before
                ' "60". Any other text, including empty, leaves all three unchecked.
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
                ' TextBox21 and TextBox22 receive the start time and the restored duration, and
                ' the handler returns before the tail at the end can write "60min" again.
                TextBox21.Text = TextBox8.Text
                TextBox22.Text = TextBox15.Text
                Exit Sub
            End If


        ElseIf Val(TextBox8.Text) <> 0 Then



            ' Reached when the grid shows another table and the start time begins with a non-zero
            ' number. Val reads only the leading digits, so "9:15 AM" gives 9 and the minutes are
            ' dropped. An empty box, or text that starts with a letter, gives 0 and skips this
            ' branch.
            rowpoint = CInt(Val(TextBox8.Text))

            ' The hour becomes a grid row at four rows per hour, and afternoon rows start at 48.
            ' For example, "3:00 PM" gives 3*4+48 = 60, and "12:00 PM" gives 48.
            If TextBox8.Text.ToString.Contains("PM") Then
                If rowpoint = 12 Then
                    rowpoint = 48

                Else
                    rowpoint = rowpoint * 4 + 48

                End If


            ElseIf TextBox8.Text.ToString.Contains("AM") Then
                ' The twelve o'clock morning hour maps to row 0 and other morning hours to hour*4,
                ' so "9:15 AM" gives 36. Text with neither AM nor PM keeps the bare hour as the
                ' row.
                If rowpoint = 12 Then
                    rowpoint = 0
                Else
                    rowpoint = rowpoint * 4
                End If
            End If


            ' The colouring below styles the rows this binding creates, so it has to come after
            ' the DataSource and DataMember are set.
            DataGridView1.DataSource = graph3
            DataGridView1.DataMember = "Student"
            For row = 0 To DataGridView1.RowCount - 1
                ' Column 1 holds a status label that picks the colour. Only exact text matches
                ' count, so any other value, including an empty cell, falls to the PaleGreen
                ' branch.
                If DataGridView1.Rows(row).Cells(1).Value = "Occupy by:" Then

                    ' Occupied rows are painted OrangeRed across all three columns, and column 1's
                    ' text gets its own background colour so the label blends in. The
                    ' CellMouseEnter handler looks for this OrangeRed in column 2 to find rows
                    ' that get contact tooltips.
                    DataGridView1.Rows(row).Cells(0).Style.BackColor = Color.OrangeRed
                    DataGridView1.Rows(row).Cells(1).Style.BackColor = Color.OrangeRed
                    DataGridView1.Rows(row).Cells(2).Style.BackColor = Color.OrangeRed
                    DataGridView1.Rows(row).Cells(1).Style.ForeColor = Color.OrangeRed

                ElseIf DataGridView1.Rows(row).Cells(1).Value = "Commited to:" OrElse DataGridView1.Rows(row).Cells(1).Value = "Occupy by:_Commited to:" Then


                    ' Committed slots, alone or combined with an occupant, are painted DarkOrange.
                    ' The combined label is tested here because the first branch matches only the
                    ' exact "Occupy by:" text.
                    DataGridView1.Rows(row).Cells(0).Style.BackColor = Color.DarkOrange
                    DataGridView1.Rows(row).Cells(1).Style.BackColor = Color.DarkOrange
                    DataGridView1.Rows(row).Cells(2).Style.BackColor = Color.DarkOrange
                    DataGridView1.Rows(row).Cells(1).Style.ForeColor = Color.DarkOrange

                ElseIf DataGridView1.Rows(row).Cells(1).Value = "Selected by:" OrElse DataGridView1.Rows(row).Cells(1).Value = "Occupy by:_Selected by:" Then


                    ' Selected slots, alone or combined with an occupant, are painted DodgerBlue
                    ' in the same way.
                    DataGridView1.Rows(row).Cells(0).Style.BackColor = Color.DodgerBlue
                    DataGridView1.Rows(row).Cells(1).Style.BackColor = Color.DodgerBlue
                    DataGridView1.Rows(row).Cells(2).Style.BackColor = Color.DodgerBlue
                    DataGridView1.Rows(row).Cells(1).Style.ForeColor = Color.DodgerBlue
                Else

                    ' Any other row colours only column 1, text and background alike, and leaves
                    ' columns 0 and 2 as they are.
                    DataGridView1.Rows(row).Cells(1).Style.BackColor = Color.PaleGreen
                    DataGridView1.Rows(row).Cells(1).Style.ForeColor = Color.PaleGreen
                End If
            Next

            ' The row computed from the start time becomes the top visible row.
            DataGridView1.FirstDisplayedScrollingRowIndex = rowpoint
            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200
            ' Nothing is left selected after rebinding, so no slot shows as picked.
            DataGridView1.ClearSelection()

            ' TextBox19 takes the day name via TextBox20, and the RowEnter handler reads it to
            ' choose the day's CheckBox.
            TextBox20.Text = "Thursday"
            TextBox19.Text = TextBox20.Text

            ' The new duration is checked, and the saved one is put back on failure.
            TextBox15.Text = "60min"
            mouseuphandler()

            ' Same rejection handling as in the first branch, except that DateTimePicker1 is also
            ' hidden before returning.
            If _errorrespond = 1 Then
                _errorrespond = 0
                TextBox15.Text = durationchange

                ' TextBox15 holds the previous duration again, and the matching button is rechecked.
                RadioButton12.Checked = False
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
                TextBox21.Text = TextBox8.Text
                TextBox22.Text = TextBox15.Text
                DateTimePicker1.Visible = False

                Exit Sub
            End If

        End If

        ' Shared tail, reached after an accepted change or when neither branch ran (no usable
        ' start time). In that last case "60min" and the day name are written without
        ' mouseuphandler checking them.
        TextBox15.Text = "60min"
        TextBox19.Text = "Thursday"
        DateTimePicker1.Visible = False

    End Sub

    ''' <summary>
    ''' Friday version of the Thursday handler: TextBox16 holds the duration, TextBox9 the start
    ''' time, graph4 the table, and RadioButton13 and RadioButton14 are the 30- and 45-minute
    ''' buttons.
    ''' </summary>
    Private Sub RadioButton15_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton15.Click
        NumericUpDown1.Visible = False
        ' Kept so a rejected change can be undone.
        Dim durationchange As String = TextBox16.Text
        Dim row As Integer
        Dim rowpoint As Integer

        ' Already 60 minutes, so the click is a no-op apart from keeping the button checked.
        If TextBox16.Text.ToString.Contains("60") Then
            RadioButton15.Checked = True
            Exit Sub
        End If


        ' Friday is already on the grid and has a start time, so only the duration is retried.
        If DataGridView1.DataSource Is graph4 AndAlso TextBox9.Text <> "" Then
            TextBox16.Text = "60min"

            mouseuphandler()

            ' A rejection restores TextBox16 and rechecks the 30- or 45-minute button that matches
            ' it.
            If _errorrespond = 1 Then
                _errorrespond = 0
                TextBox16.Text = durationchange
                RadioButton15.Checked = False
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
                TextBox21.Text = TextBox9.Text
                TextBox22.Text = TextBox16.Text
                Exit Sub
            End If


        ElseIf Val(TextBox9.Text) <> 0 Then



            ' Only the leading hour of TextBox9 counts; "10:30 AM" reads as 10.
            rowpoint = CInt(Val(TextBox9.Text))

            ' Afternoon hours add 48 rows, so "1:00 PM" gives 52 and "12:30 PM" gives 48.
            If TextBox9.Text.ToString.Contains("PM") Then
                If rowpoint = 12 Then
                    rowpoint = 48

                Else
                    rowpoint = rowpoint * 4 + 48

                End If


            ElseIf TextBox9.Text.ToString.Contains("AM") Then
                ' "12:00 AM" lands on row 0, and "6:00 AM" on row 24.
                If rowpoint = 12 Then
                    rowpoint = 0
                Else
                    rowpoint = rowpoint * 4
                End If
            End If

            ' The Friday table replaces whatever table the grid showed, and every row is
            ' recoloured from its column 1 label.
            DataGridView1.DataSource = graph4
            DataGridView1.DataMember = "Student"
            For row = 0 To DataGridView1.RowCount - 1
                ' Same four-way colouring as for Thursday: OrangeRed, DarkOrange, DodgerBlue, or
                ' PaleGreen in column 1 only.
                If DataGridView1.Rows(row).Cells(1).Value = "Occupy by:" Then

                    DataGridView1.Rows(row).Cells(0).Style.BackColor = Color.OrangeRed
                    DataGridView1.Rows(row).Cells(1).Style.BackColor = Color.OrangeRed
                    DataGridView1.Rows(row).Cells(2).Style.BackColor = Color.OrangeRed
                    DataGridView1.Rows(row).Cells(1).Style.ForeColor = Color.OrangeRed

                ElseIf DataGridView1.Rows(row).Cells(1).Value = "Commited to:" OrElse DataGridView1.Rows(row).Cells(1).Value = "Occupy by:_Commited to:" Then


                    DataGridView1.Rows(row).Cells(0).Style.BackColor = Color.DarkOrange
                    DataGridView1.Rows(row).Cells(1).Style.BackColor = Color.DarkOrange
                    DataGridView1.Rows(row).Cells(2).Style.BackColor = Color.DarkOrange
                    DataGridView1.Rows(row).Cells(1).Style.ForeColor = Color.DarkOrange

                ElseIf DataGridView1.Rows(row).Cells(1).Value = "Selected by:" OrElse DataGridView1.Rows(row).Cells(1).Value = "Occupy by:_Selected by:" Then


                    DataGridView1.Rows(row).Cells(0).Style.BackColor = Color.DodgerBlue
                    DataGridView1.Rows(row).Cells(1).Style.BackColor = Color.DodgerBlue
                    DataGridView1.Rows(row).Cells(2).Style.BackColor = Color.DodgerBlue
                    DataGridView1.Rows(row).Cells(1).Style.ForeColor = Color.DodgerBlue
                Else

                    DataGridView1.Rows(row).Cells(1).Style.BackColor = Color.PaleGreen
                    DataGridView1.Rows(row).Cells(1).Style.ForeColor = Color.PaleGreen
                End If
            Next

            ' The computed row becomes the first visible row.
            DataGridView1.FirstDisplayedScrollingRowIndex = rowpoint
            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200
            DataGridView1.ClearSelection()

            ' "Friday" reaches TextBox19 through TextBox20.
            TextBox20.Text = "Friday"
            TextBox19.Text = TextBox20.Text

            ' The new duration is checked, and the saved one is put back on failure.
            TextBox16.Text = "60min"
            mouseuphandler()

            ' A rejection restores the old duration, reports it in TextBox21 and TextBox22, and
            ' hides DateTimePicker1.
            If _errorrespond = 1 Then
                _errorrespond = 0
                TextBox16.Text = durationchange

                RadioButton15.Checked = False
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
                TextBox21.Text = TextBox9.Text
                TextBox22.Text = TextBox16.Text
                DateTimePicker1.Visible = False
                Exit Sub
            End If

        End If

        ' Tail for Friday: it runs after success or when TextBox9 gave no usable hour.
        TextBox16.Text = "60min"
        TextBox19.Text = "Friday"
        DateTimePicker1.Visible = False
    End Sub

    ''' <summary>
    ''' Saturday version: TextBox17 holds the duration, TextBox10 the start time, graph5 the table,
    ''' and RadioButton16 and RadioButton17 are the 30- and 45-minute buttons.
    ''' </summary>
    Private Sub RadioButton18_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton18.Click
        NumericUpDown1.Visible = False
        ' Saturday's duration before the change, used for undo.
        Dim durationchange As String = TextBox17.Text
        Dim row As Integer
        Dim rowpoint As Integer

        ' No work when the duration already contains "60".
        If TextBox17.Text.ToString.Contains("60") Then
            RadioButton18.Checked = True
            Exit Sub
        End If

        ' Grid already on Saturday with a start time: only the duration is set and checked.
        If DataGridView1.DataSource Is graph5 AndAlso TextBox10.Text <> "" Then
            TextBox17.Text = "60min"

            mouseuphandler()


            ' _errorrespond at 1 means mouseuphandler refused the change; it is reset to 0 and the
            ' earlier state comes back.
            If _errorrespond = 1 Then
                _errorrespond = 0
                TextBox17.Text = durationchange
                RadioButton18.Checked = False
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
                TextBox21.Text = TextBox10.Text
                TextBox22.Text = TextBox17.Text
                Exit Sub
            End If

        ElseIf Val(TextBox10.Text) <> 0 Then


            ' Val on TextBox10 keeps the hour only, so "7:45 PM" reads as 7.
            rowpoint = CInt(Val(TextBox10.Text))

            ' That example continues as 7*4+48 = 76.
            If TextBox10.Text.ToString.Contains("PM") Then
                If rowpoint = 12 Then
                    rowpoint = 48

                Else
                    rowpoint = rowpoint * 4 + 48

                End If


            ElseIf TextBox10.Text.ToString.Contains("AM") Then
                ' Morning twelve gives row 0; "11:00 AM" gives 44.
                If rowpoint = 12 Then
                    rowpoint = 0
                Else
                    rowpoint = rowpoint * 4
                End If
            End If

            ' Rebinding to graph5 brings Saturday's rows into the grid before they are coloured.
            DataGridView1.DataSource = graph5
            DataGridView1.DataMember = "Student"
            For row = 0 To DataGridView1.RowCount - 1
                ' Exact label match on column 1 decides the row colour.
                If DataGridView1.Rows(row).Cells(1).Value = "Occupy by:" Then

                    DataGridView1.Rows(row).Cells(0).Style.BackColor = Color.OrangeRed
                    DataGridView1.Rows(row).Cells(1).Style.BackColor = Color.OrangeRed
                    DataGridView1.Rows(row).Cells(2).Style.BackColor = Color.OrangeRed
                    DataGridView1.Rows(row).Cells(1).Style.ForeColor = Color.OrangeRed

                ElseIf DataGridView1.Rows(row).Cells(1).Value = "Commited to:" OrElse DataGridView1.Rows(row).Cells(1).Value = "Occupy by:_Commited to:" Then


                    DataGridView1.Rows(row).Cells(0).Style.BackColor = Color.DarkOrange
                    DataGridView1.Rows(row).Cells(1).Style.BackColor = Color.DarkOrange
                    DataGridView1.Rows(row).Cells(2).Style.BackColor = Color.DarkOrange
                    DataGridView1.Rows(row).Cells(1).Style.ForeColor = Color.DarkOrange

                ElseIf DataGridView1.Rows(row).Cells(1).Value = "Selected by:" OrElse DataGridView1.Rows(row).Cells(1).Value = "Occupy by:_Selected by:" Then


                    DataGridView1.Rows(row).Cells(0).Style.BackColor = Color.DodgerBlue
                    DataGridView1.Rows(row).Cells(1).Style.BackColor = Color.DodgerBlue
                    DataGridView1.Rows(row).Cells(2).Style.BackColor = Color.DodgerBlue
                    DataGridView1.Rows(row).Cells(1).Style.ForeColor = Color.DodgerBlue
                Else

                    DataGridView1.Rows(row).Cells(1).Style.BackColor = Color.PaleGreen
                    DataGridView1.Rows(row).Cells(1).Style.ForeColor = Color.PaleGreen
                End If
            Next

            ' The computed row becomes the first visible row.
            DataGridView1.FirstDisplayedScrollingRowIndex = rowpoint
            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200
            DataGridView1.ClearSelection()

            ' The day name set here is what the RowEnter handler later compares.
            TextBox20.Text = "Saturday"
            TextBox19.Text = TextBox20.Text

            ' The new duration is checked, and the saved one is put back on failure.
            TextBox17.Text = "60min"
            mouseuphandler()
            ' The duration is checked only after the grid and the day name are updated.
            If _errorrespond = 1 Then
                _errorrespond = 0
                TextBox17.Text = durationchange

                RadioButton18.Checked = False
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
                TextBox21.Text = TextBox10.Text
                TextBox22.Text = TextBox17.Text
                DateTimePicker1.Visible = False
                Exit Sub
            End If

        End If

        ' Tail for Saturday, reached after success or with no usable start hour.
        TextBox17.Text = "60min"
        TextBox19.Text = "Saturday"
        DateTimePicker1.Visible = False
    End Sub

    ''' <summary>
    ''' Sunday version: TextBox18 holds the duration, TextBox11 the start time, graph6 the table,
    ''' and RadioButton19 and RadioButton20 are the 30- and 45-minute buttons.
    ''' </summary>
    Private Sub RadioButton21_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton21.Click
        NumericUpDown1.Visible = False
        ' Sunday's earlier duration, kept for undo.
        Dim durationchange As String = TextBox18.Text
        Dim row As Integer
        Dim rowpoint As Integer

        ' A duration that already contains "60" ends the handler at once.
        If TextBox18.Text.ToString.Contains("60") Then
            RadioButton21.Checked = True
            Exit Sub
        End If


        ' Sunday is already bound and has a start time, so only the duration is retried.
        If DataGridView1.DataSource Is graph6 AndAlso TextBox11.Text <> "" Then
            TextBox18.Text = "60min"

            mouseuphandler()

            ' A rejection clears the flag, restores TextBox18 and rechecks the matching button.
            If _errorrespond = 1 Then
                _errorrespond = 0
                TextBox18.Text = durationchange
                RadioButton21.Checked = False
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
                TextBox21.Text = TextBox11.Text
                TextBox22.Text = TextBox18.Text
                Exit Sub
            End If

        ElseIf Val(TextBox11.Text) <> 0 Then


            ' The leading hour of TextBox11 counts; "8:00 PM" reads as 8.
            rowpoint = CInt(Val(TextBox11.Text))

            ' 8*4+48 gives row 80 for that example.
            If TextBox11.Text.ToString.Contains("PM") Then
                If rowpoint = 12 Then
                    rowpoint = 48

                Else
                    rowpoint = rowpoint * 4 + 48

                End If


            ElseIf TextBox11.Text.ToString.Contains("AM") Then
                If rowpoint = 12 Then
                    rowpoint = 0
                Else
                    rowpoint = rowpoint * 4
                End If
            End If

            ' Sunday's table is bound, then coloured by status label.
            DataGridView1.DataSource = graph6
            DataGridView1.DataMember = "Student"
            For row = 0 To DataGridView1.RowCount - 1
                ' Column 1's text decides the colour, exactly as in the other day handlers.
                If DataGridView1.Rows(row).Cells(1).Value = "Occupy by:" Then

                    DataGridView1.Rows(row).Cells(0).Style.BackColor = Color.OrangeRed
                    DataGridView1.Rows(row).Cells(1).Style.BackColor = Color.OrangeRed
                    DataGridView1.Rows(row).Cells(2).Style.BackColor = Color.OrangeRed
                    DataGridView1.Rows(row).Cells(1).Style.ForeColor = Color.OrangeRed

                ElseIf DataGridView1.Rows(row).Cells(1).Value = "Commited to:" OrElse DataGridView1.Rows(row).Cells(1).Value = "Occupy by:_Commited to:" Then


                    DataGridView1.Rows(row).Cells(0).Style.BackColor = Color.DarkOrange
                    DataGridView1.Rows(row).Cells(1).Style.BackColor = Color.DarkOrange
                    DataGridView1.Rows(row).Cells(2).Style.BackColor = Color.DarkOrange
                    DataGridView1.Rows(row).Cells(1).Style.ForeColor = Color.DarkOrange

                ElseIf DataGridView1.Rows(row).Cells(1).Value = "Selected by:" OrElse DataGridView1.Rows(row).Cells(1).Value = "Occupy by:_Selected by:" Then


                    DataGridView1.Rows(row).Cells(0).Style.BackColor = Color.DodgerBlue
                    DataGridView1.Rows(row).Cells(1).Style.BackColor = Color.DodgerBlue
                    DataGridView1.Rows(row).Cells(2).Style.BackColor = Color.DodgerBlue
                    DataGridView1.Rows(row).Cells(1).Style.ForeColor = Color.DodgerBlue
                Else

                    DataGridView1.Rows(row).Cells(1).Style.BackColor = Color.PaleGreen
                    DataGridView1.Rows(row).Cells(1).Style.ForeColor = Color.PaleGreen
                End If
            Next

            ' The computed row becomes the first visible row.
            DataGridView1.FirstDisplayedScrollingRowIndex = rowpoint
            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200
            DataGridView1.ClearSelection()

            ' "Sunday" goes to TextBox20 and then TextBox19.
            TextBox20.Text = "Sunday"
            TextBox19.Text = TextBox20.Text

            ' The new duration is checked, and the saved one is put back on failure.
            TextBox18.Text = "60min"
            mouseuphandler()
            ' On rejection, TextBox21 and TextBox22 get the start time and restored duration, and
            ' DateTimePicker1 is hidden.
            If _errorrespond = 1 Then
                _errorrespond = 0
                TextBox18.Text = durationchange

                RadioButton21.Checked = False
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
                TextBox21.Text = TextBox11.Text
                TextBox22.Text = TextBox18.Text
                DateTimePicker1.Visible = False
                Exit Sub

            End If


        End If

        ' Tail for Sunday, reached after success or when TextBox11 gave no usable hour.
        TextBox18.Text = "60min"
        TextBox19.Text = "Sunday"
        DateTimePicker1.Visible = False


    End Sub

    ''' <summary>
    ''' Runs as the pointer enters a cell and builds a contact tooltip only for rows whose column 2
    ''' is OrangeRed, the colour the duration handlers give to "Occupy by:" rows.
    ''' </summary>
    Private Sub DataGridView1_cellenter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellMouseEnter

        ' Any exception, for example a missing Table1, is swallowed, so hovering never raises an
        ' error.
        Try
            ' Header cells report row index -1 and are skipped.
            If e.RowIndex > -1 Then
                If DataGridView1.Rows(e.RowIndex).Cells(2).Style.BackColor = Color.OrangeRed Then
                    Dim i As Integer = 0

                    ' Each Table1 row builds a name from its column 1, a space, and its column 0.
                    ' A match with column 2's text sets the tooltip to that text plus column 9 as
                    ' e-mail and column 10 as phone. If several rows match, the last one wins; if
                    ' none match, the tooltip stays as it was.
                    For i = 0 To dgv1mail_phone.Tables("Table1").Rows.Count - 1
                        If DataGridView1.Rows(e.RowIndex).Cells(2).Value = dgv1mail_phone.Tables("Table1").Rows(i)(1) & " " & dgv1mail_phone.Tables("Table1").Rows(i)(0) Then

                            DataGridView1.Rows(e.RowIndex).Cells(2).ToolTipText = CStr(DataGridView1.Rows(e.RowIndex).Cells(2).Value & System.Environment.NewLine & "E-mail: " & dgv1mail_phone.Tables("Table1").Rows(i)(9) & System.Environment.NewLine & "Tel: " & dgv1mail_phone.Tables("Table1").Rows(i)(10))

                        End If
                    Next
                End If
            End If
        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Runs when a row becomes current and clears the selection when the shown day may not be
    ''' picked.
    ''' </summary>
    Private Sub DataGridView1_cellselect(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.RowEnter

        Dim shownDay As String
        ' "WeekDay" in TextBox19, or Form1._iconclick at 1, blocks selection before any day check.
        If TextBox19.Text = "WeekDay" OrElse Form1._iconclick = 1 Then
            DataGridView1.ClearSelection()
            Exit Sub
        End If


        ' The day name written by the duration handlers chooses the CheckBox. Monday to Sunday map
        ' to CheckBox14 down to CheckBox8, and an unchecked box clears the selection and sets
        ' checkcontrol to 1.
        shownDay = TextBox19.Text

        If shownDay = "Monday" Then
            If CheckBox14.Checked = False Then
                DataGridView1.ClearSelection()
                checkcontrol = 1

            End If

        ElseIf shownDay = "Tuesday" Then
            If CheckBox13.Checked = False Then
                DataGridView1.ClearSelection()
                checkcontrol = 1

            End If
        ElseIf shownDay = "Wednesday" Then
            If CheckBox12.Checked = False Then
                DataGridView1.ClearSelection()
                checkcontrol = 1

            End If
        ElseIf shownDay = "Thursday" Then
            If CheckBox11.Checked = False Then
                DataGridView1.ClearSelection()
                checkcontrol = 1

            End If
        ElseIf shownDay = "Friday" Then
            If CheckBox10.Checked = False Then
                DataGridView1.ClearSelection()
                checkcontrol = 1

            End If
        ElseIf shownDay = "Saturday" Then
            If CheckBox9.Checked = False Then
                DataGridView1.ClearSelection()
                checkcontrol = 1

            End If
        ElseIf shownDay = "Sunday" Then
            ' Sunday is the last case. Any other text in TextBox19, or a checked box, leaves the
            ' selection alone, and this handler never sets checkcontrol back to 0.
            If CheckBox8.Checked = False Then
                DataGridView1.ClearSelection()
                checkcontrol = 1

            End If
        End If


    End Sub

    Private Sub DataGridView1_cellclick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        ' Keeps the row index of the last click. A header click stores -1.
        clickedRow = e.RowIndex

    End Sub


End Class
