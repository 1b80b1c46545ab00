' Books a student into the quarter-hour rows of a day grid, DataGridView1, where a row's index is
' its time slot, column 1 holds a status and column 2 the owner's name. mouseuphandler takes a
' range from either a mouse selection or a typed time window and reverts the previous tentative
' marks. It checks the range against existing Occupy by: and Commited to: rows and, through Yes/No
' prompts, amends the student's own booking, double-books over another student, or cancels with
' _errorrespond set to 1. It then turns the start row and row count into a clock time and a length
' in minutes for the weekday named in TextBox19, rebuilds the summary boxes TextBox20 to TextBox22
' from the checked days, and recolours every row by status. The handler reads clickedRow and
' _mouseupDGV1 as they stand when it starts, and takes the student from the current row of
' Form1.DataGridView10.
Partial Public Class Dialog1
    Inherits System.Windows.Forms.Form

    ' Row of the last grid click (-1 for the header), the other student's name kept under a
    ' double booking, and the last matched or freed rows of the conflict prompts.
    Private clickedRow, dgv1row, dgv1inx As Integer
    ''' <summary>
    ''' The conflict branches below write these fields, and nothing here clears them between calls,
    ''' so they keep the values from the last prompt that matched a row.
    ''' </summary>
    Private otherStudent, dgv1cell1, dgv1cell2 As Object

    ''' <summary>
    ''' Handles a finished selection on the day grid. It checks the chosen quarter-hour rows against
    ''' existing bookings and asks whether to amend or double-book. It then marks the rows, derives
    ''' the start time and duration for the weekday fields, and recolours every row by status. It
    ''' does nothing when clickedRow is negative.
    ''' </summary>
    Private Sub mouseuphandler()
        ' When clickedRow is negative, only the two resets at the end of the method run; the
        ' duration fields, the summary boxes and the colours stay as they were.
        If clickedRow >= 0 Then

            ' indx5 records the first row index that an amend loop enumerates and anchors the
            ' forward walk; 0 means it is not set yet.
            Dim indx5 As Integer = 0

            ' i3 drives the cleaning pass and i8 the release of committed rows in the second
            ' prompt branch.
            Dim i3, i2, i8 As Integer
            Dim minf As String = ""
            Dim strt As Integer
            ' The student key is column 1 and column 0 of Form1's current row joined by one space.
            ' Every owner comparison below tests this exact text, so an owner cell written with
            ' other spacing or case does not count as this student's.
            Dim mystudent As String = Form1.DataGridView10.CurrentRow.Cells(1).Value & " " & Form1.DataGridView10.CurrentRow.Cells(0).Value
            'RESET...
            strt = 0
            ' Sorting is turned off because a row's position is its time slot; a sort would
            ' reorder the rows and break the index-to-time mapping used throughout.
            DataGridView1.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView1.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView1.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
            ' These fixed widths are reapplied on every call, so any width the user drags is reset
            ' at the next selection.
            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200

            Dim RowEnt, ColEnt As Integer
            ' Mode 1 is a mouse selection; any other value takes the typed-time path, which
            ' rebuilds the selection itself.
            If _mouseupDGV1 = 1 Then

                ' strt keeps the index of whichever row SelectedRows yields last; the later RowEnt
                ' < strt test relies on this being the top of the range.
                For Each row As DataGridViewRow In DataGridView1.SelectedRows
                    strt = row.Index
                Next
                ' CurrentRow can be Nothing, for example on an empty grid. The exception is
                ' swallowed, and RowEnt then stays 0, so any selection that does not start at row
                ' 0 is treated as reversed.
                Try
                    RowEnt = DataGridView1.CurrentRow.Index
                    ColEnt = Form1.DataGridView10.CurrentRow.Index
                Catch
                End Try

            Else
                ' _TextBoxTimeEnter is called first so that _TBoxSel_indx and _TBoxCurr_indx hold
                ' the start and end rows for the typed window before they are read.
                _TextBoxTimeEnter()
                strt = _TBoxSel_indx
                RowEnt = _TBoxCurr_indx
                Dim i, istrt, iend As Integer
                ' The old selection is cleared so that only rows istrt to iend inclusive end up
                ' selected. If istrt is greater than iend, the loop runs zero times and nothing is
                ' selected.
                DataGridView1.ClearSelection()
                istrt = _TBoxSel_indx
                iend = _TBoxCurr_indx
                For i = istrt To iend
                    DataGridView1.Rows.Item(i).Selected = True
                Next
                ' Scrolling the start row to the top of the view makes the typed window visible.
                DataGridView1.FirstDisplayedScrollingRowIndex = _TBoxSel_indx

                ' Mode 2 marks a typed selection. The duration code further down then reads the
                ' length already typed in the day's box instead of writing a new one.
                _mouseupDGV1 = 2
            End If

            ' A current row above the start means an upward or empty range. The selection is
            ' cleared and no rows are marked, so the duration code sees zero selected rows.
            If RowEnt < strt Then
                DataGridView1.ClearSelection()

            ElseIf RowEnt >= strt Then
                'cleaning..
                For i3 = 0 To DataGridView1.RowCount - 1
                    ' The cleaning pass undoes the tentative marks from the previous call before
                    ' the new range is checked, so a changed selection never leaves stale Selected
                    ' by: rows behind.
                    If DataGridView1.Rows(i3).Cells(1).Value = "Selected by:" Then
                        DataGridView1.Rows(i3).Cells(1).Value = "Unoccupyed:"
                        DataGridView1.Rows(i3).Cells(2).Value = ""
                    ElseIf DataGridView1.Rows(i3).Cells(1).Value = "Occupy by:_Selected by:" Then
                        DataGridView1.Rows(i3).Cells(1).Value = "Occupy by:"
                        ' Combined rows keep the original owner in front of "_". For example, "Ann
                        ' Lee_Bob Roe" goes back to "Ann Lee" with the status Occupy by:.
                        DataGridView1.Rows(i3).Cells(2).Value = Split(DataGridView1.Rows(i3).Cells(2).Value, "_")(0)
                    ElseIf DataGridView1.Rows(i3).Cells(1).Value = "Commited to:_Selected by:" Then
                        DataGridView1.Rows(i3).Cells(1).Value = "Commited to:"
                        DataGridView1.Rows(i3).Cells(2).Value = Split(DataGridView1.Rows(i3).Cells(2).Value, "_")(0)
                    End If

                Next

                'Main error open....
                Dim errmain As Integer = 0

                ' myrow holds the MsgBox result, where 6 is Yes and 7 is No. myrowo and myrowC are
                ' flags here; after label 1 they are reused as row indices.
                Dim myrow As Integer = 0
                Dim myrowo As Integer = 0
                Dim myrowC As Integer = 0
                Dim dupoldrows As Boolean = False
                Dim myrowb As Integer = 0
                Dim otherrows As Boolean = False
                ' myrowo and myrowC latch on (1 and 2). dupoldrows is True only when every occupied
                ' row in strt..RowEnt is this student's; a range that also holds another student's
                ' slot, before or after, is treated as a conflict with another student.
                For myrowb = strt To RowEnt
                    If (DataGridView1.Rows(myrowb).Cells(1).Value = "Occupy by:") AndAlso (DataGridView1.Rows(myrowb).Cells(2).Value = mystudent) Then
                        myrowo = 1
                        dupoldrows = Not otherrows
                    ElseIf (DataGridView1.Rows(myrowb).Cells(1).Value = "Commited to:") AndAlso (DataGridView1.Rows(myrowb).Cells(2).Value = mystudent) Then
                        myrowC = 2
                        dupoldrows = Not otherrows
                    ElseIf (DataGridView1.Rows(myrowb).Cells(1).Value = "Occupy by:") AndAlso (DataGridView1.Rows(myrowb).Cells(2).Value <> mystudent) Then
                        myrowo = 1
                        dupoldrows = False
                        otherrows = True
                    ElseIf (DataGridView1.Rows(myrowb).Cells(1).Value = "Commited to:") AndAlso (DataGridView1.Rows(myrowb).Cells(2).Value <> mystudent) Then
                        myrowC = 2
                        dupoldrows = False
                        otherrows = True
                    End If

                Next

                'multy
                For myrowe = strt To RowEnt
                    ' A range may not mix an Occupy row and a Commited row. This returns before
                    ' the row colouring and before clickedRow and _mouseupDGV1 are reset. _errorrespond
                    ' = 1 reports the refusal.
                    If myrowo = 1 AndAlso myrowC = 2 Then
                        MsgBox("   You may not include both {Occupy by:} & {Commited to:} at the same time, when selecting new StartTime...", MsgBoxStyle.Exclamation, " Scheduling... ")
                        DataGridView1.ClearSelection()
                        _errorrespond = 1
                        Exit Sub
                    End If

                    ' Only one case below runs. Every path through this loop body ends at GoTo 1
                    ' or Exit Sub, so the enclosing loop never reaches a second pass.
                    If (myrowo = 1) AndAlso (dupoldrows = True) Then
                        ' The style adds YesNo (4), Critical (16) and Question (32). The two icon
                        ' values together equal 48, which is the Exclamation value, so the icon
                        ' comes from that sum.
                        myrow = MsgBox("      Duplicate Time Selected  !!!   The selected time window is already  {Occupy by:} current student " & mystudent & ", and  it can not be occupy twice by the same student.  Do you wish to amend the exicting time window with the newly selected time..?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, " Scheduling...")
                        ' Yes marks the selected rows for this student. It also frees runs of the
                        ' student's old Occupy by: rows that touch the range ends.
                        If myrow = 6 Then
                            'resets the old 'Occupy by:' entries of the current student to 'Unoccupyed:'
                            Dim ii, iii, iiii As Integer

                            ' Every selected row is re-marked below. The if-block only records
                            ' rows that were already this student's, for the counters and the
                            ' Form1.TextBox4 readout.
                            For Each row As DataGridViewRow In DataGridView1.SelectedRows
                                ii = row.Index

                                If (DataGridView1.Rows(ii).Cells(1).Value = "Occupy by:" AndAlso DataGridView1.Rows(ii).Cells(2).Value = mystudent) OrElse (DataGridView1.Rows(ii).Cells(1).Value = "Commited to:" AndAlso DataGridView1.Rows(ii).Cells(2).Value = mystudent) Then
                                    dgv1cell1 = DataGridView1.Rows(ii).Cells(1).Value
                                    dgv1cell2 = DataGridView1.Rows(ii).Cells(2).Value
                                    iii = iii + 1
                                    ' iiii is ii plus the running match count, and dgv1inx is
                                    ' always ii again. For matches at rows 40 then 41, the loop
                                    ' ends with iii 2, dgv1row 43 and dgv1inx 41.
                                    iiii = ii + iii

                                    dgv1row = iiii
                                    dgv1inx = dgv1row - iii
                                End If

                                ' This writes on every selected row, matched or not, so the box
                                ' ends up showing the counters as they stood at the last row
                                ' enumerated.
                                Form1.TextBox4.Text = dgv1row & " " & iii & " " & dgv1inx & " " & ii

                                ' The first index enumerated is kept, except that a first row at
                                ' index 0 does not latch, so the next row's index replaces it.
                                If indx5 = 0 Then
                                    indx5 = ii
                                Else
                                End If
                                ' The owner is rebuilt from Form1's current row rather than taken
                                ' from mystudent; the two give the same text.
                                DataGridView1.Rows(ii).Cells(1).Value = "Selected by:"
                                DataGridView1.Rows(ii).Cells(2).Value = Form1.DataGridView10.CurrentRow.Cells(1).Value & " " & Form1.DataGridView10.CurrentRow.Cells(0).Value

                            Next
                            'next op code for multiple row inputs e.g. old rows have 'occupy by:' values in more then one spot...
                            For chk = 1 To Math.Min(48, ii)
                                ' After the loop, ii holds the last enumerated row. This walk
                                ' frees at most 48 rows (twelve hours) upward from it, stops at
                                ' the first row that is not this student's Occupy by:, and never
                                ' goes below row 0 because of Math.Min.
                                If (DataGridView1.Rows(ii - chk).Cells(1).Value = "Occupy by:") AndAlso (DataGridView1.Rows(ii - chk).Cells(2).Value = mystudent) Then
                                    DataGridView1.Rows(ii - chk).Cells(1).Value = "Unoccupyed:"
                                    DataGridView1.Rows(ii - chk).Cells(2).Value = ""
                                Else
                                    Exit For
                                End If
                            Next

                            ' The forward walk starts after indx5 and stops at the last grid row.
                            ' A neighbour that was just marked Selected by: ends it at once, so
                            ' this walk only frees a run next to whichever range end indx5 holds.
                            For chk = 1 To Math.Min(48, DataGridView1.RowCount - 1 - indx5)
                                If (DataGridView1.Rows(indx5 + chk).Cells(1).Value = "Occupy by:") AndAlso (DataGridView1.Rows(indx5 + chk).Cells(2).Value = mystudent) Then
                                    DataGridView1.Rows(indx5 + chk).Cells(1).Value = "Unoccupyed:"
                                    DataGridView1.Rows(indx5 + chk).Cells(2).Value = ""
                                Else
                                    Exit For
                                End If
                            Next

                            ' errmain = 1 tells the section after label 1 that the rows are
                            ' already handled, so it neither asks the amend question again nor
                            ' re-marks the selection.
                            errmain = 1
                            GoTo 1
                        ElseIf myrow = 7 Then
                            ' No refuses the change. The selection is cleared, and _errorrespond =
                            ' 1 reports the refusal to the rest of the form.
                            errmain = 1
                            _errorrespond = 1
                            DataGridView1.ClearSelection()
                            GoTo 1
                        Else
                            ' A YesNo box returns only 6 or 7, so this fallback is reached only if
                            ' another value comes back; errmain stays 0 here.
                            GoTo 1
                        End If

                    ElseIf (myrowC = 2) AndAlso (dupoldrows = True) Then
                        ' This is the same amend question as above, for a range whose booked rows
                        ' are all this student's Commited to: rows.
                        myrow = MsgBox("    Scheduling Conflict !!!  The selected time window is already  {Commited to:}  the current student " & mystudent & ". Student can not be {Commited to:} the same time twice.  Do you want to amend the already {Commited to:} time window with the newly selected time..?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, " Scheduling...")
                        ' On Yes, every Commited to: row this student holds anywhere in the day is
                        ' freed first, not only the rows in the selection.
                        If myrow = 6 Then
                            'resets the existing 'Commited to:' entries of the current student to 'Unoccupyed:'

                            For i8 = 0 To DataGridView1.RowCount - 1
                                ' Because this sweep runs first, the match test in the loop below
                                ' can only still find this student's Occupy by: rows.
                                If DataGridView1.Rows(i8).Cells(1).Value = "Commited to:" AndAlso DataGridView1.Rows(i8).Cells(2).Value = mystudent Then
                                    DataGridView1.Rows(i8).Cells(1).Value = "Unoccupyed:"
                                    DataGridView1.Rows(i8).Cells(2).Value = ""
                                End If
                            Next

                            Dim ii, iii, iiii As Integer

                            For Each row As DataGridViewRow In DataGridView1.SelectedRows
                                ii = row.Index

                                ' The counters follow the same scheme as the Occupy branch:
                                ' dgv1inx ends as the index of the last matching row enumerated.
                                If (DataGridView1.Rows(ii).Cells(1).Value = "Occupy by:" AndAlso DataGridView1.Rows(ii).Cells(2).Value = mystudent) OrElse (DataGridView1.Rows(ii).Cells(1).Value = "Commited to:" AndAlso DataGridView1.Rows(ii).Cells(2).Value = mystudent) Then
                                    dgv1cell1 = DataGridView1.Rows(ii).Cells(1).Value
                                    dgv1cell2 = DataGridView1.Rows(ii).Cells(2).Value
                                    iii = iii + 1
                                    iiii = ii + iii
                                    dgv1row = iiii
                                    dgv1inx = dgv1row - iii
                                End If

                                ' As above, this shows the counters as they stood at the last row
                                ' enumerated.
                                Form1.TextBox4.Text = dgv1row & " " & iii & " " & dgv1inx & " " & ii

                                If indx5 = 0 Then
                                    indx5 = ii
                                Else
                                End If
                                ' Every selected row becomes tentative for this student, whatever
                                ' its status was.
                                DataGridView1.Rows(ii).Cells(1).Value = "Selected by:"
                                DataGridView1.Rows(ii).Cells(2).Value = Form1.DataGridView10.CurrentRow.Cells(1).Value & " " & Form1.DataGridView10.CurrentRow.Cells(0).Value

                            Next
                            'next op code for multiple row inputs e.g. old rows have 'occupy by:' values in more then one spot...
                            For chk = 1 To Math.Min(48, ii)

                                ' This walk frees only Commited to: rows whose owner cell is
                                ' empty. Rows that belonged to this student were already set to
                                ' Unoccupyed: by the sweep, so they do not continue the run.
                                If (DataGridView1.Rows(ii - chk).Cells(1).Value = "Commited to:") AndAlso (DataGridView1.Rows(ii - chk).Cells(2).Value = "") Then
                                    DataGridView1.Rows(ii - chk).Cells(1).Value = "Unoccupyed:"
                                    DataGridView1.Rows(ii - chk).Cells(2).Value = ""
                                Else
                                    Exit For
                                End If
                            Next

                            ' The forward counterpart starts after indx5 and is bounded by the
                            ' last row index, with the same 48-row limit.
                            For chk = 1 To Math.Min(48, DataGridView1.RowCount - 1 - indx5)
                                If (DataGridView1.Rows(indx5 + chk).Cells(1).Value = "Commited to:") AndAlso (DataGridView1.Rows(indx5 + chk).Cells(2).Value = "") Then
                                    DataGridView1.Rows(indx5 + chk).Cells(1).Value = "Unoccupyed:"
                                    DataGridView1.Rows(indx5 + chk).Cells(2).Value = ""
                                Else
                                    Exit For
                                End If
                            Next
                            ' Setting errmain prevents the amend prompt after label 1 from running
                            ' a second time for rows already handled here.
                            errmain = 1
                            GoTo 1
                        ElseIf myrow = 7 Then
                            ' No refuses the amend, the same as in the Occupy branch.
                            _errorrespond = 1
                            errmain = 1
                            DataGridView1.ClearSelection()
                            GoTo 1
                        Else
                            ' Here the fallback also sets errmain, so the section after label 1
                            ' skips both the prompt and the plain marking.
                            errmain = 1
                            GoTo 1
                        End If

                    ElseIf (myrowo = 1) AndAlso (dupoldrows = False) Then
                        ' The range holds another student's Occupy by: rows. Yes books this
                        ' student over them and keeps the other owner inside a combined status, so
                        ' the next cleaning pass can restore it.
                        myrow = MsgBox("      Scheduling Conflict !!!    The selected time slot is already {Occupy by:} another student.  Do you wish to add the currant student " & mystudent & " to the selected time window anyway ?  ", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, " Scheduling...")
                        ' vbYes equals MsgBoxResult.Yes, the 6 tested in the branches above.
                        If myrow = vbYes Then
                            ' This student's own bookings elsewhere on the day are freed first, so
                            ' the double booking leaves one slot for them.
                            _ReleaseStudentSlots(mystudent)
                            Dim ii, iii, iiii As Integer

                            For Each row As DataGridViewRow In DataGridView1.SelectedRows
                                ii = row.Index

                                ' Only rows owned by someone else are counted. With the same
                                ' scheme as above, dgv1inx ends at the last such row's index.
                                If (DataGridView1.Rows(ii).Cells(1).Value = "Occupy by:" AndAlso DataGridView1.Rows(ii).Cells(2).Value <> mystudent) OrElse (DataGridView1.Rows(ii).Cells(1).Value = "Commited to:" AndAlso DataGridView1.Rows(ii).Cells(2).Value <> mystudent) Then
                                    dgv1cell1 = DataGridView1.Rows(ii).Cells(1).Value
                                    dgv1cell2 = DataGridView1.Rows(ii).Cells(2).Value
                                    iii = iii + 1
                                    iiii = ii + iii
                                    dgv1row = iiii
                                    dgv1inx = dgv1row - iii
                                End If

                                Form1.TextBox4.Text = dgv1row & " " & iii & " " & dgv1inx & " " & ii

                                ' The combined status keeps the other student's booking under this
                                ' student's tentative one; the owner cell reads "other_this", and
                                ' the cleaning pass restores the part before "_".
                                If (DataGridView1.Rows(ii).Cells(1).Value = "Occupy by:") Then
                                    ' otherStudent is overwritten on each combined row, so after
                                    ' the loop it holds only the owner of the last one enumerated.
                                    otherStudent = DataGridView1.Rows(ii).Cells(2).Value
                                    DataGridView1.Rows(ii).Cells(1).Value = "Occupy by:_Selected by:"
                                    DataGridView1.Rows(ii).Cells(2).Value = DataGridView1.Rows(ii).Cells(2).Value & "_" & mystudent
                                Else
                                    ' Free rows, and any row the release above just freed, become
                                    ' plain tentative rows for this student.
                                    DataGridView1.Rows(ii).Cells(1).Value = "Selected by:"
                                    DataGridView1.Rows(ii).Cells(2).Value = mystudent
                                End If

                            Next
                            ' errmain stops the later amend prompt; the release already removed
                            ' the student's other bookings.
                            errmain = 1
                            GoTo 1
                        ElseIf myrow = vbNo Then
                            ' No leaves the other student's booking untouched and reports the
                            ' refusal through _errorrespond.
                            _errorrespond = 1
                            errmain = 1
                            DataGridView1.ClearSelection()
                            GoTo 1
                        End If

                    ElseIf (myrowC = 2) AndAlso (dupoldrows = False) Then
                        ' The range holds another student's Commited to: rows. A mixed range
                        ' returned earlier, so no Occupy by: row inside strt..RowEnt reaches this
                        ' branch.
                        myrow = MsgBox("    Scheduling Conflict !!!  Selected time slot is already {Commited to:} another student. Do you wish to add the current student " & mystudent & " to the selected time window anyway ?  ", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "Time Scheduling...")
                        ' As in the Occupy branch, accepting releases this student's earlier
                        ' bookings on the day first.
                        If myrow = vbYes Then
                            _ReleaseStudentSlots(mystudent)
                            Dim ii, iii, iiii As Integer

                            For Each row As DataGridViewRow In DataGridView1.SelectedRows
                                ii = row.Index

                                ' The counting is the same as in the Occupy double-booking branch.
                                If (DataGridView1.Rows(ii).Cells(1).Value = "Occupy by:" AndAlso DataGridView1.Rows(ii).Cells(2).Value <> mystudent) OrElse (DataGridView1.Rows(ii).Cells(1).Value = "Commited to:" AndAlso DataGridView1.Rows(ii).Cells(2).Value <> mystudent) Then
                                    dgv1cell1 = DataGridView1.Rows(ii).Cells(1).Value
                                    dgv1cell2 = DataGridView1.Rows(ii).Cells(2).Value
                                    iii = iii + 1
                                    iiii = ii + iii
                                    dgv1row = iiii
                                    dgv1inx = dgv1row - iii
                                End If

                                Form1.TextBox4.Text = dgv1row & " " & iii & " " & dgv1inx & " " & ii

                                ' Committed rows take the combined "Commited to:_Selected by:"
                                ' status. The cleaning pass recognises this status and restores
                                ' the part of the owner before "_".
                                If DataGridView1.Rows(ii).Cells(1).Value = "Commited to:" Then
                                    otherStudent = DataGridView1.Rows(ii).Cells(2).Value
                                    DataGridView1.Rows(ii).Cells(1).Value = "Commited to:_Selected by:"
                                    DataGridView1.Rows(ii).Cells(2).Value = DataGridView1.Rows(ii).Cells(2).Value & "_" & mystudent
                                Else
                                    ' Every other selected row becomes a plain tentative row for
                                    ' this student.
                                    DataGridView1.Rows(ii).Cells(1).Value = "Selected by:"
                                    DataGridView1.Rows(ii).Cells(2).Value = mystudent

                                End If

                            Next
                            ' The rows are handled, so the section after label 1 skips its own
                            ' prompt and marking.
                            errmain = 1
                            GoTo 1
                        ElseIf myrow = vbNo Then
                            ' Refusing clears the selection and leaves every booked row as it was.
                            _errorrespond = 1
                            errmain = 1
                            DataGridView1.ClearSelection()
                            GoTo 1
                        End If

                    End If
                    ' The loop reaches this point when none of the four cases matched, meaning no
                    ' row in the range was booked. errmain then stays 0, and the code after label
                    ' 1 does the marking.
                    GoTo 1
                Next

1:
                ' irow and icnt serve the marking and release loops below; i4 scans for rows this
                ' student already holds.
                Dim i4, i5, irow, icnt As Integer
                'finds the rows already held by the current student
                myrowo = 0
                myrowC = 0
                ' myrowo and myrowC now end as the index of the last row this student holds with
                ' each status, or 0 when there is none.
                For i4 = 0 To DataGridView1.RowCount - 1
                    If DataGridView1.Rows(i4).Cells(1).Value = "Occupy by:" AndAlso DataGridView1.Rows(i4).Cells(2).Value = mystudent Then
                        myrowo = i4
                    ElseIf DataGridView1.Rows(i4).Cells(1).Value = "Commited to:" AndAlso DataGridView1.Rows(i4).Cells(2).Value = mystudent Then
                        myrowC = i4
                    End If
                Next

                ' This runs only when no prompt above handled the range and the student already
                ' holds a row elsewhere on the day. A booking at row 0 alone gives index 0, so it
                ' does not trigger the question.
                If (errmain = 0 AndAlso myrowo > 0) OrElse (errmain = 0 AndAlso myrowC > 0) Then
                    ' Any exception inside, such as a missing current row on Form1.DataGridView10,
                    ' is swallowed, and rows already changed by then stay changed.
                    Try
                        ' When only a committed row exists, its index is copied into myrowo. The
                        ' prompt that follows does not depend on which status was found.
                        If myrowo > 0 Then
                        ElseIf myrowC > 0 Then
                            myrowo = myrowC
                        End If
                        ' Yes moves the student: all their booked rows are freed and the new
                        ' selection is marked. No cancels the whole selection.
                        Dim amend As MsgBoxResult = MsgBox("    The current student " & mystudent & " has a time slot already assigned to (him/her) for the selected week day. Do you wish to amend the existing time window with the newly selected time? ", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, " Scheduling...")
                        If amend = MsgBoxResult.Yes Then
                            ' Both statuses are freed across the whole day, not just near the
                            ' selection.
                            For i5 = 0 To DataGridView1.RowCount - 1
                                If (DataGridView1.Rows(i5).Cells(1).Value = "Occupy by:" AndAlso DataGridView1.Rows(i5).Cells(2).Value = mystudent) OrElse (DataGridView1.Rows(i5).Cells(1).Value = "Commited to:" AndAlso DataGridView1.Rows(i5).Cells(2).Value = mystudent) Then
                                    dgv1cell1 = DataGridView1.Rows(i5).Cells(1).Value
                                    dgv1cell2 = DataGridView1.Rows(i5).Cells(2).Value
                                    DataGridView1.Rows(i5).Cells(1).Value = "Unoccupyed:"
                                    DataGridView1.Rows(i5).Cells(2).Value = ""
                                    ' For one contiguous run starting at row r with n rows,
                                    ' dgv1row ends as r + n and dgv1inx as r. For example, rows 40
                                    ' and 41 give dgv1row 42 and dgv1inx 40.
                                    dgv1row = i5 + 1
                                    icnt = icnt + 1
                                    dgv1inx = dgv1row - icnt
                                End If
                            Next
                            ' Marking comes after freeing, so a selected row that was the
                            ' student's own booking ends up as Selected by:.
                            For Each row As DataGridViewRow In DataGridView1.SelectedRows
                                irow = row.Index
                                DataGridView1.Rows(irow).Cells(1).Value = "Selected by:"
                                DataGridView1.Rows(irow).Cells(2).Value = Form1.DataGridView10.CurrentRow.Cells(1).Value & " " & Form1.DataGridView10.CurrentRow.Cells(0).Value
                            Next
                        ElseIf amend = MsgBoxResult.No Then
                            ' This exit also sets _mouseupDGV1 to 0 and skips the duration fields,
                            ' the summary boxes, the recolouring and the reset of clickedRow.
                            DataGridView1.ClearSelection()
                            _errorrespond = 1
                            _mouseupDGV1 = 0
                            Exit Sub
                        End If
                    Catch
                    End Try
                ElseIf (errmain = 0 AndAlso myrowo = 0) OrElse (errmain = 0 AndAlso myrowC = 0) Then
                    ' This is reached with errmain 0 when the student holds no row on the day (or
                    ' only row 0), so the selection is marked without any question.
                    For Each row As DataGridViewRow In DataGridView1.SelectedRows
                        irow = row.Index
                        DataGridView1.Rows(irow).Cells(1).Value = "Selected by:"
                        DataGridView1.Rows(irow).Cells(2).Value = Form1.DataGridView10.CurrentRow.Cells(1).Value & " " & Form1.DataGridView10.CurrentRow.Cells(0).Value
                    Next
                End If
            End If

            ' Mode 1 writes the start time and length from the grid. Mode 2 keeps the typed length
            ' and only syncs the radio buttons. Any other mode falls to the reset at the bottom of
            ' this block.
            If _mouseupDGV1 = 1 OrElse _mouseupDGV1 = 2 Then
                Dim intsel As Integer
                Dim inttot As Integer
                inttot = 0
                ' Each selected row is 15 minutes, and the loop leaves inttot at count × 15. Three
                ' rows give 45; no selected rows leave it at 0.
                For intsel = 1 To (DataGridView1.SelectedRows.Count)
                    inttot = intsel * 15
                Next

                Dim Ending As String
                Dim TxE1 As Integer
                Dim Htr, Min, Hr, mindevide As Integer
                ' Both cases give the same values; the second also clears tbleave. For any other
                ' tbleave value, Hr and Min stay 0, which later reads 12:00AM.
                If (tbleave = 0) Then
                    Hr = strt
                    Min = Hr Mod 4
                ElseIf tbleave = 1 Then
                    Hr = strt
                    Min = Hr Mod 4
                    tbleave = 0
                End If

                ' Min is an Integer, so these strings convert to 0, 15, 30 and 45. The checks run
                ' one after another without clashing, because none of the converted values is 1, 2
                ' or 3.
                If Min = 0 Then Min = "0"
                If Min = 1 Then Min = "15"
                If Min = 2 Then Min = "30"
                If Min = 3 Then Min = "45"


                ' Rows below 48 are morning and 48 onward afternoon, at four rows per hour. For
                ' example, row 37 gives 37 \ 4 = 9 with remainder 1, which becomes "9:15AM". Row
                ' 52 gives (52 − 48) \ 4 = 1 with Min 0, which becomes "1:00PM".
                If Hr < 48 AndAlso Min > 0 Then

                    Hr = Hr \ 4
                    ' When Min is 0 it prints as "0", and the "0AM" or "0PM" ending adds the
                    ' second zero, so a whole hour reads like "9:00AM".
                    Ending = "AM"
                ElseIf Hr >= 48 AndAlso Min > 0 Then
                    Hr = (Hr - 48) \ 4
                    Ending = "PM"
                ElseIf Hr < 48 AndAlso Min = 0 Then
                    Hr = Hr \ 4
                    Ending = "0AM"
                ElseIf Hr >= 48 AndAlso Min = 0 Then
                    Hr = (Hr - 48) \ 4
                    Ending = "0PM"
                End If

                ' Hour 0 shows as 12, so row 0 reads "12:00AM" and row 48 reads "12:00PM".
                If Hr = 0 Then
                    Hr = 12
                Else
                End If

                ' chc14 collects the checked days' codes, and chc1 and chc2 collect their start
                ' times and lengths. Each entry ends with "\", in the order Monday to Sunday.
                Dim chc14 As String = ""
                Dim chc1 As String = ""
                Dim chc2 As String = ""

                'gettext on change...
                If "Monday" = TextBox19.Text Then
                    'get textbox from daygrid and radiobutton checks..

                    If inttot = 0 Then
                    ElseIf _mouseupDGV1 = 1 Then
                        ' The Monday fields are TextBox1 for the start, TextBox12 for the length,
                        ' and RadioButton1 to 3 for 30, 45 and 60 minutes. Any other length clears
                        ' all three buttons.
                        TextBox1.Text = Hr & ":" & Min & Ending
                        TextBox12.Text = inttot & "min"
                        If inttot = 30 Then
                            RadioButton1.Checked = True
                        ElseIf inttot = 45 Then
                            RadioButton2.Checked = True
                        ElseIf inttot = 60 Then
                            RadioButton3.Checked = True
                        Else
                            RadioButton1.Checked = False
                            RadioButton2.Checked = False
                            RadioButton3.Checked = False
                        End If
                    ElseIf _mouseupDGV1 = 2 Then
                        ' Val reads the leading number of the typed length, so "45min" gives 45
                        ' and checks RadioButton2.
                        If Val(TextBox12.Text) = 30 Then
                            RadioButton1.Checked = True
                        ElseIf Val(TextBox12.Text) = 45 Then
                            RadioButton2.Checked = True
                        ElseIf Val(TextBox12.Text) = 60 Then
                            RadioButton3.Checked = True
                        Else
                            RadioButton1.Checked = False
                            RadioButton2.Checked = False
                            RadioButton3.Checked = False
                        End If
                    End If

                    ' The first check assigns instead of appending, which starts the lists empty.
                    ' For example, Monday and Wednesday checked with starts "9:15AM" and "1:00PM"
                    ' give chc1 = "9:15AM\1:00PM\".
                    If CheckBox14.Checked = True Then
                        chc14 = chb14
                        chc1 = TextBox1.Text & "\"
                        chc2 = TextBox12.Text & "\"
                    End If

                    If CheckBox13.Checked = True Then
                        chc14 = chc14 & chb13
                        chc1 = chc1 & TextBox6.Text & "\"
                        chc2 = chc2 & TextBox13.Text & "\"
                    End If
                    If CheckBox12.Checked = True Then
                        chc14 = chc14 & chb12
                        chc1 = chc1 & TextBox7.Text & "\"
                        chc2 = chc2 & TextBox14.Text & "\"
                    End If
                    If CheckBox11.Checked = True Then
                        chc14 = chc14 & chb11
                        chc1 = chc1 & TextBox8.Text & "\"
                        chc2 = chc2 & TextBox15.Text & "\"
                    End If
                    If CheckBox10.Checked = True Then
                        chc14 = chc14 & chb10
                        chc1 = chc1 & TextBox9.Text & "\"
                        chc2 = chc2 & TextBox16.Text & "\"
                    End If
                    If CheckBox9.Checked = True Then
                        chc14 = chc14 & chb9
                        chc1 = chc1 & TextBox10.Text & "\"
                        chc2 = chc2 & TextBox17.Text & "\"
                    End If
                    If CheckBox8.Checked = True Then
                        chc14 = chc14 & chb8
                        chc1 = chc1 & TextBox11.Text & "\"
                        chc2 = chc2 & TextBox18.Text & "\"
                    End If

                    ' Without a selected length, only the list of days is shown, and the time and
                    ' length summaries are cleared.
                    If inttot = 0 Then
                        TextBox20.Text = chc14
                        TextBox21.Text = ""
                        TextBox22.Text = ""
                    Else
                        TextBox20.Text = chc14

                        TextBox21.Text = chc1
                        TextBox22.Text = chc2
                    End If

                End If

                ' Tuesday repeats the Monday steps with TextBox6, TextBox13 and RadioButton4 to 6.
                ' The summary lists are built from all seven days the same way.
                If "Tuesday" = TextBox19.Text Then
                    'get textbox from daygrid and radiobutton checks..
                    If inttot = 0 Then
                    ElseIf _mouseupDGV1 = 1 Then
                        TextBox6.Text = Hr & ":" & Min & Ending
                        TextBox13.Text = inttot & "min"
                        If inttot = 30 Then
                            RadioButton4.Checked = True
                        ElseIf inttot = 45 Then
                            RadioButton5.Checked = True
                        ElseIf inttot = 60 Then
                            RadioButton6.Checked = True
                        Else
                            RadioButton4.Checked = False
                            RadioButton5.Checked = False
                            RadioButton6.Checked = False
                        End If
                    ElseIf _mouseupDGV1 = 2 Then
                        If Val(TextBox13.Text) = 30 Then
                            RadioButton4.Checked = True
                        ElseIf Val(TextBox13.Text) = 45 Then
                            RadioButton5.Checked = True
                        ElseIf Val(TextBox13.Text) = 60 Then
                            RadioButton6.Checked = True
                        Else
                            RadioButton4.Checked = False
                            RadioButton5.Checked = False
                            RadioButton6.Checked = False
                        End If
                    End If

                    If CheckBox14.Checked = True Then
                        chc14 = chb14
                        chc1 = TextBox1.Text & "\"
                        chc2 = TextBox12.Text & "\"
                    End If

                    If CheckBox13.Checked = True Then
                        chc14 = chc14 & chb13
                        chc1 = chc1 & TextBox6.Text & "\"
                        chc2 = chc2 & TextBox13.Text & "\"
                    End If
                    If CheckBox12.Checked = True Then
                        chc14 = chc14 & chb12
                        chc1 = chc1 & TextBox7.Text & "\"
                        chc2 = chc2 & TextBox14.Text & "\"
                    End If
                    If CheckBox11.Checked = True Then
                        chc14 = chc14 & chb11
                        chc1 = chc1 & TextBox8.Text & "\"
                        chc2 = chc2 & TextBox15.Text & "\"
                    End If
                    If CheckBox10.Checked = True Then
                        chc14 = chc14 & chb10
                        chc1 = chc1 & TextBox9.Text & "\"
                        chc2 = chc2 & TextBox16.Text & "\"
                    End If
                    If CheckBox9.Checked = True Then
                        chc14 = chc14 & chb9
                        chc1 = chc1 & TextBox10.Text & "\"
                        chc2 = chc2 & TextBox17.Text & "\"
                    End If
                    If CheckBox8.Checked = True Then
                        chc14 = chc14 & chb8
                        chc1 = chc1 & TextBox11.Text & "\"
                        chc2 = chc2 & TextBox18.Text & "\"
                    End If

                    If inttot = 0 Then
                        TextBox20.Text = chc14
                        TextBox21.Text = ""
                        TextBox22.Text = ""
                    Else
                        TextBox20.Text = chc14

                        TextBox21.Text = chc1
                        TextBox22.Text = chc2
                    End If

                End If


                ' Wednesday uses TextBox7, TextBox14 and RadioButton7 to 9, with the same steps as
                ' Monday.
                If "Wednesday" = TextBox19.Text Then
                    'get textbox from daygrid and radiobutton checks..
                    If inttot = 0 Then
                    ElseIf _mouseupDGV1 = 1 Then
                        TextBox7.Text = Hr & ":" & Min & Ending
                        TextBox14.Text = inttot & "min"
                        If inttot = 30 Then
                            RadioButton7.Checked = True
                        ElseIf inttot = 45 Then
                            RadioButton8.Checked = True
                        ElseIf inttot = 60 Then
                            RadioButton9.Checked = True
                        Else
                            RadioButton7.Checked = False
                            RadioButton8.Checked = False
                            RadioButton9.Checked = False
                        End If
                    ElseIf _mouseupDGV1 = 2 Then
                        If Val(TextBox14.Text) = 30 Then
                            RadioButton7.Checked = True
                        ElseIf Val(TextBox14.Text) = 45 Then
                            RadioButton8.Checked = True
                        ElseIf Val(TextBox14.Text) = 60 Then
                            RadioButton9.Checked = True
                        Else
                            RadioButton7.Checked = False
                            RadioButton8.Checked = False
                            RadioButton9.Checked = False
                        End If
                    End If

                    If CheckBox14.Checked = True Then
                        chc14 = chb14
                        chc1 = TextBox1.Text & "\"
                        chc2 = TextBox12.Text & "\"
                    End If

                    If CheckBox13.Checked = True Then
                        chc14 = chc14 & chb13
                        chc1 = chc1 & TextBox6.Text & "\"
                        chc2 = chc2 & TextBox13.Text & "\"
                    End If
                    If CheckBox12.Checked = True Then
                        chc14 = chc14 & chb12
                        chc1 = chc1 & TextBox7.Text & "\"
                        chc2 = chc2 & TextBox14.Text & "\"
                    End If
                    If CheckBox11.Checked = True Then
                        chc14 = chc14 & chb11
                        chc1 = chc1 & TextBox8.Text & "\"
                        chc2 = chc2 & TextBox15.Text & "\"
                    End If
                    If CheckBox10.Checked = True Then
                        chc14 = chc14 & chb10
                        chc1 = chc1 & TextBox9.Text & "\"
                        chc2 = chc2 & TextBox16.Text & "\"
                    End If
                    If CheckBox9.Checked = True Then
                        chc14 = chc14 & chb9
                        chc1 = chc1 & TextBox10.Text & "\"
                        chc2 = chc2 & TextBox17.Text & "\"
                    End If
                    If CheckBox8.Checked = True Then
                        chc14 = chc14 & chb8
                        chc1 = chc1 & TextBox11.Text & "\"
                        chc2 = chc2 & TextBox18.Text & "\"
                    End If

                    If inttot = 0 Then
                        TextBox20.Text = chc14
                        TextBox21.Text = ""
                        TextBox22.Text = ""
                    Else
                        TextBox20.Text = chc14

                        TextBox21.Text = chc1
                        TextBox22.Text = chc2
                    End If

                End If

                ' Thursday uses TextBox8, TextBox15 and RadioButton10 to 12, with the same steps
                ' as Monday.
                If "Thursday" = TextBox19.Text Then
                    'get textbox from daygrid and radiobutton checks..
                    If inttot = 0 Then
                    ElseIf _mouseupDGV1 = 1 Then
                        TextBox8.Text = Hr & ":" & Min & Ending
                        TextBox15.Text = inttot & "min"
                        If inttot = 30 Then
                            RadioButton10.Checked = True
                        ElseIf inttot = 45 Then
                            RadioButton11.Checked = True
                        ElseIf inttot = 60 Then
                            RadioButton12.Checked = True
                        Else
                            RadioButton10.Checked = False
                            RadioButton11.Checked = False
                            RadioButton12.Checked = False
                        End If
                    ElseIf _mouseupDGV1 = 2 Then
                        If Val(TextBox15.Text) = 30 Then
                            RadioButton10.Checked = True
                        ElseIf Val(TextBox15.Text) = 45 Then
                            RadioButton11.Checked = True
                        ElseIf Val(TextBox15.Text) = 60 Then
                            RadioButton12.Checked = True
                        Else
                            RadioButton10.Checked = False
                            RadioButton11.Checked = False
                            RadioButton12.Checked = False
                        End If
                    End If

                    If CheckBox14.Checked = True Then
                        chc14 = chb14
                        chc1 = TextBox1.Text & "\"
                        chc2 = TextBox12.Text & "\"
                    End If

                    If CheckBox13.Checked = True Then
                        chc14 = chc14 & chb13
                        chc1 = chc1 & TextBox6.Text & "\"
                        chc2 = chc2 & TextBox13.Text & "\"
                    End If
                    If CheckBox12.Checked = True Then
                        chc14 = chc14 & chb12
                        chc1 = chc1 & TextBox7.Text & "\"
                        chc2 = chc2 & TextBox14.Text & "\"
                    End If
                    If CheckBox11.Checked = True Then
                        chc14 = chc14 & chb11
                        chc1 = chc1 & TextBox8.Text & "\"
                        chc2 = chc2 & TextBox15.Text & "\"
                    End If
                    If CheckBox10.Checked = True Then
                        chc14 = chc14 & chb10
                        chc1 = chc1 & TextBox9.Text & "\"
                        chc2 = chc2 & TextBox16.Text & "\"
                    End If
                    If CheckBox9.Checked = True Then
                        chc14 = chc14 & chb9
                        chc1 = chc1 & TextBox10.Text & "\"
                        chc2 = chc2 & TextBox17.Text & "\"
                    End If
                    If CheckBox8.Checked = True Then
                        chc14 = chc14 & chb8
                        chc1 = chc1 & TextBox11.Text & "\"
                        chc2 = chc2 & TextBox18.Text & "\"
                    End If

                    If inttot = 0 Then
                        TextBox20.Text = chc14
                        TextBox21.Text = ""
                        TextBox22.Text = ""
                    Else
                        TextBox20.Text = chc14

                        TextBox21.Text = chc1
                        TextBox22.Text = chc2
                    End If

                End If
                ' Friday uses TextBox9, TextBox16 and RadioButton13 to 15, with the same steps as
                ' Monday.
                If "Friday" = TextBox19.Text Then
                    'get textbox from daygrid and radiobutton checks..

                    If inttot = 0 Then
                    ElseIf _mouseupDGV1 = 1 Then
                        TextBox9.Text = Hr & ":" & Min & Ending
                        TextBox16.Text = inttot & "min"
                        If inttot = 30 Then
                            RadioButton13.Checked = True
                        ElseIf inttot = 45 Then
                            RadioButton14.Checked = True
                        ElseIf inttot = 60 Then
                            RadioButton15.Checked = True
                        Else
                            RadioButton13.Checked = False
                            RadioButton14.Checked = False
                            RadioButton15.Checked = False
                        End If
                    ElseIf _mouseupDGV1 = 2 Then
                        If Val(TextBox16.Text) = 30 Then
                            RadioButton13.Checked = True
                        ElseIf Val(TextBox16.Text) = 45 Then
                            RadioButton14.Checked = True
                        ElseIf Val(TextBox16.Text) = 60 Then
                            RadioButton15.Checked = True
                        Else
                            RadioButton13.Checked = False
                            RadioButton14.Checked = False
                            RadioButton15.Checked = False
                        End If
                    End If

                    If CheckBox14.Checked = True Then
                        chc14 = chb14
                        chc1 = TextBox1.Text & "\"
                        chc2 = TextBox12.Text & "\"
                    End If

                    If CheckBox13.Checked = True Then
                        chc14 = chc14 & chb13
                        chc1 = chc1 & TextBox6.Text & "\"
                        chc2 = chc2 & TextBox13.Text & "\"
                    End If
                    If CheckBox12.Checked = True Then
                        chc14 = chc14 & chb12
                        chc1 = chc1 & TextBox7.Text & "\"
                        chc2 = chc2 & TextBox14.Text & "\"
                    End If
                    If CheckBox11.Checked = True Then
                        chc14 = chc14 & chb11
                        chc1 = chc1 & TextBox8.Text & "\"
                        chc2 = chc2 & TextBox15.Text & "\"
                    End If
                    If CheckBox10.Checked = True Then
                        chc14 = chc14 & chb10
                        chc1 = chc1 & TextBox9.Text & "\"
                        chc2 = chc2 & TextBox16.Text & "\"
                    End If
                    If CheckBox9.Checked = True Then
                        chc14 = chc14 & chb9
                        chc1 = chc1 & TextBox10.Text & "\"
                        chc2 = chc2 & TextBox17.Text & "\"
                    End If
                    If CheckBox8.Checked = True Then
                        chc14 = chc14 & chb8
                        chc1 = chc1 & TextBox11.Text & "\"
                        chc2 = chc2 & TextBox18.Text & "\"
                    End If

                    If inttot = 0 Then
                        TextBox20.Text = chc14
                        TextBox21.Text = ""
                        TextBox22.Text = ""
                    Else
                        TextBox20.Text = chc14

                        TextBox21.Text = chc1
                        TextBox22.Text = chc2
                    End If

                End If

                ' Saturday uses TextBox10, TextBox17 and RadioButton16 to 18, with the same steps
                ' as Monday.
                If "Saturday" = TextBox19.Text Then
                    'get textbox from daygrid and radiobutton checks..
                    If inttot = 0 Then
                    ElseIf _mouseupDGV1 = 1 Then
                        TextBox10.Text = Hr & ":" & Min & Ending
                        TextBox17.Text = inttot & "min"
                        If inttot = 30 Then
                            RadioButton16.Checked = True
                        ElseIf inttot = 45 Then
                            RadioButton17.Checked = True
                        ElseIf inttot = 60 Then
                            RadioButton18.Checked = True
                        Else
                            RadioButton16.Checked = False
                            RadioButton17.Checked = False
                            RadioButton18.Checked = False
                        End If
                    ElseIf _mouseupDGV1 = 2 Then
                        If Val(TextBox17.Text) = 30 Then
                            RadioButton16.Checked = True
                        ElseIf Val(TextBox17.Text) = 45 Then
                            RadioButton17.Checked = True
                        ElseIf Val(TextBox17.Text) = 60 Then
                            RadioButton18.Checked = True
                        Else
                            RadioButton16.Checked = False
                            RadioButton17.Checked = False
                            RadioButton18.Checked = False
                        End If
                    End If

                    If CheckBox14.Checked = True Then
                        chc14 = chb14
                        chc1 = TextBox1.Text & "\"
                        chc2 = TextBox12.Text & "\"
                    End If

                    If CheckBox13.Checked = True Then
                        chc14 = chc14 & chb13
                        chc1 = chc1 & TextBox6.Text & "\"
                        chc2 = chc2 & TextBox13.Text & "\"
                    End If
                    If CheckBox12.Checked = True Then
                        chc14 = chc14 & chb12
                        chc1 = chc1 & TextBox7.Text & "\"
                        chc2 = chc2 & TextBox14.Text & "\"
                    End If
                    If CheckBox11.Checked = True Then
                        chc14 = chc14 & chb11
                        chc1 = chc1 & TextBox8.Text & "\"
                        chc2 = chc2 & TextBox15.Text & "\"
                    End If
                    If CheckBox10.Checked = True Then
                        chc14 = chc14 & chb10
                        chc1 = chc1 & TextBox9.Text & "\"
                        chc2 = chc2 & TextBox16.Text & "\"
                    End If
                    If CheckBox9.Checked = True Then
                        chc14 = chc14 & chb9
                        chc1 = chc1 & TextBox10.Text & "\"
                        chc2 = chc2 & TextBox17.Text & "\"
                    End If
                    If CheckBox8.Checked = True Then
                        chc14 = chc14 & chb8
                        chc1 = chc1 & TextBox11.Text & "\"
                        chc2 = chc2 & TextBox18.Text & "\"
                    End If

                    If inttot = 0 Then
                        TextBox20.Text = chc14
                        TextBox21.Text = ""
                        TextBox22.Text = ""
                    Else
                        TextBox20.Text = chc14

                        TextBox21.Text = chc1
                        TextBox22.Text = chc2
                    End If

                End If

                ' Sunday uses TextBox11, TextBox18 and RadioButton19 to 21, with the same steps as
                ' Monday.
                If "Sunday" = TextBox19.Text Then
                    'get textbox from daygrid and radiobutton checks..
                    If inttot = 0 Then
                    ElseIf _mouseupDGV1 = 1 Then
                        TextBox11.Text = Hr & ":" & Min & Ending
                        TextBox18.Text = inttot & "min"
                        If inttot = 30 Then
                            RadioButton19.Checked = True
                        ElseIf inttot = 45 Then
                            RadioButton20.Checked = True
                        ElseIf inttot = 60 Then
                            RadioButton21.Checked = True
                        Else
                            RadioButton19.Checked = False
                            RadioButton20.Checked = False
                            RadioButton21.Checked = False
                        End If
                    ElseIf _mouseupDGV1 = 2 Then
                        If Val(TextBox18.Text) = 30 Then
                            RadioButton19.Checked = True
                        ElseIf Val(TextBox18.Text) = 45 Then
                            RadioButton20.Checked = True
                        ElseIf Val(TextBox18.Text) = 60 Then
                            RadioButton21.Checked = True
                        Else
                            RadioButton19.Checked = False
                            RadioButton20.Checked = False
                            RadioButton21.Checked = False
                        End If
                    End If

                    If CheckBox14.Checked = True Then
                        chc14 = chb14
                        chc1 = TextBox1.Text & "\"
                        chc2 = TextBox12.Text & "\"
                    End If

                    If CheckBox13.Checked = True Then
                        chc14 = chc14 & chb13
                        chc1 = chc1 & TextBox6.Text & "\"
                        chc2 = chc2 & TextBox13.Text & "\"
                    End If
                    If CheckBox12.Checked = True Then
                        chc14 = chc14 & chb12
                        chc1 = chc1 & TextBox7.Text & "\"
                        chc2 = chc2 & TextBox14.Text & "\"
                    End If
                    If CheckBox11.Checked = True Then
                        chc14 = chc14 & chb11
                        chc1 = chc1 & TextBox8.Text & "\"
                        chc2 = chc2 & TextBox15.Text & "\"
                    End If
                    If CheckBox10.Checked = True Then
                        chc14 = chc14 & chb10
                        chc1 = chc1 & TextBox9.Text & "\"
                        chc2 = chc2 & TextBox16.Text & "\"
                    End If
                    If CheckBox9.Checked = True Then
                        chc14 = chc14 & chb9
                        chc1 = chc1 & TextBox10.Text & "\"
                        chc2 = chc2 & TextBox17.Text & "\"
                    End If
                    If CheckBox8.Checked = True Then
                        chc14 = chc14 & chb8
                        chc1 = chc1 & TextBox11.Text & "\"
                        chc2 = chc2 & TextBox18.Text & "\"
                    End If

                    If inttot = 0 Then
                        TextBox20.Text = chc14
                        TextBox21.Text = ""
                        TextBox22.Text = ""
                    Else
                        TextBox20.Text = chc14

                        TextBox21.Text = chc1
                        TextBox22.Text = chc2
                    End If

                End If

                ' When the list holds exactly one of these short day forms, it is replaced by the
                ' full day name; a list of two or more days stays in its joined form.
                If chc14 = "Mon\" Then
                    chc14 = "Monday"
                ElseIf chc14 = "Tue\" Then
                    chc14 = "Tuesday"
                ElseIf chc14 = "Wed\" Then
                    chc14 = "Wednesday"
                ElseIf chc14 = "Thu\" Then
                    chc14 = "Thursday"
                ElseIf chc14 = "Fri\" Then
                    chc14 = "Friday"
                ElseIf chc14 = "Sat\" Then
                    chc14 = "Saturday"
                ElseIf chc14 = "Sun\" Then
                    chc14 = "Sunday"
                End If

                ' This runs even when TextBox19 names no day. In that case chc14 is still empty,
                ' so TextBox20 is cleared.
                TextBox20.Text = chc14

            Else
                'resets previews 

                _RadioButton_TextBox_Select()

            End If 'resets end

            ' Each of the four plain statuses gets one colour. Combined double-booking statuses
            ' match none of them and keep whatever colours their row already had.
            For i9 = 0 To DataGridView1.RowCount - 1
                If DataGridView1.Rows(i9).Cells(1).Value = "Occupy by:" Then
                    ' The status cell's text colour equals its background, so the status word is
                    ' hidden and only the colour shows.
                    DataGridView1.Rows(i9).Cells(0).Style.BackColor = Color.OrangeRed
                    DataGridView1.Rows(i9).Cells(1).Style.BackColor = Color.OrangeRed
                    DataGridView1.Rows(i9).Cells(2).Style.BackColor = Color.OrangeRed
                    DataGridView1.Rows(i9).Cells(1).Style.ForeColor = Color.OrangeRed
                ElseIf DataGridView1.Rows(i9).Cells(1).Value = "Commited to:" Then
                    DataGridView1.Rows(i9).Cells(0).Style.BackColor = Color.DarkOrange
                    DataGridView1.Rows(i9).Cells(1).Style.BackColor = Color.DarkOrange
                    DataGridView1.Rows(i9).Cells(2).Style.BackColor = Color.DarkOrange
                    DataGridView1.Rows(i9).Cells(1).Style.ForeColor = Color.DarkOrange
                ElseIf DataGridView1.Rows(i9).Cells(1).Value = "Selected by:" Then
                    DataGridView1.Rows(i9).Cells(0).Style.BackColor = Color.DodgerBlue
                    DataGridView1.Rows(i9).Cells(1).Style.BackColor = Color.DodgerBlue
                    DataGridView1.Rows(i9).Cells(2).Style.BackColor = Color.DodgerBlue
                    DataGridView1.Rows(i9).Cells(1).Style.ForeColor = Color.DodgerBlue
                ElseIf DataGridView1.Rows(i9).Cells(1).Value = "Unoccupyed:" Then
                    DataGridView1.Rows(i9).Cells(0).Style.BackColor = Color.PaleGreen
                    DataGridView1.Rows(i9).Cells(1).Style.BackColor = Color.PaleGreen
                    DataGridView1.Rows(i9).Cells(2).Style.BackColor = Color.PaleGreen
                    DataGridView1.Rows(i9).Cells(1).Style.ForeColor = Color.PaleGreen

                End If
            Next
        End If

        ' Resets the mode and clickedRow on every normal exit, so the next mouse-up starts fresh. The
        ' early returns above skip at least part of this.
        _mouseupDGV1 = 0

        ' clickedRow becomes 0, not negative, so the guard at the top lets the next call through.
        clickedRow = 0

    End Sub

    ''' <summary>
    ''' Frees the student's Occupy by: and Commited to: rows of the day, so that a double booking keeps
    ''' one slot per student per day.
    ''' </summary>
    Private Sub _ReleaseStudentSlots(ByVal student As String)
        ' Each row of the day is checked, wherever it lies relative to the new selection.
        For i As Integer = 0 To DataGridView1.RowCount - 1
            ' Only exact owner matches with a plain status are freed. Combined double-booking rows
            ' carry another status, so they keep their owners.
            If (DataGridView1.Rows(i).Cells(1).Value = "Occupy by:" OrElse DataGridView1.Rows(i).Cells(1).Value = "Commited to:") AndAlso DataGridView1.Rows(i).Cells(2).Value = student Then
                DataGridView1.Rows(i).Cells(1).Value = "Unoccupyed:"
                DataGridView1.Rows(i).Cells(2).Value = ""
            End If
        Next
    End Sub

    ''' <summary>
    ''' Resets the previews: each day's radio buttons follow the length typed in its box again.
    ''' </summary>
    Private Sub _RadioButton_TextBox_Select()
        ' Index d runs from Monday (0) to Sunday (6), matching each day's length box to its three
        ' radio buttons in the radios array.
        Dim boxes() As TextBox = {TextBox12, TextBox13, TextBox14, TextBox15, TextBox16, TextBox17, TextBox18}
        Dim radios() As RadioButton = {RadioButton1, RadioButton2, RadioButton3, RadioButton4, RadioButton5, RadioButton6, RadioButton7, _
            RadioButton8, RadioButton9, RadioButton10, RadioButton11, RadioButton12, RadioButton13, RadioButton14, RadioButton15, _
            RadioButton16, RadioButton17, RadioButton18, RadioButton19, RadioButton20, RadioButton21}
        For d As Integer = 0 To 6
            For k As Integer = 0 To 2
                ' k = 0, 1 and 2 stand for 30, 45 and 60 minutes. For d = 2, a box reading "45min"
                ' checks RadioButton8, at index 7, and unchecks the other two; any other length
                ' unchecks all three.
                radios(d * 3 + k).Checked = (Val(boxes(d).Text) = 30 + k * 15)
            Next
        Next
    End Sub

End Class
