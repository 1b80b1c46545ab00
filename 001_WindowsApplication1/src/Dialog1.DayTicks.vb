' Drives a weekday scheduling dialog: each day's checkbox shows or hides that day's text box,
' group box and label, and each day's label toggles one shared DateTimePicker1 beneath that day's
' text box. On checking, the handlers fill TextBox19 and TextBox20 to TextBox22 from
' Form1.DataGridView10's current row, which must exist. On unchecking, they grey and star the
' DataGridView1 rows held by the current student, then free the remaining "Selected by:" rows.
' _LabelClick records which day owns the picker, so a click on another day's label moves it and a
' repeat click hides it. Every handler hides NumericUpDown1, and the checkbox handlers also hide
' the picker, so at most one of the two editors stays open.
Partial Public Class Dialog1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Which day's label currently owns the shared DateTimePicker1: "Mon" to "Sun", or "" after a
    ''' second click on the same label hid it.
    ''' </summary>
    Private _LabelClick As String
    ''' <summary>
    ''' Each of these holds a three-letter day tag plus a backslash while its box is checked, such
    ''' as "Mon\" for CheckBox14, and "" once it is unchecked; here only chb14 to chb11 are written,
    ''' by the Monday to Thursday handlers.
    ''' </summary>
    Dim chb14 As String
    Dim chb13 As String
    Dim chb12 As String
    Dim chb11 As String
    Dim chb10 As String
    Dim chb9 As String
    Dim chb8 As String

    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown

    ''' <summary>
    ''' The Monday handler uses TextBox1, GroupBox1 and Label7. Checked with TextBox1 filled, it
    ''' sets TextBox19 to "Monday" and copies columns 3 to 5. Checked with TextBox1 empty, it leaves
    ''' TextBox19 alone and shows DataGridView1. Unchecked, it runs the release block below. Because
    ''' CheckState is compared, an Indeterminate box takes neither branch and only computes
    ''' studentName.
    ''' </summary>
    Private Sub CheckBox14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox14.CheckedChanged
        ' _LabelClick is left unchanged here, but the picker is now hidden, so the next click on
        ' any day label takes its show branch.
        DateTimePicker1.Visible = False
        NumericUpDown1.Visible = False
        If CheckBox14.CheckState = CheckState.Checked And TextBox1.Text <> "" Then
            chb14 = "Mon" + "\"
            TextBox1.Visible = True
            GroupBox1.Visible = True
            Label7.Visible = True
            TextBox19.Text = "Monday"
            ' The columns are read with Value.ToString, so a DBNull cell yields an empty text box
            ' rather than an error.
            TextBox20.Text = Form1.DataGridView10.CurrentRow.Cells(3).Value.ToString
            TextBox21.Text = Form1.DataGridView10.CurrentRow.Cells(4).Value.ToString
            TextBox22.Text = Form1.DataGridView10.CurrentRow.Cells(5).Value.ToString
            TextBox1.Focus()
        ElseIf CheckBox14.CheckState = CheckState.Checked And TextBox1.Text = "" Then
            chb14 = "Mon" + "\"
            TextBox1.Visible = True
            GroupBox1.Visible = True
            Label7.Visible = True
            ' The If branch is empty: when column 3 holds a value, TextBox20 keeps whatever it
            ' already showed, and only a DBNull column 3 makes it read "Monday".
            If Not IsDBNull(Form1.DataGridView10.CurrentRow.Cells(3).Value) Then
            Else
                TextBox20.Text = "Monday"
            End If
            TextBox1.Focus()
            DataGridView1.Visible = True
        End If
        ' Every path reads Form1.DataGridView10.CurrentRow, so the main window must have a current
        ' row whenever a box changes. With none, CurrentRow is Nothing and this throws. studentName is
        ' column 1, a space, then column 0: "B" and "A" give "B A", which must match column 2 of
        ' DataGridView1 exactly.
        Dim studentName As String = Form1.DataGridView10.CurrentRow.Cells(1).Value & " " & Form1.DataGridView10.CurrentRow.Cells(0).Value
        If CheckBox14.CheckState = CheckState.Unchecked Then

            ' String.Contains returns True for an empty argument, so with TextBox19 empty, or with
            ' caption "Monday" and TextBox19 "Monday", nothing happens. With TextBox19 "Tuesday",
            ' TextBox1 takes focus before the block hides it.
            If (CheckBox14.Text).Contains(TextBox19.Text) = True Then

            Else
                TextBox1.Focus()
            End If

            For y As Integer = 0 To DataGridView1.RowCount - 1 Step +1
                ' Rows with DBNull in column 2 are skipped before the comparison with studentName.
                If IsDBNull(DataGridView1.Rows(y).Cells(2).Value) Then

                Else
                    ' Each matching row gets "*" appended to column 1, so "Selected by:" becomes
                    ' "Selected by:*". Column 2 is kept, so unchecking again later matches the
                    ' same row and gives "Selected by:**".
                    If DataGridView1.Rows(y).Cells(2).Value = studentName Then
                        DataGridView1.Rows(y).Cells(0).Style.BackColor = Color.Silver
                        DataGridView1.Rows(y).Cells(1).Style.ForeColor = Color.Gray
                        DataGridView1.Rows(y).Cells(1).Style.BackColor = Color.Silver
                        DataGridView1.Rows(y).Cells(1).Value = DataGridView1.Rows(y).Cells(1).Value & "*"
                        DataGridView1.Rows(y).Cells(2).Style.BackColor = Color.Silver
                    End If
                End If
            Next
            ' This loop must run after the greying loop. A "Selected by:" row whose column 2
            ' equals studentName already reads "Selected by:*" here, so it is not freed. Every other
            ' "Selected by:" row in the grid becomes "Unoccupyed:" with column 2 cleared, whoever
            ' chose it.
            For c As Integer = 0 To DataGridView1.RowCount - 1 Step +1
                ' The match is exact and case-sensitive, so starred rows and "Unoccupyed:" rows
                ' are never touched.
                If DataGridView1.Rows(c).Cells(1).Value.ToString = "Selected by:" Then
                    DataGridView1.Rows(c).Cells(1).Value = "Unoccupyed:"
                    DataGridView1.Rows(c).Cells(2).Value = ""
                End If
            Next
            chb14 = ""
            DataGridView1.ClearSelection()
            Label7.Visible = False
            TextBox1.Visible = False
            GroupBox1.Visible = False
            ' TextBox20 to TextBox22 are refilled from columns 3 to 5, replacing any "Monday"
            ' written when the box was checked.
            TextBox20.Text = Form1.DataGridView10.CurrentRow.Cells(3).Value.ToString
            TextBox21.Text = Form1.DataGridView10.CurrentRow.Cells(4).Value.ToString
            TextBox22.Text = Form1.DataGridView10.CurrentRow.Cells(5).Value.ToString
            DataGridView1.Visible = True
            DataGridView1.ClearSelection()
        End If
    End Sub
    ''' <summary>
    ''' The Tuesday label has three cases. Picker hidden: it is shown under TextBox6 with its
    ''' previous value and the owner becomes "Tue". Picker visible under another day, for example
    ''' "Wed": it moves under TextBox6, resets to the current time and the owner becomes "Tue".
    ''' Picker visible and already "Tue": it is hidden, reset, and the owner becomes "".
    ''' </summary>
    Private Sub Label8_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label8.Click
        NumericUpDown1.Visible = False
        If Not DateTimePicker1.Visible Then
            DateTimePicker1.BringToFront()
            ' The picker's left edge is aligned with TextBox6 and its top with TextBox6's bottom
            ' edge: a box at (120, 40) with height 20 puts the picker at (120, 60).
            DateTimePicker1.Location = New Point(TextBox6.Location.X, TextBox6.Location.Y + TextBox6.Height)
            DateTimePicker1.Visible = True
            _LabelClick = "Tue"

        Else
            If DateTimePicker1.Visible AndAlso _LabelClick <> "Tue" Then
                DateTimePicker1.BringToFront()
                DateTimePicker1.Location = New Point(TextBox6.Location.X, TextBox6.Location.Y + TextBox6.Height)
                ' TimeOfDay is Visual Basic's current time, so a picker handed to a new day always
                ' starts from now rather than the previous day's choice.
                DateTimePicker1.Text = TimeOfDay
                _LabelClick = "Tue"

            Else
                ' Hiding also resets the value, so reopening from this label starts at the time of
                ' this click.
                DateTimePicker1.Visible = False
                DateTimePicker1.Text = TimeOfDay
                _LabelClick = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same flow as Monday, for Tuesday with TextBox6, GroupBox2 and Label8, except that checking
    ''' with TextBox6 filled copies only column 3 into TextBox20 and leaves TextBox21 and TextBox22
    ''' as they were.
    ''' </summary>
    Private Sub CheckBox13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox13.CheckedChanged
        DateTimePicker1.Visible = False
        NumericUpDown1.Visible = False
        If CheckBox13.CheckState = CheckState.Checked And TextBox6.Text <> "" Then
            chb13 = "Tue" + "\"
            TextBox6.Visible = True
            GroupBox2.Visible = True
            Label8.Visible = True
            TextBox19.Text = "Tuesday"
            TextBox20.Text = Form1.DataGridView10.CurrentRow.Cells(3).Value.ToString
            TextBox6.Focus()
        ElseIf CheckBox13.CheckState = CheckState.Checked And TextBox6.Text = "" Then
            chb13 = "Tue" + "\"
            TextBox6.Visible = True
            GroupBox2.Visible = True
            Label8.Visible = True
            If Not IsDBNull(Form1.DataGridView10.CurrentRow.Cells(3).Value) Then
            Else
                TextBox20.Text = "Tuesday"
            End If
            TextBox6.Focus()
            DataGridView1.Visible = True
        End If
        Dim studentName As String = Form1.DataGridView10.CurrentRow.Cells(1).Value & " " & Form1.DataGridView10.CurrentRow.Cells(0).Value
        If CheckBox13.CheckState = CheckState.Unchecked Then
            If (CheckBox13.Text).Contains(TextBox19.Text) = True Then

            Else
                TextBox6.Focus()
            End If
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
            For c As Integer = 0 To DataGridView1.RowCount - 1 Step +1
                If DataGridView1.Rows(c).Cells(1).Value.ToString = "Selected by:" Then
                    DataGridView1.Rows(c).Cells(1).Value = "Unoccupyed:"
                    DataGridView1.Rows(c).Cells(2).Value = ""
                End If
            Next
            DataGridView1.ClearSelection()
            chb13 = ""
            TextBox6.Visible = False
            GroupBox2.Visible = False
            Label8.Visible = False
            TextBox20.Text = Form1.DataGridView10.CurrentRow.Cells(3).Value.ToString
            TextBox21.Text = Form1.DataGridView10.CurrentRow.Cells(4).Value.ToString
            TextBox22.Text = Form1.DataGridView10.CurrentRow.Cells(5).Value.ToString
            DataGridView1.Visible = True
            DataGridView1.ClearSelection()
        End If
    End Sub
    ''' <summary>
    ''' Wednesday's version of the toggle, anchored under TextBox7. Because _LabelClick is shared,
    ''' clicking here while the picker sits under TextBox6 moves it instead of hiding it.
    ''' </summary>
    Private Sub Label9_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label9.Click
        NumericUpDown1.Visible = False
        If Not DateTimePicker1.Visible Then
            DateTimePicker1.BringToFront()
            DateTimePicker1.Location = New Point(TextBox7.Location.X, TextBox7.Location.Y + TextBox7.Height)
            DateTimePicker1.Visible = True
            _LabelClick = "Wed"

        Else
            If DateTimePicker1.Visible AndAlso _LabelClick <> "Wed" Then
                DateTimePicker1.BringToFront()
                DateTimePicker1.Location = New Point(TextBox7.Location.X, TextBox7.Location.Y + TextBox7.Height)
                DateTimePicker1.Text = TimeOfDay
                _LabelClick = "Wed"

            Else
                DateTimePicker1.Visible = False
                DateTimePicker1.Text = TimeOfDay
                _LabelClick = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' Wednesday uses TextBox7, GroupBox3 and Label9. Unlike Monday and Tuesday, its second branch
    ''' is a plain Else, so it also runs when the box is unchecked.
    ''' </summary>
    Private Sub CheckBox12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox12.CheckedChanged
        DateTimePicker1.Visible = False
        NumericUpDown1.Visible = False
        If CheckBox12.CheckState = CheckState.Checked And TextBox7.Text <> "" Then
            chb12 = "Wed" + "\"
            TextBox19.Text = "Wednesday"
            TextBox7.Visible = True
            Label9.Visible = True
            GroupBox3.Visible = True
            TextBox20.Text = Form1.DataGridView10.CurrentRow.Cells(3).Value.ToString
            TextBox7.Focus()
        Else
            ' On unchecking, this branch briefly sets chb12, shows the day's controls and may
            ' write "Wednesday" into TextBox20. The Unchecked block below then clears chb12, hides
            ' those controls and refills TextBox20, so the block must stay after this If.
            chb12 = "Wed" + "\"
            TextBox7.Visible = True
            GroupBox3.Visible = True
            Label9.Visible = True
            If Not IsDBNull(Form1.DataGridView10.CurrentRow.Cells(3).Value) Then
            Else
                TextBox20.Text = "Wednesday"
            End If
            TextBox7.Focus()
            DataGridView1.Visible = True
        End If
        Dim studentName As String = Form1.DataGridView10.CurrentRow.Cells(1).Value & " " & Form1.DataGridView10.CurrentRow.Cells(0).Value
        If CheckBox12.CheckState = CheckState.Unchecked Then
            If (CheckBox12.Text).Contains(TextBox19.Text) = True Then

            Else
                TextBox7.Focus()
            End If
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
            For c As Integer = 0 To DataGridView1.RowCount - 1 Step +1
                If DataGridView1.Rows(c).Cells(1).Value.ToString = "Selected by:" Then
                    DataGridView1.Rows(c).Cells(1).Value = "Unoccupyed:"
                    DataGridView1.Rows(c).Cells(2).Value = ""
                End If
            Next
            DataGridView1.ClearSelection()
            chb12 = ""
            Label9.Visible = False
            TextBox7.Visible = False
            GroupBox3.Visible = False
            ' Overwrites any "Wednesday" placed in TextBox20 by the Else branch during this same
            ' uncheck.
            TextBox20.Text = Form1.DataGridView10.CurrentRow.Cells(3).Value.ToString
            TextBox21.Text = Form1.DataGridView10.CurrentRow.Cells(4).Value.ToString
            TextBox22.Text = Form1.DataGridView10.CurrentRow.Cells(5).Value.ToString
            DataGridView1.Visible = True
            DataGridView1.ClearSelection()
        End If
    End Sub
    ''' <summary>
    ''' Thursday's version of the toggle, anchored under TextBox8, with "Thu" as the owner tag.
    ''' </summary>
    Private Sub Label10_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label10.Click
        NumericUpDown1.Visible = False
        If Not DateTimePicker1.Visible Then
            DateTimePicker1.BringToFront()
            DateTimePicker1.Location = New Point(TextBox8.Location.X, TextBox8.Location.Y + TextBox8.Height)
            DateTimePicker1.Visible = True
            _LabelClick = "Thu"

        Else
            If DateTimePicker1.Visible AndAlso _LabelClick <> "Thu" Then
                DateTimePicker1.BringToFront()
                DateTimePicker1.Location = New Point(TextBox8.Location.X, TextBox8.Location.Y + TextBox8.Height)
                DateTimePicker1.Text = TimeOfDay
                _LabelClick = "Thu"
            Else
                DateTimePicker1.Visible = False
                DateTimePicker1.Text = TimeOfDay
                _LabelClick = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' Thursday follows Wednesday's pattern with TextBox8, GroupBox4 and Label10, including a plain
    ''' Else that also runs on unchecking before the Unchecked block undoes it.
    ''' </summary>
    Private Sub CheckBox11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox11.CheckedChanged
        DateTimePicker1.Visible = False
        NumericUpDown1.Visible = False
        If CheckBox11.CheckState = CheckState.Checked And TextBox8.Text <> "" Then
            chb11 = "Thu" + "\"
            TextBox19.Text = "Thursday"
            Label10.Visible = True
            TextBox8.Visible = True
            GroupBox4.Visible = True
            TextBox20.Text = Form1.DataGridView10.CurrentRow.Cells(3).Value.ToString
            TextBox8.Focus()
        Else
            ' DataGridView1 is made visible both before and after the column 3 check, so it ends
            ' up shown either way.
            chb11 = "Thu" + "\"
            Label10.Visible = True
            TextBox8.Visible = True
            GroupBox4.Visible = True
            DataGridView1.Visible = True
            If Not IsDBNull(Form1.DataGridView10.CurrentRow.Cells(3).Value) Then
            Else
                TextBox20.Text = "Thursday"
            End If
            DataGridView1.Visible = True
            TextBox8.Focus()
        End If

        Dim studentName As String = Form1.DataGridView10.CurrentRow.Cells(1).Value & " " & Form1.DataGridView10.CurrentRow.Cells(0).Value
        If CheckBox11.CheckState = CheckState.Unchecked Then
            If (CheckBox11.Text).Contains(TextBox19.Text) = True Then

            Else
                TextBox8.Focus()
            End If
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
            For c As Integer = 0 To DataGridView1.RowCount - 1 Step +1
                If DataGridView1.Rows(c).Cells(1).Value.ToString = "Selected by:" Then
                    DataGridView1.Rows(c).Cells(1).Value = "Unoccupyed:"
                    DataGridView1.Rows(c).Cells(2).Value = ""
                End If
            Next
            DataGridView1.ClearSelection()
            chb11 = ""
            Label10.Visible = False
            TextBox8.Visible = False
            GroupBox4.Visible = False
            TextBox20.Text = Form1.DataGridView10.CurrentRow.Cells(3).Value.ToString
            TextBox21.Text = Form1.DataGridView10.CurrentRow.Cells(4).Value.ToString
            TextBox22.Text = Form1.DataGridView10.CurrentRow.Cells(5).Value.ToString
            DataGridView1.Visible = True
            DataGridView1.ClearSelection()
        End If
    End Sub
    ''' <summary>
    ''' Friday's version of the toggle, anchored under TextBox9, with "Fri" as the owner tag.
    ''' </summary>
    Private Sub Label11_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label11.Click
        NumericUpDown1.Visible = False
        If Not DateTimePicker1.Visible Then
            DateTimePicker1.BringToFront()
            DateTimePicker1.Location = New Point(TextBox9.Location.X, TextBox9.Location.Y + TextBox9.Height)
            DateTimePicker1.Visible = True
            _LabelClick = "Fri"

        Else
            If DateTimePicker1.Visible AndAlso _LabelClick <> "Fri" Then
                DateTimePicker1.BringToFront()
                DateTimePicker1.Location = New Point(TextBox9.Location.X, TextBox9.Location.Y + TextBox9.Height)
                DateTimePicker1.Text = TimeOfDay
                _LabelClick = "Fri"

            Else
                DateTimePicker1.Visible = False
                DateTimePicker1.Text = TimeOfDay
                _LabelClick = ""
            End If
        End If
    End Sub
End Class
