' Handles the 30-minute length choice for four weekdays, with one Click handler per day; each
' handler uses its own start-time box, length box, table and three buttons for 30, 45 and 60. A
' click on a button whose length text already contains 30 only re-checks that button. Otherwise
' the handler takes one of two paths. If the grid already shows that day's table, it works on the
' grid as it is. If not, it binds the table, colours each row by its status text and scrolls to
' the row for the start hour. Either way the length box reads "30min" before mouseuphandler runs,
' and the shared _errorrespond flag is read afterwards: a value of 1 clears the flag, puts back
' the saved length and re-checks the matching button, while any other value ends with the day name
' in TextBox19 and DateTimePicker1 hidden.
Partial Public Class Dialog1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Wired to the Click event rather than CheckedChanged, so it runs on every click, even when
    ''' RadioButton4 is already checked. Tuesday's set is time in TextBox6, length in TextBox13,
    ''' table graph1 and buttons 4, 5 and 6 for 30, 45 and 60.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        NumericUpDown1.Visible = False 'In case user swap event between Selection event,we need to hide Datetimepicker and NumericupdowncontroL
        ' Captured before anything changes, so a refused update can return TextBox13 to its
        ' earlier text.
        Dim keep_value As String = TextBox13.Text
        ' Any length text containing 30 counts as already chosen, so nothing is rebound and
        ' mouseuphandler is not called.
        If (TextBox13.Text.ToString().Contains("30")) Then
            RadioButton4.Checked = True
        Else
            ' Short path: the grid already shows Tuesday's table and a start time is present, so
            ' the rebinding and recolouring below are skipped.
            If ((Me.DataGridView1.DataSource Is graph1) AndAlso (TextBox6.Text <> "")) Then
                'This Session allow Selected Radio button take effect on Data in GridView,which include updating the Table.
                TextBox13.Text = "30min"

                ' Runs with TextBox13 already reading 30min; its outcome comes back only through
                ' _errorrespond.
                mouseuphandler()

                ' A value of 1 means the new length was refused, and the flag is put back to 0
                ' here before the handler leaves.
                If (_errorrespond = 1) Then
                    _errorrespond = 0
                    TextBox13.Text = keep_value
                    ' Cleared first, so a restored text naming none of 30, 45 or 60 leaves this
                    ' button unchecked; for example, a saved 45min re-checks RadioButton5 instead.
                    RadioButton4.Checked = False
                    If (TextBox13.Text.ToString().Contains("30")) Then
                        RadioButton4.Checked = True
                    ElseIf (TextBox13.Text.ToString().Contains("45")) Then
                        RadioButton5.Checked = True
                    ElseIf (TextBox13.Text.ToString().Contains("60")) Then
                        RadioButton6.Checked = True
                    Else
                        ' A saved text with no known length, such as an empty box, leaves all
                        ' three Tuesday buttons clear.
                        RadioButton4.Checked = False
                        RadioButton5.Checked = False
                        RadioButton6.Checked = False
                    End If
                    ' TextBox21 and TextBox22 receive the restored time and length, so they
                    ' reflect the state that was kept.
                    TextBox21.Text = TextBox6.Text
                    TextBox22.Text = TextBox13.Text
                    ' Leaves before the tail, which would otherwise write 30min and Tuesday again.
                    Exit Sub
                End If

            Else
                ' Index of the first grid row to show, derived from the hour in TextBox6.
                Dim timecode As Integer
                Dim row As Integer
                ' Val reads only a leading number, so an empty or non-numeric time gives 0;
                ' binding and mouseuphandler are then skipped, but the tail still writes 30min and
                ' Tuesday.
                If (Val(TextBox6.Text) <> 0) Then

                    ' For a time such as 3:30 PM, Val stops at the colon and yields 3, so the
                    ' minutes never move the row.
                    timecode = Val(TextBox6.Text)

                    ' The arithmetic counts four rows per hour, with PM hours starting at row 48:
                    ' 3 PM gives 3*4+48 = 60, and 12 PM gives 48.
                    If (TextBox6.Text.ToString().Contains("PM")) Then
                        If (timecode = 12) Then
                            timecode = 48
                        Else
                            timecode = (timecode * 4) + 48
                        End If

                    ElseIf (TextBox6.Text.ToString().Contains("AM")) Then
                        ' 12 AM maps to row 0 and 9 AM to 36; text with neither AM nor PM keeps
                        ' the raw hour as the row index.
                        If (timecode = 12) Then
                            timecode = 0
                        Else
                            timecode = timecode * 4
                        End If
                    End If

                    ' Binding graph1 here replaces whatever day the grid showed, and it is what
                    ' lets the short path apply on the next Tuesday click.
                    DataGridView1.DataSource = graph1
                    DataGridView1.DataMember = "Student"

                    ' Every row is styled after binding, based on the status text in column 1.
                    For row = 0 To DataGridView1.RowCount - 1

                        ' Plain occupation turns all three cells OrangeRed and draws column 1's
                        ' text in its own back colour, so the status word does not show.
                        If (DataGridView1.Rows(row).Cells(1).Value = "Occupy by:") Then
                            DataGridView1.Rows(row).Cells(0).Style.BackColor = Color.OrangeRed
                            DataGridView1.Rows(row).Cells(1).Style.BackColor = Color.OrangeRed
                            DataGridView1.Rows(row).Cells(2).Style.BackColor = Color.OrangeRed
                            DataGridView1.Rows(row).Cells(1).Style.ForeColor = Color.OrangeRed
                        ElseIf (DataGridView1.Rows(row).Cells(1).Value = "Commited to:" OrElse DataGridView1.Rows(row).Cells(1).Value = "Occupy by:_Commited to:") Then
                            ' Committed rows, alone or combined with occupation in the underscore
                            ' form, turn DarkOrange with the same hidden status text.
                            DataGridView1.Rows(row).Cells(0).Style.BackColor = Color.DarkOrange
                            DataGridView1.Rows(row).Cells(1).Style.BackColor = Color.DarkOrange
                            DataGridView1.Rows(row).Cells(2).Style.BackColor = Color.DarkOrange
                            DataGridView1.Rows(row).Cells(1).Style.ForeColor = Color.DarkOrange
                        ElseIf (DataGridView1.Rows(row).Cells(1).Value = "Selected by:" OrElse DataGridView1.Rows(row).Cells(1).Value = "Occupy by:_Selected by:") Then
                            ' Selected rows, alone or combined with occupation, turn DodgerBlue;
                            ' the match is on the exact strings, so any other spelling falls
                            ' through to the last branch.
                            DataGridView1.Rows(row).Cells(0).Style.BackColor = Color.DodgerBlue
                            DataGridView1.Rows(row).Cells(1).Style.BackColor = Color.DodgerBlue
                            DataGridView1.Rows(row).Cells(2).Style.BackColor = Color.DodgerBlue
                            DataGridView1.Rows(row).Cells(1).Style.ForeColor = Color.DodgerBlue
                        Else
                            ' Any other status, including an empty cell, restyles only column 1 to
                            ' PaleGreen, and columns 0 and 2 keep whatever style they had.
                            DataGridView1.Rows(row).Cells(1).Style.BackColor = Color.PaleGreen
                            DataGridView1.Rows(row).Cells(1).Style.ForeColor = Color.PaleGreen
                        End If

                    Next
                    ' Must be a valid row index for the bound table; 11 PM gives 11*4+48 = 92, so
                    ' the table needs at least 93 rows for every hour to scroll.
                    DataGridView1.FirstDisplayedScrollingRowIndex = timecode
                    ' Fixed widths for the three columns that the colouring uses.
                    DataGridView1.Columns(0).Width = 60
                    DataGridView1.Columns(1).Width = 120
                    DataGridView1.Columns(2).Width = 200
                    ' Removes the grid's default selection so the status colours are not hidden
                    ' under the selection highlight.
                    DataGridView1.ClearSelection()
                    TextBox20.Text = "Tuesday" 'Text Editing

                    ' TextBox19 copies the day label just set in TextBox20.
                    TextBox19.Text = TextBox20.Text

                    ' TextBox13 reads 30min before mouseuphandler, so it checks the new length.
                    ' keep_value undoes it on rejection.
                    TextBox13.Text = "30min"
                    mouseuphandler()

                    ' Same refusal handling as the short path, except that this branch also hides
                    ' DateTimePicker1 before leaving.
                    If (_errorrespond = 1) Then
                        _errorrespond = 0
                        TextBox13.Text = keep_value
                        RadioButton4.Checked = False
                        If (TextBox13.Text.ToString().Contains("30")) Then
                            RadioButton4.Checked = True
                        ElseIf (TextBox13.Text.ToString().Contains("45")) Then
                            RadioButton5.Checked = True
                        ElseIf (TextBox13.Text.ToString().Contains("60")) Then
                            RadioButton6.Checked = True
                        Else
                            RadioButton4.Checked = False
                            RadioButton5.Checked = False
                            RadioButton6.Checked = False
                        End If
                        TextBox21.Text = TextBox6.Text
                        TextBox22.Text = TextBox13.Text
                        DateTimePicker1.Visible = False
                        Exit Sub
                    End If

                End If
            End If
            ' Reached after a success on either path and also when the time read as 0, so in that
            ' last case the length and day are written without mouseuphandler being called.
            TextBox13.Text = "30min"
            TextBox19.Text = "Tuesday"
            DateTimePicker1.Visible = False ' I Disable DateTimePicker1 since user Choose to find other times, (Initial Event)
        End If

    End Sub

    ''' <summary>
    ''' Same flow for Wednesday: time in TextBox7, length in TextBox14, table graph2 and buttons 7,
    ''' 8 and 9 for 30, 45 and 60.
    ''' </summary>
    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.Click
        NumericUpDown1.Visible = False
        ' Saved so a refusal can restore TextBox14 exactly as it was.
        Dim keep_value As String = TextBox14.Text
        If (TextBox14.Text.ToString().Contains("30")) Then
            RadioButton7.Checked = True
        Else

            ' The short path needs both conditions; if the grid shows another day's table, or
            ' TextBox7 is empty, the full rebind below runs instead.
            If ((Me.DataGridView1.DataSource Is graph2) AndAlso (TextBox7.Text <> "")) Then
                TextBox14.Text = "30min"
                mouseuphandler()

                ' Only the flag value 1 counts as a refusal; any other value continues to the
                ' tail.
                If (_errorrespond = 1) Then
                    _errorrespond = 0
                    TextBox14.Text = keep_value
                    ' Unchecked before the restore, so the button that ends up checked follows the
                    ' saved text: 30 goes to RadioButton7, 45 to RadioButton8 and 60 to
                    ' RadioButton9.
                    RadioButton7.Checked = False
                    If (TextBox14.Text.ToString().Contains("30")) Then
                        RadioButton7.Checked = True
                    ElseIf (TextBox14.Text.ToString().Contains("45")) Then
                        RadioButton8.Checked = True
                    ElseIf (TextBox14.Text.ToString().Contains("60")) Then
                        RadioButton9.Checked = True
                    Else
                        RadioButton7.Checked = False
                        RadioButton8.Checked = False
                        RadioButton9.Checked = False
                    End If

                    TextBox21.Text = TextBox7.Text
                    TextBox22.Text = TextBox14.Text
                    Exit Sub
                End If

            Else
                Dim i As Integer
                Dim row As Integer
                ' A time of 0 or a non-numeric time skips binding and mouseuphandler, and the tail
                ' still sets 30min and Wednesday.
                If (Val(TextBox7.Text) <> 0) Then

                    ' The whole-hour part only; 10:45 AM gives 10 and so row 40.
                    i = Val(TextBox7.Text)

                    If (TextBox7.Text.ToString().Contains("PM")) Then
                        If (i = 12) Then
                            i = 48
                        Else
                            ' PM rows are offset by 48; 1 PM gives 1*4+48 = 52, directly after the
                            ' 11 AM block that starts at 44.
                            i = (i * 4) + 48
                        End If

                    ElseIf (TextBox7.Text.ToString().Contains("AM")) Then
                        If (i = 12) Then
                            i = 0
                        Else
                            i = i * 4
                        End If
                    End If

                    ' Rebinds to Wednesday's table, which makes the short path possible on the
                    ' next click.
                    DataGridView1.DataSource = graph2
                    DataGridView1.DataMember = "Student"

                    For row = 0 To DataGridView1.RowCount - 1

                        ' The status values and colours are the same as in the Tuesday handler.
                        If (DataGridView1.Rows(row).Cells(1).Value = "Occupy by:") Then
                            DataGridView1.Rows(row).Cells(0).Style.BackColor = Color.OrangeRed
                            DataGridView1.Rows(row).Cells(1).Style.BackColor = Color.OrangeRed
                            DataGridView1.Rows(row).Cells(2).Style.BackColor = Color.OrangeRed
                            DataGridView1.Rows(row).Cells(1).Style.ForeColor = Color.OrangeRed
                        ElseIf (DataGridView1.Rows(row).Cells(1).Value = "Commited to:" OrElse DataGridView1.Rows(row).Cells(1).Value = "Occupy by:_Commited to:") Then
                            DataGridView1.Rows(row).Cells(0).Style.BackColor = Color.DarkOrange
                            DataGridView1.Rows(row).Cells(1).Style.BackColor = Color.DarkOrange
                            DataGridView1.Rows(row).Cells(2).Style.BackColor = Color.DarkOrange
                            DataGridView1.Rows(row).Cells(1).Style.ForeColor = Color.DarkOrange
                        ElseIf (DataGridView1.Rows(row).Cells(1).Value = "Selected by:" OrElse DataGridView1.Rows(row).Cells(1).Value = "Occupy by:_Selected by:") Then
                            DataGridView1.Rows(row).Cells(0).Style.BackColor = Color.DodgerBlue
                            DataGridView1.Rows(row).Cells(1).Style.BackColor = Color.DodgerBlue
                            DataGridView1.Rows(row).Cells(2).Style.BackColor = Color.DodgerBlue
                            DataGridView1.Rows(row).Cells(1).Style.ForeColor = Color.DodgerBlue
                        Else
                            DataGridView1.Rows(row).Cells(1).Style.BackColor = Color.PaleGreen
                            DataGridView1.Rows(row).Cells(1).Style.ForeColor = Color.PaleGreen
                        End If
                    Next
                    ' Row i must exist in graph2's Student rows, or setting the scroll position
                    ' fails.
                    DataGridView1.FirstDisplayedScrollingRowIndex = i
                    DataGridView1.Columns(0).Width = 60
                    DataGridView1.Columns(1).Width = 120
                    DataGridView1.Columns(2).Width = 200
                    DataGridView1.ClearSelection()
                    TextBox20.Text = "Wednesday" 'Text editing

                    TextBox19.Text = TextBox20.Text

                    ' As above, the new length is in place before mouseuphandler and keep_value
                    ' restores it on rejection.
                    TextBox14.Text = "30min"
                    mouseuphandler()

                    ' Refusal after a full rebind leaves the grid showing Wednesday but restores
                    ' the earlier length and buttons.
                    If (_errorrespond = 1) Then
                        _errorrespond = 0
                        TextBox14.Text = keep_value
                        RadioButton7.Checked = False
                        If (TextBox14.Text.ToString().Contains("30")) Then
                            RadioButton7.Checked = True
                        ElseIf (TextBox14.Text.ToString().Contains("45")) Then
                            RadioButton8.Checked = True
                        ElseIf (TextBox14.Text.ToString().Contains("60")) Then
                            RadioButton9.Checked = True
                        Else
                            RadioButton7.Checked = False
                            RadioButton8.Checked = False
                            RadioButton9.Checked = False
                        End If
                        ' Mirrors the restored Wednesday time and length for display.
                        TextBox21.Text = TextBox7.Text
                        TextBox22.Text = TextBox14.Text
                        DateTimePicker1.Visible = False
                        Exit Sub
                    End If

                End If
            End If
            ' Written whenever no refusal occurred, including the case where the time read as 0.
            TextBox14.Text = "30min"
            TextBox19.Text = "Wednesday"
            DateTimePicker1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same flow for Thursday: time in TextBox8, length in TextBox15, table graph3 and buttons 10,
    ''' 11 and 12 for 30, 45 and 60.
    ''' </summary>
    Private Sub RadioButton10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.Click
        NumericUpDown1.Visible = False
        Dim keep_value As String = TextBox15.Text
        ' A length already containing 30 only re-checks RadioButton10.
        If (TextBox15.Text.ToString().Contains("30")) Then
            RadioButton10.Checked = True
        Else
            ' Reuses the grid only when it already shows graph3 and TextBox8 holds a time.
            If ((Me.DataGridView1.DataSource Is graph3) AndAlso (TextBox8.Text <> "")) Then
                TextBox15.Text = "30min"
                mouseuphandler()

                ' The flag is reset before the buttons are restored, so a later check starts from
                ' 0.
                If (_errorrespond = 1) Then
                    _errorrespond = 0
                    TextBox15.Text = keep_value
                    RadioButton10.Checked = False
                    If (TextBox15.Text.ToString().Contains("30")) Then
                        RadioButton10.Checked = True
                    ElseIf (TextBox15.Text.ToString().Contains("45")) Then
                        RadioButton11.Checked = True
                    ElseIf (TextBox15.Text.ToString().Contains("60")) Then
                        RadioButton12.Checked = True
                    Else
                        RadioButton10.Checked = False
                        RadioButton11.Checked = False
                        RadioButton12.Checked = False
                    End If
                    TextBox21.Text = TextBox8.Text
                    TextBox22.Text = TextBox15.Text
                    Exit Sub
                End If

            Else
                Dim i As Integer
                Dim row As Integer
                ' Val gives 0 for an empty box, so no row is computed and the grid keeps its
                ' current table.
                If (Val(TextBox8.Text) <> 0) Then

                    i = Val(TextBox8.Text)

                    If (TextBox8.Text.ToString().Contains("PM")) Then
                        If (i = 12) Then
                            i = 48
                        Else
                            ' With PM, 5 PM gives 5*4+48 = 68.
                            i = (i * 4) + 48
                        End If

                    ElseIf (TextBox8.Text.ToString().Contains("AM")) Then
                        If (i = 12) Then
                            i = 0
                        Else
                            i = i * 4
                        End If
                    End If

                    ' The grid now shows Thursday's table, so the next Thursday click takes the
                    ' short path.
                    DataGridView1.DataSource = graph3
                    DataGridView1.DataMember = "Student"

                    For row = 0 To DataGridView1.RowCount - 1

                        If (DataGridView1.Rows(row).Cells(1).Value = "Occupy by:") Then
                            DataGridView1.Rows(row).Cells(0).Style.BackColor = Color.OrangeRed
                            DataGridView1.Rows(row).Cells(1).Style.BackColor = Color.OrangeRed
                            DataGridView1.Rows(row).Cells(2).Style.BackColor = Color.OrangeRed
                            DataGridView1.Rows(row).Cells(1).Style.ForeColor = Color.OrangeRed
                        ElseIf (DataGridView1.Rows(row).Cells(1).Value = "Commited to:" OrElse DataGridView1.Rows(row).Cells(1).Value = "Occupy by:_Commited to:") Then
                            DataGridView1.Rows(row).Cells(0).Style.BackColor = Color.DarkOrange
                            DataGridView1.Rows(row).Cells(1).Style.BackColor = Color.DarkOrange
                            DataGridView1.Rows(row).Cells(2).Style.BackColor = Color.DarkOrange
                            DataGridView1.Rows(row).Cells(1).Style.ForeColor = Color.DarkOrange
                        ElseIf (DataGridView1.Rows(row).Cells(1).Value = "Selected by:" OrElse DataGridView1.Rows(row).Cells(1).Value = "Occupy by:_Selected by:") Then
                            DataGridView1.Rows(row).Cells(0).Style.BackColor = Color.DodgerBlue
                            DataGridView1.Rows(row).Cells(1).Style.BackColor = Color.DodgerBlue
                            DataGridView1.Rows(row).Cells(2).Style.BackColor = Color.DodgerBlue
                            DataGridView1.Rows(row).Cells(1).Style.ForeColor = Color.DodgerBlue
                        Else
                            ' As before, only column 1 changes for a free or unknown status.
                            DataGridView1.Rows(row).Cells(1).Style.BackColor = Color.PaleGreen
                            DataGridView1.Rows(row).Cells(1).Style.ForeColor = Color.PaleGreen
                        End If
                    Next
                    ' The computed row must lie within graph3's row count.
                    DataGridView1.FirstDisplayedScrollingRowIndex = i
                    DataGridView1.Columns(0).Width = 60
                    DataGridView1.Columns(1).Width = 120
                    DataGridView1.Columns(2).Width = 200
                    DataGridView1.ClearSelection()
                    TextBox20.Text = "Thursday" 'Text editing
                    TextBox19.Text = TextBox20.Text ' Text editing 2

                    ' As above, the new length is in place before mouseuphandler and keep_value
                    ' restores it on rejection.
                    TextBox15.Text = "30min"
                    mouseuphandler()

                    ' A refusal after the rebind keeps the Thursday table in view but restores the
                    ' saved length and buttons.
                    If (_errorrespond = 1) Then
                        _errorrespond = 0
                        TextBox15.Text = keep_value
                        RadioButton10.Checked = False
                        If (TextBox15.Text.ToString().Contains("30")) Then
                            RadioButton10.Checked = True
                        ElseIf (TextBox15.Text.ToString().Contains("45")) Then
                            RadioButton11.Checked = True
                        ElseIf (TextBox15.Text.ToString().Contains("60")) Then
                            RadioButton12.Checked = True
                        Else
                            RadioButton10.Checked = False
                            RadioButton11.Checked = False
                            RadioButton12.Checked = False
                        End If
                        ' Restored time and length for Thursday go to the shared display boxes.
                        TextBox21.Text = TextBox8.Text
                        TextBox22.Text = TextBox15.Text
                        DateTimePicker1.Visible = False
                        Exit Sub
                    End If

                End If
            End If
            ' Success and zero-time cases both end by writing 30min and Thursday.
            TextBox15.Text = "30min"
            TextBox19.Text = "Thursday"
            DateTimePicker1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same flow for Friday: time in TextBox9, length in TextBox16, table graph4 and buttons 13, 14
    ''' and 15 for 30, 45 and 60.
    ''' </summary>
    Private Sub RadioButton13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton13.Click
        NumericUpDown1.Visible = False
        ' Saved for the restore that follows a refusal.
        Dim keep_value As String = TextBox16.Text
        If (TextBox16.Text.ToString().Contains("30")) Then
            RadioButton13.Checked = True
        Else
            ' Reuses the grid only if it already shows graph4 and TextBox9 is not empty.
            If ((Me.DataGridView1.DataSource Is graph4) AndAlso (TextBox9.Text <> "")) Then
                ' The new length is in place before mouseuphandler runs. keep_value restores it
                ' on rejection.
                TextBox16.Text = "30min"
                mouseuphandler()

                ' A value of 1 is the refusal signal from mouseuphandler, and the flag is put back
                ' to 0 immediately.
                If (_errorrespond = 1) Then
                    _errorrespond = 0
                    TextBox16.Text = keep_value
                    RadioButton13.Checked = False
                    If (TextBox16.Text.ToString().Contains("30")) Then
                        RadioButton13.Checked = True
                    ElseIf (TextBox16.Text.ToString().Contains("45")) Then
                        RadioButton14.Checked = True
                    ElseIf (TextBox16.Text.ToString().Contains("60")) Then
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

            Else
                Dim i As Integer
                Dim row As Integer
                ' A zero or non-numeric Friday time skips straight to the tail.
                If (Val(TextBox9.Text) <> 0) Then

                    i = Val(TextBox9.Text)

                    If (TextBox9.Text.ToString().Contains("PM")) Then
                        If (i = 12) Then
                            i = 48
                        Else
                            ' For example, 2 PM gives 2*4+48 = 56.
                            i = (i * 4) + 48
                        End If

                    ElseIf (TextBox9.Text.ToString().Contains("AM")) Then
                        ' 12 AM is row 0, the first row of the table.
                        If (i = 12) Then
                            i = 0
                        Else
                            i = i * 4
                        End If
                    End If

                    ' Binding Friday's table replaces the grid's contents and styling target.
                    DataGridView1.DataSource = graph4
                    DataGridView1.DataMember = "Student"

                    For row = 0 To DataGridView1.RowCount - 1

                        If (DataGridView1.Rows(row).Cells(1).Value = "Occupy by:") Then
                            DataGridView1.Rows(row).Cells(0).Style.BackColor = Color.OrangeRed
                            DataGridView1.Rows(row).Cells(1).Style.BackColor = Color.OrangeRed
                            DataGridView1.Rows(row).Cells(2).Style.BackColor = Color.OrangeRed
                            DataGridView1.Rows(row).Cells(1).Style.ForeColor = Color.OrangeRed
                        ElseIf (DataGridView1.Rows(row).Cells(1).Value = "Commited to:" OrElse DataGridView1.Rows(row).Cells(1).Value = "Occupy by:_Commited to:") Then
                            DataGridView1.Rows(row).Cells(0).Style.BackColor = Color.DarkOrange
                            DataGridView1.Rows(row).Cells(1).Style.BackColor = Color.DarkOrange
                            DataGridView1.Rows(row).Cells(2).Style.BackColor = Color.DarkOrange
                            DataGridView1.Rows(row).Cells(1).Style.ForeColor = Color.DarkOrange
                        ElseIf (DataGridView1.Rows(row).Cells(1).Value = "Selected by:" OrElse DataGridView1.Rows(row).Cells(1).Value = "Occupy by:_Selected by:") Then
                            DataGridView1.Rows(row).Cells(0).Style.BackColor = Color.DodgerBlue
                            DataGridView1.Rows(row).Cells(1).Style.BackColor = Color.DodgerBlue
                            DataGridView1.Rows(row).Cells(2).Style.BackColor = Color.DodgerBlue
                            DataGridView1.Rows(row).Cells(1).Style.ForeColor = Color.DodgerBlue
                        Else
                            DataGridView1.Rows(row).Cells(1).Style.BackColor = Color.PaleGreen
                            DataGridView1.Rows(row).Cells(1).Style.ForeColor = Color.PaleGreen
                        End If
                    Next
                    ' Row i must exist in graph4, or the scroll assignment fails.
                    DataGridView1.FirstDisplayedScrollingRowIndex = i
                    DataGridView1.Columns(0).Width = 60
                    DataGridView1.Columns(1).Width = 120
                    DataGridView1.Columns(2).Width = 200
                    DataGridView1.ClearSelection()
                    TextBox20.Text = "Friday" 'Text editing

                    TextBox19.Text = TextBox20.Text


                    ' As above, the new length is in place before mouseuphandler and keep_value
                    ' restores it on rejection.
                    TextBox16.Text = "30min"
                    mouseuphandler()

                    ' The refusal check runs after the rebind and the label updates, so TextBox19
                    ' and TextBox20 already read Friday when a refusal restores the length.
                    If (_errorrespond = 1) Then
                        _errorrespond = 0
                        TextBox16.Text = keep_value
                        RadioButton13.Checked = False
                        If (TextBox16.Text.ToString().Contains("30")) Then
                            RadioButton13.Checked = True
                        ElseIf (TextBox16.Text.ToString().Contains("45")) Then
                            RadioButton14.Checked = True
                        ElseIf (TextBox16.Text.ToString().Contains("60")) Then
                            RadioButton15.Checked = True
                        Else
                            RadioButton13.Checked = False
                            RadioButton14.Checked = False
                            RadioButton15.Checked = False
                        End If
                        ' Restored Friday values go to the shared display boxes before the handler
                        ' leaves.
                        TextBox21.Text = TextBox9.Text
                        TextBox22.Text = TextBox16.Text
                        DateTimePicker1.Visible = False
                        Exit Sub
                    End If


                End If
            End If
            ' Reached when no refusal occurred, including the zero-time case, and it sets the
            ' length and Friday day label.
            TextBox16.Text = "30min"
            TextBox19.Text = "Friday"
            DateTimePicker1.Visible = False
        End If
    End Sub

End Class
