' Gives four start-time boxes, one each for Monday to Thursday, the same click-or-focus behaviour.
' Each one puts the day's name in TextBox19, rebinds DataGridView1 to that day's data (graph0 to
' graph3, member "Student") and recolours every row from the marker text in its second column. If
' no date picker is open and the box holds a nonzero hour, the grid scrolls to that hour's row.
' Otherwise a time chosen in DateTimePicker1 is copied into the box when _LabelClick names the
' same day, and mouseuphandler is called once both this box and its partner box (TextBox12 to
' TextBox15) are filled. The picker and _LabelClick must therefore be set before the box gains
' focus, and _errorrespond carries mouseuphandler's verdict back so a rejected time can be undone.
Partial Public Class Dialog1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read right after mouseuphandler returns: the handlers treat 1 as a rejected time, restore
    ''' the box's earlier text and set the flag back to 0 so the next attempt starts clean.
    ''' </summary>
    Private _errorrespond As Integer

    ''' <summary>
    ''' Handles both Click and GotFocus, so tabbing into the Monday box does the same work as
    ''' clicking it, and a click on an unfocused box can run the body twice in a row.
    ''' </summary>
    Private Sub TextBox1_CellMouseClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.Click, TextBox1.GotFocus
        TextBox19.Text = "Monday"
        NumericUpDown1.Visible = False
        ' Rebinding to graph0 replaces whichever day was shown before, and the "Student" member
        ' picks which part of that source fills the rows.
        DataGridView1.DataSource = graph0
        DataGridView1.DataMember = "Student"
        Dim r As Integer = 0
        Dim staticstr As String
        Dim startRow As Integer
        ' Walks every row and cuts column 1 down to its status marker, coloured so the marker text
        ' blends into its own background; the grid then reads as coloured blocks while the cell
        ' value still holds the marker.
        For r = 0 To DataGridView1.RowCount - 1 Step 1
            ' The combined markers are tested first because Contains is a substring test: a cell
            ' holding "Occupy by:_Commited to:" also contains "Occupy by:" and would be painted
            ' OrangeRed if the order were swapped.
            If DataGridView1.Rows(r).Cells(1).Value.ToString.Contains("Occupy by:_Commited to:") = True Then
                ' Overwrites the cell with the bare marker, dropping any text that followed it.
                DataGridView1.Rows(r).Cells(1).Value = "Occupy by:_Commited to:"
                DataGridView1.Rows(r).Cells(0).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(r).Cells(1).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(r).Cells(2).Style.BackColor = Color.DarkOrange
                ' Setting ForeColor to the same colour as BackColor hides the marker text; only
                ' column 1 gets this, so columns 0 and 2 stay readable on the DarkOrange
                ' background.
                DataGridView1.Rows(r).Cells(1).Style.ForeColor = Color.DarkOrange
            ElseIf DataGridView1.Rows(r).Cells(1).Value.ToString.Contains("Occupy by:_Selected by:") = True Then
                DataGridView1.Rows(r).Cells(1).Value = "Occupy by:_Selected by:"
                DataGridView1.Rows(r).Cells(0).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(r).Cells(1).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(r).Cells(2).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(r).Cells(1).Style.ForeColor = Color.DodgerBlue
            ElseIf DataGridView1.Rows(r).Cells(1).Value.ToString.Contains("Occupy by:") = True Then
                DataGridView1.Rows(r).Cells(1).Value = "Occupy by:"
                DataGridView1.Rows(r).Cells(0).Style.BackColor = Color.OrangeRed
                DataGridView1.Rows(r).Cells(1).Style.BackColor = Color.OrangeRed
                DataGridView1.Rows(r).Cells(2).Style.BackColor = Color.OrangeRed
                DataGridView1.Rows(r).Cells(1).Style.ForeColor = Color.OrangeRed
            ElseIf DataGridView1.Rows(r).Cells(1).Value.ToString.Contains("Commited to:") = True Then
                DataGridView1.Rows(r).Cells(1).Value = "Commited to:"
                DataGridView1.Rows(r).Cells(0).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(r).Cells(1).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(r).Cells(2).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(r).Cells(1).Style.ForeColor = Color.DarkOrange
            ElseIf DataGridView1.Rows(r).Cells(1).Value.ToString.Contains("Selected by:") = True Then
                DataGridView1.Rows(r).Cells(1).Value = "Selected by:"
                DataGridView1.Rows(r).Cells(0).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(r).Cells(1).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(r).Cells(2).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(r).Cells(1).Style.ForeColor = Color.DodgerBlue

            Else
                ' Rows with no marker keep their text but have it hidden in PaleGreen; columns 0
                ' and 2 keep whatever style they already had.
                DataGridView1.Rows(r).Cells(1).Style.BackColor = Color.PaleGreen
                DataGridView1.Rows(r).Cells(1).Style.ForeColor = Color.PaleGreen

            End If
        Next
        ' Clears the grid's default current-cell highlight, which would otherwise cover the colour
        ' of that cell.
        DataGridView1.ClearSelection()
        ' Starts empty, so if the picker branch below does not run and mouseuphandler still
        ' rejects, restoring staticstr clears the box.
        staticstr = ""

        ' Uses And, not AndAlso, so both tests are always evaluated. Val returns 0 for empty text
        ' or text starting with a non-digit, which sends those cases to the Else branch.
        If DateTimePicker1.Visible = False And Val(TextBox1.Text) <> 0 Then

            ' Val reads only the leading number, so "9:30 AM" gives 9 and the minutes are dropped;
            ' the hour is then mapped to a row at four rows per hour.
            startRow = Val(TextBox1.Text)
            If TextBox1.Text.ToString.Contains("PM") = True Then
                If startRow = 12 Then
                    ' 12 PM is noon and lands on row 48, the first afternoon row.
                    startRow = 48
                Else
                    ' Example: "3:00 PM" gives 3 * 4 + 48 = 60, that is 48 morning rows plus 12
                    ' rows for three afternoon hours.
                    startRow = startRow * 4 + 48
                End If

            ElseIf TextBox1.Text.ToString.Contains("AM") = True Then
                If startRow = 12 Then
                    ' 12 AM is midnight, so it maps to the top row instead of 48.
                    startRow = 0
                Else
                    ' Example: "9:45 AM" gives 9 * 4 = 36. Text with neither AM nor PM skips both
                    ' branches and leaves startRow at the raw hour number.
                    startRow = startRow * 4
                End If
            End If

            ' Scrolls so that this row is the first one visible. The index must be below RowCount,
            ' so "3:00 PM" needs at least 61 rows.
            DataGridView1.FirstDisplayedScrollingRowIndex = startRow

            ' Widths are set again on each call because rebinding the DataSource can regenerate
            ' the columns with default widths.
            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200

        Else
            ' Only a picker opened for Monday ("Mon" in _LabelClick) is taken here, so a picker
            ' left open for another day does not fill this box.
            If DateTimePicker1.Visible = True And _LabelClick = "Mon" Then
                DateTimePicker1.BringToFront()
                DateTimePicker1.Location = New Point(TextBox1.Location.X, TextBox1.Location.Y + TextBox1.Height)
                ' Keeps the box's current text before overwriting it, so a rejection from
                ' mouseuphandler can put it back.
                staticstr = TextBox1.Text
                TextBox1.Text = DateTimePicker1.Text
                DateTimePicker1.Visible = False
                ' Resets the picker to the current time of day, so it next opens at the present
                ' time and not at the last pick.
                DateTimePicker1.Text = TimeOfDay
            End If
            ' mouseuphandler runs only when both the Monday start box and TextBox12 are filled;
            ' with either one empty the new text stays without that call.
            If TextBox1.Text <> "" And TextBox12.Text <> "" Then
                mouseuphandler()
                ' On rejection the early return also skips the width and sort setup below for this
                ' call.
                If _errorrespond = 1 Then
                    _errorrespond = 0
                    TextBox1.Text = staticstr
                    Return
                End If
            End If
            DateTimePicker1.Visible = False

            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200
            ' Sorting is turned off because row position stands for time: startRow indexes rows by
            ' hour, so a header click that reordered them would scroll to the wrong slot.
            DataGridView1.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView1.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView1.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
        End If

    End Sub

    ''' <summary>
    ''' Same flow as the Monday handler, tied to TextBox6, graph1, the "Tue" tag and partner box
    ''' TextBox13.
    ''' </summary>
    Private Sub TextBox6_CellMouseClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.Click, TextBox6.GotFocus
        TextBox19.Text = "Tuesday"
        NumericUpDown1.Visible = False
        DataGridView1.DataSource = graph1
        DataGridView1.DataMember = "Student"
        Dim r As Integer = 0
        Dim staticstr As String
        Dim startRow As Integer
        ' The marker order and colours match the other day handlers, so a marker shows in the same
        ' colour whichever day is in the shared grid.
        For r = 0 To DataGridView1.RowCount - 1 Step 1
            If DataGridView1.Rows(r).Cells(1).Value.ToString.Contains("Occupy by:_Commited to:") = True Then
                DataGridView1.Rows(r).Cells(1).Value = "Occupy by:_Commited to:"
                DataGridView1.Rows(r).Cells(0).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(r).Cells(1).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(r).Cells(2).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(r).Cells(1).Style.ForeColor = Color.DarkOrange
            ElseIf DataGridView1.Rows(r).Cells(1).Value.ToString.Contains("Occupy by:_Selected by:") = True Then
                DataGridView1.Rows(r).Cells(1).Value = "Occupy by:_Selected by:"
                DataGridView1.Rows(r).Cells(0).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(r).Cells(1).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(r).Cells(2).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(r).Cells(1).Style.ForeColor = Color.DodgerBlue
            ElseIf DataGridView1.Rows(r).Cells(1).Value.ToString.Contains("Occupy by:") = True Then
                DataGridView1.Rows(r).Cells(1).Value = "Occupy by:"
                DataGridView1.Rows(r).Cells(0).Style.BackColor = Color.OrangeRed
                DataGridView1.Rows(r).Cells(1).Style.BackColor = Color.OrangeRed
                DataGridView1.Rows(r).Cells(2).Style.BackColor = Color.OrangeRed
                DataGridView1.Rows(r).Cells(1).Style.ForeColor = Color.OrangeRed
            ElseIf DataGridView1.Rows(r).Cells(1).Value.ToString.Contains("Commited to:") = True Then
                DataGridView1.Rows(r).Cells(1).Value = "Commited to:"
                DataGridView1.Rows(r).Cells(0).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(r).Cells(1).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(r).Cells(2).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(r).Cells(1).Style.ForeColor = Color.DarkOrange
            ElseIf DataGridView1.Rows(r).Cells(1).Value.ToString.Contains("Selected by:") = True Then
                DataGridView1.Rows(r).Cells(1).Value = "Selected by:"
                DataGridView1.Rows(r).Cells(0).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(r).Cells(1).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(r).Cells(2).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(r).Cells(1).Style.ForeColor = Color.DodgerBlue

            Else
                DataGridView1.Rows(r).Cells(1).Style.BackColor = Color.PaleGreen
                DataGridView1.Rows(r).Cells(1).Style.ForeColor = Color.PaleGreen
            End If
        Next
        DataGridView1.ClearSelection()
        staticstr = ""

        ' Example: "12:15 PM" passes with Val giving 12 and takes the PM branch to row 48.
        If DateTimePicker1.Visible = False And Val(TextBox6.Text) <> 0 Then

            startRow = Val(TextBox6.Text)
            If TextBox6.Text.ToString.Contains("PM") = True Then
                If startRow = 12 Then
                    startRow = 48
                Else
                    startRow = startRow * 4 + 48
                End If

            ElseIf TextBox6.Text.ToString.Contains("AM") = True Then
                If startRow = 12 Then
                    startRow = 0
                Else
                    startRow = startRow * 4
                End If
            End If
            ' Example: "11 PM" gives 11 * 4 + 48 = 92, so graph1's table needs at least 93 rows
            ' for this scroll to succeed.
            DataGridView1.FirstDisplayedScrollingRowIndex = startRow
            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200


        Else
            ' The picker's text is taken only when it was opened for Tuesday; otherwise the box
            ' keeps whatever was typed.
            If DateTimePicker1.Visible = True And _LabelClick = "Tue" Then
                DateTimePicker1.BringToFront()
                DateTimePicker1.Location = New Point(TextBox6.Location.X, TextBox6.Location.Y + TextBox6.Height)
                staticstr = TextBox6.Text
                TextBox6.Text = DateTimePicker1.Text
                DateTimePicker1.Visible = False
                DateTimePicker1.Text = TimeOfDay
            End If
            ' TextBox13 is Tuesday's partner box; both must be non-empty before mouseuphandler is
            ' asked.
            If TextBox6.Text <> "" And TextBox13.Text <> "" Then
                mouseuphandler()
                If _errorrespond = 1 Then
                    _errorrespond = 0
                    ' Puts back the text saved before the picker's value was copied in, or empties
                    ' the box if no picker value was copied.
                    TextBox6.Text = staticstr
                    Return
                End If
            End If
            DateTimePicker1.Visible = False
            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200

            ' Disabled here for the same reason as in the other handlers, since graph1's rows are
            ' also indexed by time.
            DataGridView1.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView1.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView1.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
        End If
    End Sub

    ''' <summary>
    ''' Wednesday version: TextBox7 feeds graph2, the "Wed" tag and partner box TextBox14.
    ''' </summary>
    Private Sub TextBox7_CellMouseClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.Click, TextBox7.GotFocus
        TextBox19.Text = "Wednesday"
        NumericUpDown1.Visible = False
        DataGridView1.DataSource = graph2
        DataGridView1.DataMember = "Student"
        Dim r As Integer = 0
        Dim startRow As Integer
        Dim staticstr As String

        For r = 0 To DataGridView1.RowCount - 1 Step 1

            ' A cell holding both "Occupy by:" and "Selected by:" only as the combined marker is
            ' caught here first and painted DodgerBlue, not OrangeRed.
            If DataGridView1.Rows(r).Cells(1).Value.ToString.Contains("Occupy by:_Commited to:") = True Then
                DataGridView1.Rows(r).Cells(1).Value = "Occupy by:_Commited to:"
                DataGridView1.Rows(r).Cells(0).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(r).Cells(1).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(r).Cells(2).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(r).Cells(1).Style.ForeColor = Color.DarkOrange
            ElseIf DataGridView1.Rows(r).Cells(1).Value.ToString.Contains("Occupy by:_Selected by:") = True Then
                DataGridView1.Rows(r).Cells(1).Value = "Occupy by:_Selected by:"
                DataGridView1.Rows(r).Cells(0).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(r).Cells(1).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(r).Cells(2).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(r).Cells(1).Style.ForeColor = Color.DodgerBlue
            ElseIf DataGridView1.Rows(r).Cells(1).Value.ToString.Contains("Occupy by:") = True Then
                DataGridView1.Rows(r).Cells(1).Value = "Occupy by:"
                DataGridView1.Rows(r).Cells(0).Style.BackColor = Color.OrangeRed
                DataGridView1.Rows(r).Cells(1).Style.BackColor = Color.OrangeRed
                DataGridView1.Rows(r).Cells(2).Style.BackColor = Color.OrangeRed
                DataGridView1.Rows(r).Cells(1).Style.ForeColor = Color.OrangeRed
            ElseIf DataGridView1.Rows(r).Cells(1).Value.ToString.Contains("Commited to:") = True Then
                DataGridView1.Rows(r).Cells(1).Value = "Commited to:"
                DataGridView1.Rows(r).Cells(0).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(r).Cells(1).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(r).Cells(2).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(r).Cells(1).Style.ForeColor = Color.DarkOrange
            ElseIf DataGridView1.Rows(r).Cells(1).Value.ToString.Contains("Selected by:") = True Then
                DataGridView1.Rows(r).Cells(1).Value = "Selected by:"
                DataGridView1.Rows(r).Cells(0).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(r).Cells(1).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(r).Cells(2).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(r).Cells(1).Style.ForeColor = Color.DodgerBlue

            Else
                DataGridView1.Rows(r).Cells(1).Style.BackColor = Color.PaleGreen
                DataGridView1.Rows(r).Cells(1).Style.ForeColor = Color.PaleGreen
            End If
        Next
        DataGridView1.ClearSelection()
        staticstr = ""

        ' An empty TextBox7 fails the Val test and goes straight to the picker and mouseuphandler
        ' logic below.
        If DateTimePicker1.Visible = False And Val(TextBox7.Text) <> 0 Then

            startRow = Val(TextBox7.Text)

            ' Only the presence of "PM" or "AM" picks the formula; "7 pm" in lower case matches
            ' neither because Contains is case-sensitive, so it scrolls to row 7.
            If TextBox7.Text.ToString.Contains("PM") = True Then
                If startRow = 12 Then
                    startRow = 48
                Else
                    startRow = startRow * 4 + 48
                End If

            ElseIf TextBox7.Text.ToString.Contains("AM") = True Then
                If startRow = 12 Then
                    startRow = 0
                Else
                    startRow = startRow * 4
                End If
            End If

            DataGridView1.FirstDisplayedScrollingRowIndex = startRow

            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200

        Else
            ' With the picker open for another day, nothing is copied and staticstr stays empty
            ' for the check below.
            If DateTimePicker1.Visible = True And _LabelClick = "Wed" Then
                DateTimePicker1.BringToFront()
                DateTimePicker1.Location = New Point(TextBox7.Location.X, TextBox7.Location.Y + TextBox7.Height)
                staticstr = TextBox7.Text
                TextBox7.Text = DateTimePicker1.Text
                DateTimePicker1.Visible = False
                DateTimePicker1.Text = TimeOfDay
            End If
            ' TextBox14 is Wednesday's partner box; mouseuphandler is skipped unless both boxes
            ' hold text.
            If TextBox7.Text <> "" And TextBox14.Text <> "" Then
                mouseuphandler()
                If _errorrespond = 1 Then
                    _errorrespond = 0
                    ' Returning here leaves the grid bound to graph2 and recoloured, but without
                    ' the width and sort settings below.
                    TextBox7.Text = staticstr
                    Return
                End If
            End If
            DateTimePicker1.Visible = False


            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200

            ' Keeps graph2's rows in time order so later scrolls land on the right hour.
            DataGridView1.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView1.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView1.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
        End If
    End Sub

    ''' <summary>
    ''' Thursday version: TextBox8 feeds graph3, the "Thu" tag and partner box TextBox15.
    ''' </summary>
    Private Sub TextBox8_CellMouseClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.Click, TextBox8.GotFocus
        TextBox19.Text = "Thursday"
        NumericUpDown1.Visible = False
        DataGridView1.DataSource = graph3
        DataGridView1.DataMember = "Student"
        Dim r As Integer = 0
        Dim staticstr As String
        Dim startRow As Integer
        ' Every row is restyled on each call, because rebinding to graph3 shows rows whose earlier
        ' styling has not carried over.
        For r = 0 To DataGridView1.RowCount - 1 Step 1

            If DataGridView1.Rows(r).Cells(1).Value.ToString.Contains("Occupy by:_Commited to:") = True Then
                DataGridView1.Rows(r).Cells(1).Value = "Occupy by:_Commited to:"
                DataGridView1.Rows(r).Cells(0).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(r).Cells(1).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(r).Cells(2).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(r).Cells(1).Style.ForeColor = Color.DarkOrange
            ElseIf DataGridView1.Rows(r).Cells(1).Value.ToString.Contains("Occupy by:_Selected by:") = True Then
                DataGridView1.Rows(r).Cells(1).Value = "Occupy by:_Selected by:"
                DataGridView1.Rows(r).Cells(0).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(r).Cells(1).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(r).Cells(2).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(r).Cells(1).Style.ForeColor = Color.DodgerBlue
            ElseIf DataGridView1.Rows(r).Cells(1).Value.ToString.Contains("Occupy by:") = True Then
                DataGridView1.Rows(r).Cells(1).Value = "Occupy by:"
                DataGridView1.Rows(r).Cells(0).Style.BackColor = Color.OrangeRed
                DataGridView1.Rows(r).Cells(1).Style.BackColor = Color.OrangeRed
                DataGridView1.Rows(r).Cells(2).Style.BackColor = Color.OrangeRed
                DataGridView1.Rows(r).Cells(1).Style.ForeColor = Color.OrangeRed
            ElseIf DataGridView1.Rows(r).Cells(1).Value.ToString.Contains("Commited to:") = True Then
                DataGridView1.Rows(r).Cells(1).Value = "Commited to:"
                DataGridView1.Rows(r).Cells(0).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(r).Cells(1).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(r).Cells(2).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(r).Cells(1).Style.ForeColor = Color.DarkOrange
            ElseIf DataGridView1.Rows(r).Cells(1).Value.ToString.Contains("Selected by:") = True Then
                DataGridView1.Rows(r).Cells(1).Value = "Selected by:"
                DataGridView1.Rows(r).Cells(0).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(r).Cells(1).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(r).Cells(2).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(r).Cells(1).Style.ForeColor = Color.DodgerBlue

            Else
                DataGridView1.Rows(r).Cells(1).Style.BackColor = Color.PaleGreen
                DataGridView1.Rows(r).Cells(1).Style.ForeColor = Color.PaleGreen
            End If
        Next
        DataGridView1.ClearSelection()
        staticstr = ""
        ' Example: "1:30 PM" passes with Val giving 1 and, below, maps to 1 * 4 + 48 = 52.
        If DateTimePicker1.Visible = False And Val(TextBox8.Text) <> 0 Then
            startRow = Val(TextBox8.Text)
            ' Text holding both "PM" and "AM" takes the PM branch, since it is tested first.
            If TextBox8.Text.ToString.Contains("PM") = True Then
                If startRow = 12 Then
                    startRow = 48
                Else
                    startRow = startRow * 4 + 48
                End If
            ElseIf TextBox8.Text.ToString.Contains("AM") = True Then
                If startRow = 12 Then
                    startRow = 0
                Else
                    startRow = startRow * 4
                End If
            End If

            DataGridView1.FirstDisplayedScrollingRowIndex = startRow

            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200
        Else
            ' Moves the picker under TextBox8 and copies its text in, then hides the picker, so
            ' the copy happens only for a picker tagged "Thu".
            If DateTimePicker1.Visible = True And _LabelClick = "Thu" Then
                DateTimePicker1.BringToFront()
                DateTimePicker1.Location = New Point(TextBox8.Location.X, TextBox8.Location.Y + TextBox8.Height)
                staticstr = TextBox8.Text
                TextBox8.Text = DateTimePicker1.Text
                DateTimePicker1.Visible = False
                DateTimePicker1.Text = TimeOfDay
            End If
            ' TextBox15 is Thursday's partner box; both must be filled before mouseuphandler is
            ' asked.
            If TextBox8.Text <> "" And TextBox15.Text <> "" Then
                mouseuphandler()
                If _errorrespond = 1 Then
                    _errorrespond = 0
                    ' Undoes the copied picker value and resets nothing else, so the grid still
                    ' shows graph3 for Thursday.
                    TextBox8.Text = staticstr
                    Return
                End If
            End If
            DateTimePicker1.Visible = False


            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200
            ' Sorting is disabled on all three columns, so the row-index-per-hour mapping holds
            ' for graph3 too.
            DataGridView1.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView1.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView1.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
        End If
    End Sub


 End Class
