' Handles clicks on four radio buttons. Each one sets a 45-minute duration for one weekday,
' Wednesday through Saturday, and each pairs a duration box (TextBox14 to TextBox17), a time box
' (TextBox7 to TextBox10) and a grid source (graph2 to graph5). Each handler writes "45min", calls
' mouseuphandler, and then reads the shared _errorrespond flag; a value of 1 puts back the saved
' duration and its matching radio button. When the grid shows another source, the handler first
' binds that day's source, colours rows by status and scrolls to the entered hour. TextBox19 to
' TextBox22 and DateTimePicker1 are shared by all four handlers.
Partial Public Class Dialog1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on Click, not on every Checked change, so the Checked assignments below do not raise it
    ''' again.
    ''' </summary>
    Private Sub RadioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.Click
        NumericUpDown1.Visible = False
        ' Keeps the duration shown before the click so it can be restored if the 45-minute value
        ' is rejected.
        Dim temp As String = TextBox14.Text
        ' A duration already containing "45" needs no check; the button stays checked and nothing
        ' else changes.
        If TextBox14.Text.ToString.Contains("45") Then
            RadioButton8.Checked = True
        Else
            ' Wednesday's source is already bound and a time is entered, so only the duration is
            ' checked, with no rebinding. If graph2 is shown but TextBox7 is empty, Val gives 0
            ' and both branches are skipped; the duration is then written at the end without any
            ' check.
            If DataGridView1.DataSource Is graph2 AndAlso TextBox7.Text <> "" Then
                TextBox14.Text = "45min"
                ' mouseuphandler returns no value here; the outcome is read only from
                ' _errorrespond once it returns.
                mouseuphandler()
                ' A value of 1 marks a rejected change; it is reset to 0 at once so a later
                ' handler does not read a stale failure.
                If _errorrespond = 1 Then
                    _errorrespond = 0
                    TextBox14.Text = temp
                    RadioButton8.Checked = False
                    ' Re-checks the button matching the restored text. For example, "60min" checks
                    ' RadioButton9, while empty text matches nothing and clears all three. "30" is
                    ' tested first, so text holding both "30" and "60" picks RadioButton7.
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

                    ' The time and restored duration go to TextBox21 and TextBox22. Exiting skips
                    ' the closing block, so TextBox19 keeps whatever day it showed before.
                    TextBox21.Text = TextBox7.Text
                    TextBox22.Text = TextBox14.Text
                    Exit Sub
                End If
            ElseIf Val(TextBox7.Text) <> 0 Then
                Dim num1 As Integer = Val(TextBox7.Text)
                If TextBox7.Text.ToString.Contains("PM") Then
                    ' Turns the hour into a row index of four rows per hour on a 24-hour clock. "3
                    ' PM" gives 3*4+48 = 60, "12 PM" gives 48, "9 AM" gives 36 and "12 AM" gives
                    ' 0. PM is tested first, and text with neither AM nor PM leaves the bare hour,
                    ' such as 9.
                    num1 = If(num1 = 12, num1 * 4, num1 * 4 + 48)
                ElseIf TextBox7.Text.ToString.Contains("AM") Then
                    num1 = If(num1 = 12, 0, num1 * 4)
                End If

                ' Binding graph2 with DataMember "Student" replaces the rows, so the colouring
                ' below has to come after this assignment.
                DataGridView1.DataSource = graph2
                DataGridView1.DataMember = "Student"
                ' Column 1 holds a status string, and only exact matches choose a colour. Setting
                ' ForeColor equal to BackColor hides the status text inside its cell.
                For i As Integer = 0 To DataGridView1.RowCount - 1
                    If DataGridView1.Rows(i).Cells(1).Value = "Occupy by:" Then
                        ' "Occupy by:" on its own colours all three cells OrangeRed.
                        DataGridView1.Rows(i).Cells(0).Style.BackColor = Color.OrangeRed
                        DataGridView1.Rows(i).Cells(1).Style.BackColor = Color.OrangeRed
                        DataGridView1.Rows(i).Cells(2).Style.BackColor = Color.OrangeRed
                        DataGridView1.Rows(i).Cells(1).Style.ForeColor = Color.OrangeRed
                    ElseIf DataGridView1.Rows(i).Cells(1).Value = "Commited to:" OrElse _
                    DataGridView1.Rows(i).Cells(1).Value = "Occupy by:_Commited to:" Then
                        ' The combined "Occupy by:_Commited to:" counts as committed, so it takes
                        ' DarkOrange instead of OrangeRed.
                        DataGridView1.Rows(i).Cells(0).Style.BackColor = Color.DarkOrange
                        DataGridView1.Rows(i).Cells(1).Style.BackColor = Color.DarkOrange
                        DataGridView1.Rows(i).Cells(2).Style.BackColor = Color.DarkOrange
                        DataGridView1.Rows(i).Cells(1).Style.ForeColor = Color.DarkOrange
                    ElseIf DataGridView1.Rows(i).Cells(1).Value = "Selected by:" OrElse _
                    DataGridView1.Rows(i).Cells(1).Value = "Occupy by:_Selected by:" Then
                        ' Likewise, the combined occupied-and-selected value takes DodgerBlue.
                        DataGridView1.Rows(i).Cells(0).Style.BackColor = Color.DodgerBlue
                        DataGridView1.Rows(i).Cells(1).Style.BackColor = Color.DodgerBlue
                        DataGridView1.Rows(i).Cells(2).Style.BackColor = Color.DodgerBlue
                        DataGridView1.Rows(i).Cells(1).Style.ForeColor = Color.DodgerBlue
                    Else
                        ' Any other status colours only the status cell, leaving columns 0 and 2
                        ' with their current style.
                        DataGridView1.Rows(i).Cells(1).Style.BackColor = Color.PaleGreen
                        DataGridView1.Rows(i).Cells(1).Style.ForeColor = Color.PaleGreen
                    End If

                Next i
                ' The grid needs more than num1 rows at this point; "3 PM" scrolls to row 60,
                ' which needs at least 61 rows.
                DataGridView1.FirstDisplayedScrollingRowIndex = num1
                DataGridView1.Columns(0).Width = 60
                DataGridView1.Columns(1).Width = 120
                DataGridView1.Columns(2).Width = 200
                DataGridView1.ClearSelection()
                ' Both day boxes are set before the check, so after a rejection they still read
                ' Wednesday even though the duration reverts.
                TextBox20.Text = "Wednesday"
                TextBox19.Text = TextBox20.Text
                ' Here too the duration is written before the check, and put back on failure.
                TextBox14.Text = "45min"
                mouseuphandler()
                If _errorrespond = 1 Then
                    _errorrespond = 0
                    TextBox14.Text = temp
                    RadioButton8.Checked = False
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

                    TextBox21.Text = TextBox7.Text
                    TextBox22.Text = TextBox14.Text
                    ' Unlike the first rejection path, this one also hides DateTimePicker1,
                    ' because it leaves before the shared hide at the end.
                    DateTimePicker1.Visible = False
                    Exit Sub
                End If
            End If
            ' Reached after a passed check in either branch, or with no check at all when neither
            ' branch applied. TextBox19 takes the day name here even when the grid was not
            ' rebound.
            TextBox14.Text = "45min"
            TextBox19.Text = "Wednesday"
            DateTimePicker1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Thursday counterpart: TextBox15 holds the duration, TextBox8 the time and graph3 the source,
    ''' with RadioButton10 and RadioButton12 as the 30- and 60-minute choices.
    ''' </summary>
    Private Sub RadioButton11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.Click
        NumericUpDown1.Visible = False
        ' Saved so a rejected change can be undone below.
        Dim temp As String = TextBox15.Text
        If TextBox15.Text.ToString.Contains("45") Then
            RadioButton11.Checked = True
        Else
            ' Skips rebinding when graph3 is already shown with a time in TextBox8; an empty
            ' TextBox8 falls through to the unchecked write at the end.
            If DataGridView1.DataSource Is graph3 AndAlso TextBox8.Text <> "" Then
                TextBox15.Text = "45min"
                mouseuphandler()
                ' The flag is cleared as soon as it is read, so the next handler starts from 0.
                If _errorrespond = 1 Then
                    _errorrespond = 0
                    TextBox15.Text = temp
                    RadioButton11.Checked = False
                    ' For example, a saved "30min" re-checks RadioButton10.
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

                    ' After copying to the shared boxes, the handler leaves without touching
                    ' TextBox19 or DateTimePicker1.
                    TextBox21.Text = TextBox8.Text
                    TextBox22.Text = TextBox15.Text
                    Exit Sub
                End If
            ElseIf Val(TextBox8.Text) <> 0 Then
                Dim num1 As Integer = Val(TextBox8.Text)
                If TextBox8.Text.ToString.Contains("PM") Then
                    ' "12 PM" stays 48 and "1 PM" gives 1*4+48 = 52; without AM or PM the bare
                    ' hour is used as the row.
                    num1 = If(num1 = 12, num1 * 4, num1 * 4 + 48)
                ElseIf TextBox8.Text.ToString.Contains("AM") Then
                    num1 = If(num1 = 12, 0, num1 * 4)
                End If
                ' Binding must come before the loop, since the loop reads the rows of graph3.
                DataGridView1.DataSource = graph3
                DataGridView1.DataMember = "Student"
                ' The status colouring is the same as in the other three handlers, so a change to
                ' the scheme has to be made in all four.
                For i As Integer = 0 To DataGridView1.RowCount - 1
                    If DataGridView1.Rows(i).Cells(1).Value = "Occupy by:" Then
                        DataGridView1.Rows(i).Cells(0).Style.BackColor = Color.OrangeRed
                        DataGridView1.Rows(i).Cells(1).Style.BackColor = Color.OrangeRed
                        DataGridView1.Rows(i).Cells(2).Style.BackColor = Color.OrangeRed
                        DataGridView1.Rows(i).Cells(1).Style.ForeColor = Color.OrangeRed
                    ElseIf DataGridView1.Rows(i).Cells(1).Value = "Commited to:" OrElse
                    DataGridView1.Rows(i).Cells(1).Value = "Occupy by:_Commited to:" Then
                        DataGridView1.Rows(i).Cells(0).Style.BackColor = Color.DarkOrange
                        DataGridView1.Rows(i).Cells(1).Style.BackColor = Color.DarkOrange
                        DataGridView1.Rows(i).Cells(2).Style.BackColor = Color.DarkOrange
                        DataGridView1.Rows(i).Cells(1).Style.ForeColor = Color.DarkOrange
                    ElseIf DataGridView1.Rows(i).Cells(1).Value = "Selected by:" OrElse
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
                ' Scrolling to row 40 for "10 AM" needs at least 41 rows in graph3.
                DataGridView1.FirstDisplayedScrollingRowIndex = num1
                DataGridView1.Columns(0).Width = 60
                DataGridView1.Columns(1).Width = 120
                DataGridView1.Columns(2).Width = 200
                DataGridView1.ClearSelection()
                ' Thursday is shown in both day boxes even if the check below fails.
                TextBox20.Text = "Thursday"
                TextBox19.Text = TextBox20.Text
                ' The new duration is checked, and the saved one is put back on failure.
                TextBox15.Text = "45min"
                mouseuphandler()
                ' A rejection restores TextBox15 and its button, and also hides DateTimePicker1.
                If _errorrespond = 1 Then
                    _errorrespond = 0
                    TextBox15.Text = temp
                    RadioButton11.Checked = False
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
            ' Runs after a passed check, or directly when no time was entered, in which case no
            ' check was made.
            TextBox15.Text = "45min"
            TextBox19.Text = "Thursday"
            DateTimePicker1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Friday counterpart: TextBox16 holds the duration, TextBox9 the time and graph4 the source,
    ''' with RadioButton13 and RadioButton15 as the 30- and 60-minute choices.
    ''' </summary>
    Private Sub RadioButton14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton14.Click
        NumericUpDown1.Visible = False
        Dim temp As String = TextBox16.Text
        ' An existing 45-minute value leaves everything unchanged.
        If TextBox16.Text.ToString.Contains("45") Then
            RadioButton14.Checked = True
        Else
            ' Only the duration is checked when graph4 is already bound and TextBox9 is not empty.
            If DataGridView1.DataSource Is graph4 AndAlso TextBox9.Text <> "" Then
                TextBox16.Text = "45min"
                mouseuphandler()
                ' _errorrespond is reset before the restore, so it is 0 again on every exit.
                If _errorrespond = 1 Then
                    _errorrespond = 0
                    TextBox16.Text = temp
                    RadioButton14.Checked = False
                    ' Restored text with no "30", "45" or "60" leaves all three Friday buttons
                    ' unchecked.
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
                Dim num1 As Integer = Val(TextBox9.Text)
                If TextBox9.Text.ToString.Contains("PM") Then
                    ' "11 PM" gives 11*4+48 = 92, and "8 PM" gives 80.
                    num1 = If(num1 = 12, num1 * 4, num1 * 4 + 48)
                ElseIf TextBox9.Text.ToString.Contains("AM") Then
                    num1 = If(num1 = 12, 0, num1 * 4)
                End If
                ' Rebinding discards the grid's current rows and styles, and the loop below
                ' recolours them.
                DataGridView1.DataSource = graph4
                DataGridView1.DataMember = "Student"
                For i As Integer = 0 To DataGridView1.RowCount - 1
                    If DataGridView1.Rows(i).Cells(1).Value = "Occupy by:" Then
                        DataGridView1.Rows(i).Cells(0).Style.BackColor = Color.OrangeRed
                        DataGridView1.Rows(i).Cells(1).Style.BackColor = Color.OrangeRed
                        DataGridView1.Rows(i).Cells(2).Style.BackColor = Color.OrangeRed
                        DataGridView1.Rows(i).Cells(1).Style.ForeColor = Color.OrangeRed
                    ElseIf DataGridView1.Rows(i).Cells(1).Value = "Commited to:" OrElse
                    DataGridView1.Rows(i).Cells(1).Value = "Occupy by:_Commited to:" Then
                        DataGridView1.Rows(i).Cells(0).Style.BackColor = Color.DarkOrange
                        DataGridView1.Rows(i).Cells(1).Style.BackColor = Color.DarkOrange
                        DataGridView1.Rows(i).Cells(2).Style.BackColor = Color.DarkOrange
                        DataGridView1.Rows(i).Cells(1).Style.ForeColor = Color.DarkOrange
                    ElseIf DataGridView1.Rows(i).Cells(1).Value = "Selected by:" OrElse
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
                ' Row 92 for "11 PM" needs at least 93 rows in graph4.
                DataGridView1.FirstDisplayedScrollingRowIndex = num1
                DataGridView1.Columns(0).Width = 60
                DataGridView1.Columns(1).Width = 120
                DataGridView1.Columns(2).Width = 200
                DataGridView1.ClearSelection()
                ' TextBox20 is set first and then copied to TextBox19, so both read Friday.
                TextBox20.Text = "Friday"
                TextBox19.Text = TextBox20.Text
                ' The new duration is checked, and the saved one is put back on failure.
                TextBox16.Text = "45min"
                mouseuphandler()
                ' On rejection the saved duration returns, TextBox21 and TextBox22 get the time
                ' and the duration, and the date picker is hidden.
                If _errorrespond = 1 Then
                    _errorrespond = 0
                    TextBox16.Text = temp
                    RadioButton14.Checked = False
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
            ' The closing block writes the duration again even when it was already written before
            ' a passed check.
            TextBox16.Text = "45min"
            TextBox19.Text = "Friday"
            DateTimePicker1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Saturday counterpart: TextBox17 holds the duration, TextBox10 the time and graph5 the
    ''' source, with RadioButton16 and RadioButton18 as the 30- and 60-minute choices.
    ''' </summary>
    Private Sub RadioButton17_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton17.Click
        NumericUpDown1.Visible = False
        ' Holds the previous duration for the undo path.
        Dim temp As String = TextBox17.Text
        If TextBox17.Text.ToString.Contains("45") Then
            RadioButton17.Checked = True
        Else
            ' Already showing graph5 with a time entered: only the new duration is checked.
            If DataGridView1.DataSource Is graph5 AndAlso TextBox10.Text <> "" Then
                TextBox17.Text = "45min"
                mouseuphandler()
                ' Reads and clears the flag left by mouseuphandler.
                If _errorrespond = 1 Then
                    _errorrespond = 0
                    TextBox17.Text = temp
                    RadioButton17.Checked = False
                    ' For example, a saved "60min" re-checks RadioButton18 after RadioButton17 is
                    ' cleared.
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
                ' "6 AM" gives Val 6, which becomes row 24 below.
                Dim num1 As Integer = Val(TextBox10.Text)
                If TextBox10.Text.ToString.Contains("PM") Then
                    ' "12 PM" maps to 48, the same row as 12 on a 24-hour clock; other PM hours
                    ' add 48 after multiplying by four.
                    num1 = If(num1 = 12, num1 * 4, num1 * 4 + 48)
                ElseIf TextBox10.Text.ToString.Contains("AM") Then
                    num1 = If(num1 = 12, 0, num1 * 4)
                End If
                ' graph5 must be bound before the rows can be coloured.
                DataGridView1.DataSource = graph5
                DataGridView1.DataMember = "Student"
                For i As Integer = 0 To DataGridView1.RowCount - 1
                    If DataGridView1.Rows(i).Cells(1).Value = "Occupy by:" Then
                        DataGridView1.Rows(i).Cells(0).Style.BackColor = Color.OrangeRed
                        DataGridView1.Rows(i).Cells(1).Style.BackColor = Color.OrangeRed
                        DataGridView1.Rows(i).Cells(2).Style.BackColor = Color.OrangeRed
                        DataGridView1.Rows(i).Cells(1).Style.ForeColor = Color.OrangeRed
                    ElseIf DataGridView1.Rows(i).Cells(1).Value = "Commited to:" OrElse
                    DataGridView1.Rows(i).Cells(1).Value = "Occupy by:_Commited to:" Then
                        DataGridView1.Rows(i).Cells(0).Style.BackColor = Color.DarkOrange
                        DataGridView1.Rows(i).Cells(1).Style.BackColor = Color.DarkOrange
                        DataGridView1.Rows(i).Cells(2).Style.BackColor = Color.DarkOrange
                        DataGridView1.Rows(i).Cells(1).Style.ForeColor = Color.DarkOrange
                    ElseIf DataGridView1.Rows(i).Cells(1).Value = "Selected by:" OrElse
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
                ' Row 24 for "6 AM" needs at least 25 rows in graph5.
                DataGridView1.FirstDisplayedScrollingRowIndex = num1
                DataGridView1.Columns(0).Width = 60
                DataGridView1.Columns(1).Width = 120
                DataGridView1.Columns(2).Width = 200
                DataGridView1.ClearSelection()
                ' Saturday is written before the check and is not undone on rejection.
                TextBox20.Text = "Saturday"
                TextBox19.Text = TextBox20.Text
                ' The new duration is checked, and the saved one is put back on failure.
                TextBox17.Text = "45min"
                mouseuphandler()
                ' This rejection path also hides DateTimePicker1 before leaving.
                If _errorrespond = 1 Then
                    _errorrespond = 0
                    TextBox17.Text = temp
                    RadioButton17.Checked = False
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
            ' Without a time or a bound graph5, this sets the duration with no call to
            ' mouseuphandler.
            TextBox17.Text = "45min"
            TextBox19.Text = "Saturday"
            DateTimePicker1.Visible = False
        End If
    End Sub

End Class
