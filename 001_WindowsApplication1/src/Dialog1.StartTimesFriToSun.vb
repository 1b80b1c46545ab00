' Handles clicks on the Friday, Saturday and Sunday start-time boxes (TextBox9, TextBox10,
' TextBox11) and on RadioButton1. Each handler rebinds DataGridView1 to one of the shared tables
' graph4, graph5, graph6 or graph0 through its "Student" member, then recolours every row by the
' status marker in column 1. While DateTimePicker1 is hidden and a box starts with a nonzero hour,
' the grid scrolls to that time's row at four rows per hour; otherwise a pending picker choice is
' copied into the box. Edits go to mouseuphandler, which reports rejection through the shared
' _errorrespond flag; each handler here resets that flag to 0 and restores the earlier text.
' _LabelClick picks which day's box may take the picker value, and TextBox19 carries the displayed
' day name.
Partial Public Class Dialog1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on both GotFocus and Click, so a mouse click into a box that lacked focus runs the body
    ''' twice, and the second pass finds the picker already hidden. Shows Friday's table (graph4),
    ''' then either scrolls to the typed time or commits the picker value and validates it.
    ''' </summary>
    Private Sub TextBox9_CellMouseClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.GotFocus, TextBox9.Click

        TextBox19.Text = "Friday"
        NumericUpDown1.Visible = False
        ' Rebinding regenerates the rows, so the colours set below must be reapplied on every call
        ' rather than once.
        DataGridView1.DataSource = graph4


        ' Column 1 of the rows bound from this member holds the status marker; columns 0 and 2
        ' only take its colour.
        DataGridView1.DataMember = "Student"

        Dim x, y, z As Integer

        ' Column 1 is matched with Contains. The combined markers are tested before plain "Occupy
        ' by:" because they contain it, so reordering these branches would colour combined slots
        ' OrangeRed. A match overwrites the cell with the bare marker, dropping any other text,
        ' and a forecolor equal to the backcolor hides that text. Unmatched rows colour only
        ' column 1, in PaleGreen.
        For x = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(x).Cells(1).Value.ToString.Contains("Occupy by:_Commited to:") = True Then
                DataGridView1.Rows(x).Cells(1).Value = "Occupy by:_Commited to:"
                DataGridView1.Rows(x).Cells(0).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(x).Cells(1).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(x).Cells(2).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(x).Cells(1).Style.ForeColor = Color.DarkOrange
            ElseIf DataGridView1.Rows(x).Cells(1).Value.ToString.Contains("Occupy by:_Selected by:") = True Then
                DataGridView1.Rows(x).Cells(1).Value = "Occupy by:_Selected by:"
                DataGridView1.Rows(x).Cells(0).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(x).Cells(1).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(x).Cells(2).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(x).Cells(1).Style.ForeColor = Color.DodgerBlue
            ElseIf DataGridView1.Rows(x).Cells(1).Value.ToString.Contains("Occupy by:") = True Then
                DataGridView1.Rows(x).Cells(1).Value = "Occupy by:"
                DataGridView1.Rows(x).Cells(0).Style.BackColor = Color.OrangeRed
                DataGridView1.Rows(x).Cells(1).Style.BackColor = Color.OrangeRed
                DataGridView1.Rows(x).Cells(2).Style.BackColor = Color.OrangeRed
                DataGridView1.Rows(x).Cells(1).Style.ForeColor = Color.OrangeRed

            ElseIf DataGridView1.Rows(x).Cells(1).Value.ToString.Contains("Commited to:") = True Then
                DataGridView1.Rows(x).Cells(1).Value = "Commited to:"
                DataGridView1.Rows(x).Cells(0).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(x).Cells(1).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(x).Cells(2).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(x).Cells(1).Style.ForeColor = Color.DarkOrange

            ElseIf DataGridView1.Rows(x).Cells(1).Value.ToString.Contains("Selected by:") = True Then
                DataGridView1.Rows(x).Cells(1).Value = "Selected by:"
                DataGridView1.Rows(x).Cells(0).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(x).Cells(1).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(x).Cells(2).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(x).Cells(1).Style.ForeColor = Color.DodgerBlue
            Else
                DataGridView1.Rows(x).Cells(1).Style.BackColor = Color.PaleGreen
                DataGridView1.Rows(x).Cells(1).Style.ForeColor = Color.PaleGreen

            End If

        Next

        ' Clears the selection so no row shows a selection highlight over its status colour.
        DataGridView1.ClearSelection()
        ' Holds the box text from before a picker commit. It stays empty when no commit happens in
        ' this call, so a rejection in that case empties the box.
        Dim textbefchange As String = ""

        ' Scroll path, taken only while the picker is hidden and the text starts with a nonzero
        ' number. Val reads up to the first non-numeric character, so "9:45 AM" gives 9 and the
        ' minutes are ignored.
        If DateTimePicker1.Visible = False AndAlso Val(TextBox9.Text) <> 0 Then


            z = Val(TextBox9.Text)


            ' Converts the hour to a row index at four rows per hour: "3:15 PM" gives 3*4+48=60,
            ' "12 PM" gives 48, "12 AM" gives 0 and "9 AM" gives 36. Text with neither AM nor PM
            ' leaves z as the raw, unscaled number.
            If TextBox9.Text.ToString.Contains("PM") = True Then
                If z = 12 Then
                    z = 48
                Else
                    z = z * 4 + 48
                End If

            ElseIf TextBox9.Text.ToString.Contains("AM") = True Then
                If z = 12 Then
                    z = 0
                Else
                    z = z * 4

                End If
            End If
            ' The computed index has to fall within the grid's row count, since it is used
            ' directly as the first displayed row.
            DataGridView1.FirstDisplayedScrollingRowIndex = z
            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200



        Else
            ' Commit path: the picker text is copied into TextBox9 only when the picker is open
            ' for Friday (_LabelClick is "Fri"). The previous text is saved first so a rejection
            ' can restore it, and the picker is then hidden and reset to the current time for its
            ' next use.
            If DateTimePicker1.Visible = True AndAlso _LabelClick = "Fri" Then

                DateTimePicker1.BringToFront()
                DateTimePicker1.Location = New Point(TextBox9.Location.X, TextBox9.Location.Y + TextBox9.Height)
                textbefchange = TextBox9.Text
                TextBox9.Text = DateTimePicker1.Text
                DateTimePicker1.Visible = False
                DateTimePicker1.Text = TimeOfDay


            End If
            ' Validation runs only when this box and TextBox16 both hold text. mouseuphandler
            ' signals rejection by setting _errorrespond to 1, and the flag is cleared here so a
            ' later handler does not read it as its own rejection.
            If (TextBox9.Text <> "" AndAlso TextBox16.Text <> "") Then
                mouseuphandler()

                If (_errorrespond = 1) Then
                    _errorrespond = 0
                    TextBox9.Text = textbefchange

                    ' Leaving early skips the width and sort setup below.
                    Exit Sub
                End If


            End If

            ' Reached on acceptance, or when no validation ran.
            DateTimePicker1.Visible = False

            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200
            ' With sorting off, rows stay in their bound time order, which the hour-to-row
            ' arithmetic depends on.
            DataGridView1.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView1.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView1.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
        End If


    End Sub
    ''' <summary>
    ''' Saturday counterpart of the Friday handler. It uses graph5, TextBox10, TextBox17 as the
    ''' required partner box, and "Sat" as the label click.
    ''' </summary>
    Private Sub TextBox10_CellMouseClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.GotFocus, TextBox10.Click

        TextBox19.Text = "Saturday"

        NumericUpDown1.Visible = False

        DataGridView1.DataSource = graph5


        DataGridView1.DataMember = "Student"

        Dim x, y, z As Integer


        ' Same marker order and colouring as for Friday; the combined markers must still be tested
        ' first.
        For x = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(x).Cells(1).Value.ToString.Contains("Occupy by:_Commited to:") = True Then
                DataGridView1.Rows(x).Cells(1).Value = "Occupy by:_Commited to:"
                DataGridView1.Rows(x).Cells(0).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(x).Cells(1).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(x).Cells(2).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(x).Cells(1).Style.ForeColor = Color.DarkOrange
            ElseIf DataGridView1.Rows(x).Cells(1).Value.ToString.Contains("Occupy by:_Selected by:") = True Then
                DataGridView1.Rows(x).Cells(1).Value = "Occupy by:_Selected by:"
                DataGridView1.Rows(x).Cells(0).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(x).Cells(1).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(x).Cells(2).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(x).Cells(1).Style.ForeColor = Color.DodgerBlue
            ElseIf DataGridView1.Rows(x).Cells(1).Value.ToString.Contains("Occupy by:") = True Then
                DataGridView1.Rows(x).Cells(1).Value = "Occupy by:"
                DataGridView1.Rows(x).Cells(0).Style.BackColor = Color.OrangeRed
                DataGridView1.Rows(x).Cells(1).Style.BackColor = Color.OrangeRed
                DataGridView1.Rows(x).Cells(2).Style.BackColor = Color.OrangeRed
                DataGridView1.Rows(x).Cells(1).Style.ForeColor = Color.OrangeRed

            ElseIf DataGridView1.Rows(x).Cells(1).Value.ToString.Contains("Commited to:") = True Then
                DataGridView1.Rows(x).Cells(1).Value = "Commited to:"
                DataGridView1.Rows(x).Cells(0).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(x).Cells(1).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(x).Cells(2).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(x).Cells(1).Style.ForeColor = Color.DarkOrange

            ElseIf DataGridView1.Rows(x).Cells(1).Value.ToString.Contains("Selected by:") = True Then
                DataGridView1.Rows(x).Cells(1).Value = "Selected by:"
                DataGridView1.Rows(x).Cells(0).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(x).Cells(1).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(x).Cells(2).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(x).Cells(1).Style.ForeColor = Color.DodgerBlue
            Else
                DataGridView1.Rows(x).Cells(1).Style.BackColor = Color.PaleGreen
                DataGridView1.Rows(x).Cells(1).Style.ForeColor = Color.PaleGreen

            End If

        Next

        DataGridView1.ClearSelection()
        Dim textbefchange As String = ""

        ' Example: Val on "10:30 PM" gives 10, so the row is 10*4+48=88.
        If DateTimePicker1.Visible = False AndAlso Val(TextBox10.Text) <> 0 Then
            z = Val(TextBox10.Text)

            If TextBox10.Text.ToString.Contains("PM") = True Then
                If z = 12 Then
                    z = 48
                Else
                    z = z * 4 + 48
                End If


            ElseIf TextBox10.Text.ToString.Contains("AM") = True Then
                If z = 12 Then
                    z = 0
                Else
                    z = z * 4
                End If
            End If
            DataGridView1.FirstDisplayedScrollingRowIndex = z
            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200


        Else
            ' Only a picker opened for Saturday is committed into TextBox10; the old text is kept
            ' for a possible rollback.
            If DateTimePicker1.Visible = True AndAlso _LabelClick = "Sat" Then

                DateTimePicker1.BringToFront()
                DateTimePicker1.Location = New Point(TextBox10.Location.X, TextBox10.Location.Y + TextBox10.Height)
                textbefchange = TextBox10.Text
                TextBox10.Text = DateTimePicker1.Text
                DateTimePicker1.Visible = False
                DateTimePicker1.Text = TimeOfDay


            End If
            ' TextBox17 must be non-empty for validation. A rejection restores the text saved at
            ' the picker commit, or empties the box if nothing was saved, and Return skips the
            ' column setup.
            If (TextBox10.Text <> "" AndAlso TextBox17.Text <> "") Then


                mouseuphandler()

                If (_errorrespond = 1) Then
                    _errorrespond = 0
                    TextBox10.Text = textbefchange
                    Return
                End If


            End If


            DateTimePicker1.Visible = False

            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200
            DataGridView1.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView1.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView1.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
        End If

    End Sub
    ''' <summary>
    ''' Sunday counterpart, using graph6, TextBox11, TextBox18 and the "Sun" label click; the logic
    ''' follows Friday's step for step.
    ''' </summary>
    Private Sub TextBox11_CellMouseClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11.GotFocus, TextBox11.Click
        TextBox19.Text = "Sunday"
        NumericUpDown1.Visible = False

        DataGridView1.DataSource = graph6

        DataGridView1.DataMember = "Student"

        Dim x, z, y As Integer

        ' Same Contains matching as the other days, with combined markers ahead of the single
        ' ones.
        For x = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(x).Cells(1).Value.ToString.Contains("Occupy by:_Commited to:") = True Then
                DataGridView1.Rows(x).Cells(1).Value = "Occupy by:_Commited to:"
                DataGridView1.Rows(x).Cells(0).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(x).Cells(1).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(x).Cells(2).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(x).Cells(1).Style.ForeColor = Color.DarkOrange
            ElseIf DataGridView1.Rows(x).Cells(1).Value.ToString.Contains("Occupy by:_Selected by:") = True Then
                DataGridView1.Rows(x).Cells(1).Value = "Occupy by:_Selected by:"
                DataGridView1.Rows(x).Cells(0).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(x).Cells(1).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(x).Cells(2).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(x).Cells(1).Style.ForeColor = Color.DodgerBlue
            ElseIf DataGridView1.Rows(x).Cells(1).Value.ToString.Contains("Occupy by:") = True Then
                DataGridView1.Rows(x).Cells(1).Value = "Occupy by:"
                DataGridView1.Rows(x).Cells(0).Style.BackColor = Color.OrangeRed
                DataGridView1.Rows(x).Cells(1).Style.BackColor = Color.OrangeRed
                DataGridView1.Rows(x).Cells(2).Style.BackColor = Color.OrangeRed
                DataGridView1.Rows(x).Cells(1).Style.ForeColor = Color.OrangeRed


            ElseIf DataGridView1.Rows(x).Cells(1).Value.ToString.Contains("Commited to:") = True Then
                DataGridView1.Rows(x).Cells(1).Value = "Commited to:"
                DataGridView1.Rows(x).Cells(0).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(x).Cells(1).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(x).Cells(2).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(x).Cells(1).Style.ForeColor = Color.DarkOrange

            ElseIf DataGridView1.Rows(x).Cells(1).Value.ToString.Contains("Selected by:") = True Then
                DataGridView1.Rows(x).Cells(1).Value = "Selected by:"
                DataGridView1.Rows(x).Cells(0).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(x).Cells(1).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(x).Cells(2).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(x).Cells(1).Style.ForeColor = Color.DodgerBlue
            Else
                DataGridView1.Rows(x).Cells(1).Style.BackColor = Color.PaleGreen
                DataGridView1.Rows(x).Cells(1).Style.ForeColor = Color.PaleGreen

            End If
        Next
        DataGridView1.ClearSelection()
        Dim textbefchange As String = ""

        ' Example: "12:30 AM" gives Val 12, so z becomes 0 and the grid starts at its first row.
        If DateTimePicker1.Visible = False AndAlso Val(TextBox11.Text) <> 0 Then

            z = Val(TextBox11.Text)


            If TextBox11.Text.ToString.Contains("PM") = True Then
                If z = 12 Then
                    z = 48
                Else
                    z = z * 4 + 48
                End If

            ElseIf TextBox11.Text.ToString.Contains("AM") = True Then
                If z = 12 Then
                    z = 0
                Else
                    z = z * 4
                End If
            End If
            DataGridView1.FirstDisplayedScrollingRowIndex = z
            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200

        Else
            ' The picker value is accepted into TextBox11 only when _LabelClick is "Sun".
            If DateTimePicker1.Visible = True AndAlso _LabelClick = "Sun" Then

                DateTimePicker1.BringToFront()
                DateTimePicker1.Location = New Point(TextBox11.Location.X, TextBox11.Location.Y + TextBox11.Height)
                textbefchange = TextBox11.Text
                TextBox11.Text = DateTimePicker1.Text
                DateTimePicker1.Visible = False
                DateTimePicker1.Text = TimeOfDay


            End If
            ' Validation needs text in both TextBox11 and TextBox18.
            If (TextBox11.Text <> "" AndAlso TextBox18.Text <> "") Then


                mouseuphandler()

                If (_errorrespond = 1) Then
                    _errorrespond = 0
                    TextBox11.Text = textbefchange
                    Return
                End If


            End If
            ' Hides the picker and fixes widths and sort modes once the value stands.
            DateTimePicker1.Visible = False

            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200
            DataGridView1.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView1.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView1.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
        End If
    End Sub

    ''' <summary>
    ''' Wired to Click only, so the Checked assignments inside do not raise it again. Sets the
    ''' session length to 30 minutes and validates it through mouseuphandler. On rejection it puts
    ''' the old length back and re-syncs the radio buttons from that text.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click

        NumericUpDown1.Visible = False
        Dim textbefchange As String = TextBox12.Text
        Dim x, z, n As Integer


        ' The length already contains "30", so the button is just kept checked and no validation
        ' runs.
        If TextBox12.Text.ToString.Contains("30") = True Then
            RadioButton1.Checked = True

        Else
            ' Monday's table is already shown and TextBox1 has a start time, so only the length
            ' changes and is validated. If the grid shows another table or TextBox1 is empty, the
            ' ElseIf is tried instead, and it needs a nonzero leading number in TextBox1.
            If DataGridView1.DataSource Is graph0 AndAlso TextBox1.Text <> "" Then
                TextBox12.Text = "30min"
                mouseuphandler()
                If (_errorrespond = 1) Then
                    _errorrespond = 0
                    TextBox12.Text = textbefchange
                    ' Clears the check the click just made, so an empty or unrecognised restored
                    ' length leaves no button checked. The restored text then selects a button by
                    ' its "30", "45" or "60" substring, tested in that order.
                    RadioButton1.Checked = False

                    If TextBox12.Text.ToString.Contains("30") = True Then
                        RadioButton1.Checked = True
                    ElseIf TextBox12.Text.ToString.Contains("45") = True Then
                        RadioButton2.Checked = True
                    ElseIf TextBox12.Text.ToString.Contains("60") = True Then
                        RadioButton3.Checked = True
                    Else
                        RadioButton1.Checked = False
                        RadioButton2.Checked = False
                        RadioButton3.Checked = False
                    End If

                    ' Copies the restored start time and length into TextBox21 and TextBox22
                    ' before leaving.
                    TextBox21.Text = TextBox1.Text
                    TextBox22.Text = TextBox12.Text


                    Exit Sub
                End If

            ElseIf Val(TextBox1.Text) <> 0 Then

                ' Same hour-to-row arithmetic as the day handlers, e.g. "11 AM" gives 44.
                z = Val(TextBox1.Text)


                If TextBox1.Text.ToString.Contains("PM") = True Then
                    If z = 12 Then
                        z = 48
                    Else
                        z = z * 4 + 48
                    End If
                ElseIf TextBox1.Text.ToString.Contains("AM") = True Then
                    If z = 12 Then
                        z = 0
                    Else
                        z = z * 4
                    End If

                End If

                DataGridView1.DataSource = graph0
                DataGridView1.DataMember = "Student"

                ' Unlike the day handlers, this loop compares exact strings and leaves cell text
                ' unchanged. A cell with extra text beyond a marker therefore falls to the
                ' PaleGreen branch, and combined markers take the colour of their second part.
                For x = 0 To DataGridView1.RowCount - 1
                    If DataGridView1.Rows(x).Cells(1).Value = "Occupy by:" Then
                        DataGridView1.Rows(x).Cells(0).Style.BackColor = Color.OrangeRed
                        DataGridView1.Rows(x).Cells(1).Style.BackColor = Color.OrangeRed
                        DataGridView1.Rows(x).Cells(2).Style.BackColor = Color.OrangeRed
                        DataGridView1.Rows(x).Cells(1).Style.ForeColor = Color.OrangeRed
                    ElseIf DataGridView1.Rows(x).Cells(1).Value = "Commited to:" OrElse DataGridView1.Rows(x).Cells(1).Value = "Occupy by:_Commited to:" Then
                        DataGridView1.Rows(x).Cells(0).Style.BackColor = Color.DarkOrange
                        DataGridView1.Rows(x).Cells(1).Style.BackColor = Color.DarkOrange
                        DataGridView1.Rows(x).Cells(2).Style.BackColor = Color.DarkOrange
                        DataGridView1.Rows(x).Cells(1).Style.ForeColor = Color.DarkOrange
                    ElseIf DataGridView1.Rows(x).Cells(1).Value = "Selected by:" OrElse DataGridView1.Rows(x).Cells(1).Value = "Occupy by:_Selected by:" Then
                        DataGridView1.Rows(x).Cells(0).Style.BackColor = Color.DodgerBlue
                        DataGridView1.Rows(x).Cells(1).Style.BackColor = Color.DodgerBlue
                        DataGridView1.Rows(x).Cells(2).Style.BackColor = Color.DodgerBlue
                        DataGridView1.Rows(x).Cells(1).Style.ForeColor = Color.DodgerBlue
                    Else
                        DataGridView1.Rows(x).Cells(1).Style.BackColor = Color.PaleGreen
                        DataGridView1.Rows(x).Cells(1).Style.ForeColor = Color.PaleGreen

                    End If
                Next
                ' The scroll happens after recolouring so the first visible row is the start-time
                ' slot.
                DataGridView1.FirstDisplayedScrollingRowIndex = z
                DataGridView1.Columns(0).Width = 60
                DataGridView1.Columns(1).Width = 120
                DataGridView1.Columns(2).Width = 200
                DataGridView1.ClearSelection()
                ' Switching the grid to graph0 also switches the day shown, in both TextBox20 and
                ' TextBox19.
                TextBox20.Text = "Monday"
                TextBox19.Text = TextBox20.Text
                ' Validation sees the new length; a rejection puts the old one back.
                TextBox12.Text = "30min"
                mouseuphandler()
                If (_errorrespond = 1) Then
                    _errorrespond = 0
                    TextBox12.Text = textbefchange
                    RadioButton1.Checked = False

                    If TextBox12.Text.ToString.Contains("30") = True Then
                        RadioButton1.Checked = True
                    ElseIf TextBox12.Text.ToString.Contains("45") = True Then
                        RadioButton2.Checked = True
                    ElseIf TextBox12.Text.ToString.Contains("60") = True Then
                        RadioButton3.Checked = True
                    Else
                        RadioButton1.Checked = False
                        RadioButton2.Checked = False
                        RadioButton3.Checked = False
                    End If
                    TextBox21.Text = TextBox1.Text
                    TextBox22.Text = TextBox12.Text
                    ' This rejection path also hides the picker, which the first branch leaves as
                    ' it was.
                    DateTimePicker1.Visible = False
                    Return
                End If

            End If

            ' Reached after an accepted change, and also when neither branch applied; in that case
            ' the length becomes 30min without any validation.
            TextBox12.Text = "30min"
            TextBox19.Text = "Monday"
            DateTimePicker1.Visible = False
        End If

    End Sub
End Class
