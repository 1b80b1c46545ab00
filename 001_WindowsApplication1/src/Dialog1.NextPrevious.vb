' Steps the dialog's single-day view forward or backward through the week, Monday to Sunday, and
' uses the day name shown in TextBox19 as the current position. Each step rebinds DataGridView1 to
' the "Student" member of the matching graph0 to graph6 source. It also shows that day's checkbox,
' text box and group box, and hides the day being left when that day's text box is empty. Both
' handlers then colour rows by the status text in column 1 and scroll so the last status row sits
' near the top. If an XML file named after the day exists, they reload dgv1mail_phone from it. The
' prevnext field carries the day index between clicks and is written by both handlers.
Imports System.IO

Partial Public Class Dialog1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' There is one group box per weekday, GroupBox1 for Monday through GroupBox7 for Sunday,
    ''' matching the order of the graph sources. The navigation handlers show the group for the day
    ''' being entered and may hide the group for the neighbouring day.
    ''' </summary>
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

    ''' <summary>
    ''' Advances to the next day. It finds the current index from TextBox19, adds one with
    ''' wraparound, and applies that day's binding and control visibility. It then recolours the
    ''' grid, scrolls it and reloads the day's XML data.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        'Next
        Dim dayNames() As String = {"Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday"}
        ' The day index is found by exact, case-sensitive text match. On a match the loop exits
        ' with that index. If no name matches, the Else branch leaves prevnext at -1, so the
        ' increment below lands on 0 and the view starts at Monday.
        For i As Integer = 0 To 6
            If dayNames(i) = TextBox19.Text Then
                prevnext = i
                Exit For
            Else
                prevnext = -1
            End If
        Next
        ' Wraps past the end of the week. For example, from Sunday index 6 the value becomes 7,
        ' which resets to 0, so the next day is Monday.
        prevnext = prevnext + 1
        If prevnext = 7 Then prevnext = 0
        ' The new day name is written before the per-day blocks run, so the XML lookup at the end
        ' uses the day being entered.
        TextBox19.Text = dayNames(prevnext)

        ' The seven If blocks are independent, but prevnext does not change inside them, so
        ' exactly one block runs. Day k binds graph k, checks CheckBox(14 - k), and shows the
        ' day's text box (TextBox1 for Monday, then TextBox6 to TextBox11) and GroupBox k+1. The
        ' widths are set here because rebinding can regenerate the columns.
        If prevnext = 0 Then
            DataGridView1.DataSource = graph0
            DataGridView1.DataMember = "Student"
            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200

            CheckBox14.CheckState = CheckState.Checked
            TextBox1.Visible = True
            GroupBox1.Visible = True
            ' Reaching Monday by Next means leaving Sunday. If Sunday's TextBox11 is empty, its
            ' checkbox is cleared and its controls are hidden. Otherwise Sunday stays visible
            ' alongside Monday.
            If TextBox11.Text = "" Then
                CheckBox8.CheckState = CheckState.Unchecked
                TextBox11.Visible = False
                GroupBox7.Visible = False
                TextBox19.Text = dayNames(prevnext)
                DataGridView1.DataSource = graph0
                DataGridView1.DataMember = "Student"
            Else
                If Not TextBox11.Text = "" Then
                    TextBox19.Text = dayNames(prevnext)
                End If
            End If
        End If
        ' Tuesday is entered from Monday, so Monday's TextBox1 decides whether CheckBox14,
        ' TextBox1 and GroupBox1 are cleared and hidden.
        If prevnext = 1 Then
            DataGridView1.DataSource = graph1
            DataGridView1.DataMember = "Student"
            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200

            CheckBox13.CheckState = CheckState.Checked
            TextBox6.Visible = True
            GroupBox2.Visible = True
            If TextBox1.Text = "" Then
                CheckBox14.CheckState = CheckState.Unchecked
                TextBox1.Visible = False
                GroupBox1.Visible = False
                TextBox19.Text = dayNames(prevnext)
                DataGridView1.DataSource = graph1
                DataGridView1.DataMember = "Student"
            Else
                If Not TextBox1.Text = "" Then
                    TextBox19.Text = dayNames(prevnext)
                End If
            End If
        End If
        If prevnext = 2 Then
            DataGridView1.DataSource = graph2
            DataGridView1.DataMember = "Student"
            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200

            CheckBox12.CheckState = CheckState.Checked
            TextBox7.Visible = True
            GroupBox3.Visible = True
            If TextBox6.Text = "" Then
                CheckBox13.CheckState = CheckState.Unchecked
                TextBox6.Visible = False
                GroupBox2.Visible = False
                TextBox19.Text = dayNames(prevnext)
                DataGridView1.DataSource = graph2
                DataGridView1.DataMember = "Student"
            Else
                If Not TextBox6.Text = "" Then
                    TextBox19.Text = dayNames(prevnext)
                End If
            End If
        End If
        ' Thursday is entered from Wednesday, so Wednesday's TextBox7 decides whether CheckBox12
        ' and its controls are hidden.
        If prevnext = 3 Then
            DataGridView1.DataSource = graph3
            DataGridView1.DataMember = "Student"
            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200

            CheckBox11.CheckState = CheckState.Checked
            TextBox8.Visible = True
            GroupBox4.Visible = True
            If TextBox7.Text = "" Then
                CheckBox12.CheckState = CheckState.Unchecked
                TextBox7.Visible = False
                GroupBox3.Visible = False
                TextBox19.Text = dayNames(prevnext)
                DataGridView1.DataSource = graph3
                DataGridView1.DataMember = "Student"
            Else
                If Not TextBox7.Text = "" Then
                    TextBox19.Text = dayNames(prevnext)
                End If
            End If
        End If
        If prevnext = 4 Then
            DataGridView1.DataSource = graph4
            DataGridView1.DataMember = "Student"
            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200

            CheckBox10.CheckState = CheckState.Checked
            TextBox9.Visible = True
            GroupBox5.Visible = True
            If TextBox8.Text = "" Then
                CheckBox11.CheckState = CheckState.Unchecked
                TextBox8.Visible = False
                GroupBox4.Visible = False
                TextBox19.Text = dayNames(prevnext)
                DataGridView1.DataSource = graph4
                DataGridView1.DataMember = "Student"
            Else
                If Not TextBox8.Text = "" Then
                    TextBox19.Text = dayNames(prevnext)
                End If
            End If
        End If
        If prevnext = 5 Then
            DataGridView1.DataSource = graph5
            DataGridView1.DataMember = "Student"
            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200

            CheckBox9.CheckState = CheckState.Checked
            TextBox10.Visible = True
            GroupBox6.Visible = True
            If TextBox9.Text = "" Then
                CheckBox10.CheckState = CheckState.Unchecked
                TextBox9.Visible = False
                GroupBox5.Visible = False
                TextBox19.Text = dayNames(prevnext)
                DataGridView1.DataSource = graph5
                DataGridView1.DataMember = "Student"
            Else
                If Not TextBox9.Text = "" Then
                    TextBox19.Text = dayNames(prevnext)
                End If
            End If
        End If
        ' Sunday is entered from Saturday, so Saturday's TextBox10 decides whether CheckBox9,
        ' TextBox10 and GroupBox6 are hidden.
        If prevnext = 6 Then
            DataGridView1.DataSource = graph6
            DataGridView1.DataMember = "Student"
            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200

            CheckBox8.CheckState = CheckState.Checked
            TextBox11.Visible = True
            GroupBox7.Visible = True
            If TextBox10.Text = "" Then
                CheckBox9.CheckState = CheckState.Unchecked
                TextBox10.Visible = False
                GroupBox6.Visible = False
                TextBox19.Text = dayNames(prevnext)
                DataGridView1.DataSource = graph6
                DataGridView1.DataMember = "Student"
            Else
                If Not TextBox10.Text = "" Then
                    TextBox19.Text = dayNames(prevnext)
                End If
            End If
        End If

        ' These widths are applied again after the day blocks, so they hold for whichever source
        ' ended up bound.
        DataGridView1.Columns(0).Width = 60
        DataGridView1.Columns(1).Width = 120
        DataGridView1.Columns(2).Width = 200

        ' Turning off header sorting keeps the rows in source order, which is the order the
        ' colouring and the scroll target below are computed from.
        DataGridView1.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable

        ' This holds the scroll target derived from the last coloured status row. It stays 0 when
        ' no row matches one of the three marked statuses.
        Dim gab As Integer = 0

        ' The branches are tested in order, so exact status texts win before the substring test.
        ' Combined values such as "Occupy by:_Commited to:" take the colour of their second part
        ' rather than OrangeRed.
        For nos2 As Integer = 0 To DataGridView1.RowCount - 1

            If DataGridView1.Rows(nos2).Cells(1).Value = "Occupy by:" Then
                DataGridView1.Rows(nos2).Cells(0).Style.BackColor = Color.OrangeRed
                DataGridView1.Rows(nos2).Cells(1).Style.BackColor = Color.OrangeRed
                DataGridView1.Rows(nos2).Cells(2).Style.BackColor = Color.OrangeRed
                ' The column 1 foreground is set to the same colour as its background, so the
                ' status text blends into the cell and only the colour band shows.
                DataGridView1.Rows(nos2).Cells(1).Style.ForeColor = Color.OrangeRed
                ' Each marked row overwrites gab, so the last marked row wins. For example, if the
                ' last marked row is index 20, gab is 17, which leaves three rows visible above it
                ' when scrolled.
                gab = nos2 - 3
            ElseIf DataGridView1.Rows(nos2).Cells(1).Value = "Commited to:" OrElse DataGridView1.Rows(nos2).Cells(1).Value = "Occupy by:_Commited to:" Then
                DataGridView1.Rows(nos2).Cells(0).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(nos2).Cells(1).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(nos2).Cells(2).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(nos2).Cells(1).Style.ForeColor = Color.DarkOrange
                gab = nos2 - 3
            ElseIf DataGridView1.Rows(nos2).Cells(1).Value = "Selected by:" OrElse DataGridView1.Rows(nos2).Cells(1).Value = "Occupy by:_Selected by:" Then
                DataGridView1.Rows(nos2).Cells(0).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(nos2).Cells(1).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(nos2).Cells(2).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(nos2).Cells(1).Style.ForeColor = Color.DodgerBlue
                gab = nos2 - 3
            ElseIf DataGridView1.Rows(nos2).Cells(1).Value.ToString.Contains("Un") Then
                DataGridView1.Rows(nos2).Cells(0).Style.BackColor = Color.PaleGreen
                DataGridView1.Rows(nos2).Cells(1).Style.BackColor = Color.PaleGreen
                DataGridView1.Rows(nos2).Cells(2).Style.BackColor = Color.PaleGreen
                DataGridView1.Rows(nos2).Cells(1).Style.ForeColor = Color.PaleGreen
            End If

        Next
        ' gab is zero or less when no row was marked, or when the last marked row is index 3 or
        ' lower. For example, a row at index 2 gives -1, and the grid then scrolls to row 48
        ' instead.
        If gab <= 0 Then
            DataGridView1.FirstDisplayedScrollingRowIndex = 48
            ' Clears the highlight on the current row so that no row appears selected after
            ' rebinding.
            DataGridView1.CurrentRow.Selected = False
            DataGridView1.Visible = True
        Else
            DataGridView1.FirstDisplayedScrollingRowIndex = gab
            DataGridView1.CurrentRow.Selected = False
            DataGridView1.Visible = True
        End If

        ' The file path is the user's Documents folder plus a fixed subfolder and the day name
        ' with ".xml". When the file is absent, the dgv1mail_phone from an earlier step is kept
        ' unchanged.
        If File.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\Daily\" & TextBox19.Text & ".xml") Then
            dgv1mail_phone = New DataSet
            dgv1mail_phone.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\Daily\" & TextBox19.Text & ".xml")
        End If
    End Sub

    ''' <summary>
    ''' Holds the index (0 = Monday to 6 = Sunday) of the displayed day. As a form field it keeps
    ''' its value between clicks, which matters to Previous when TextBox19 holds no day name.
    ''' </summary>
    Dim prevnext As Integer
    ''' <summary>
    ''' Steps back one day, mirroring the Next handler. The difference is that each day checks the
    ''' following day's text box, because that is the day being left.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Previous
        Dim dayNames() As String = {"Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday"}
        ' Unlike Next, there is no Else branch here. If TextBox19 matches no day, prevnext keeps
        ' its value from the last click, and the decrement works from there.
        For i As Integer = 0 To 6
            If dayNames(i) = TextBox19.Text Then
                prevnext = i
                Exit For
            End If
        Next
        ' Wraps before the start of the week. For example, from Monday index 0 the value becomes
        ' -1, which resets to 6, so the view moves to Sunday.
        prevnext = prevnext - 1
        If prevnext = -1 Then prevnext = 6
        TextBox19.Text = dayNames(prevnext)

        If prevnext = 0 Then
            DataGridView1.DataSource = graph0
            DataGridView1.DataMember = "Student"
            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200

            CheckBox14.CheckState = CheckState.Checked
            TextBox1.Visible = True
            GroupBox1.Visible = True
            ' Monday is entered from Tuesday, so Tuesday's TextBox6 decides whether CheckBox13,
            ' TextBox6 and GroupBox2 are cleared and hidden.
            If TextBox6.Text = "" Then
                CheckBox13.CheckState = CheckState.Unchecked
                TextBox6.Visible = False
                GroupBox2.Visible = False
                TextBox19.Text = dayNames(prevnext)
                DataGridView1.DataSource = graph0
                DataGridView1.DataMember = "Student"
            Else
                If Not TextBox6.Text = "" Then
                    TextBox19.Text = dayNames(prevnext)
                End If
            End If
        End If
        If prevnext = 1 Then
            DataGridView1.DataSource = graph1
            DataGridView1.DataMember = "Student"
            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200

            CheckBox13.CheckState = CheckState.Checked
            TextBox6.Visible = True
            GroupBox2.Visible = True
            If TextBox7.Text = "" Then
                CheckBox12.CheckState = CheckState.Unchecked
                TextBox7.Visible = False
                GroupBox3.Visible = False
                TextBox19.Text = dayNames(prevnext)
                DataGridView1.DataSource = graph1
                DataGridView1.DataMember = "Student"
            Else
                If Not TextBox7.Text = "" Then
                    TextBox19.Text = dayNames(prevnext)
                End If
            End If
        End If
        If prevnext = 2 Then
            DataGridView1.DataSource = graph2
            DataGridView1.DataMember = "Student"
            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200

            CheckBox12.CheckState = CheckState.Checked
            TextBox7.Visible = True
            GroupBox3.Visible = True
            If TextBox8.Text = "" Then
                CheckBox11.CheckState = CheckState.Unchecked
                TextBox8.Visible = False
                GroupBox4.Visible = False
                TextBox19.Text = dayNames(prevnext)
                DataGridView1.DataSource = graph2
                DataGridView1.DataMember = "Student"
            Else
                If Not TextBox8.Text = "" Then
                    TextBox19.Text = dayNames(prevnext)
                End If
            End If
        End If
        ' Thursday is entered from Friday, so Friday's TextBox9 decides whether CheckBox10,
        ' TextBox9 and GroupBox5 are hidden.
        If prevnext = 3 Then
            DataGridView1.DataSource = graph3
            DataGridView1.DataMember = "Student"
            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200

            CheckBox11.CheckState = CheckState.Checked
            TextBox8.Visible = True
            GroupBox4.Visible = True
            If TextBox9.Text = "" Then
                CheckBox10.CheckState = CheckState.Unchecked
                TextBox9.Visible = False
                GroupBox5.Visible = False
                TextBox19.Text = dayNames(prevnext)
                DataGridView1.DataSource = graph3
                DataGridView1.DataMember = "Student"
            Else
                If Not TextBox9.Text = "" Then
                    TextBox19.Text = dayNames(prevnext)
                End If
            End If
        End If
        If prevnext = 4 Then
            DataGridView1.DataSource = graph4
            DataGridView1.DataMember = "Student"
            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200

            CheckBox10.CheckState = CheckState.Checked
            TextBox9.Visible = True
            GroupBox5.Visible = True
            If TextBox10.Text = "" Then
                CheckBox9.CheckState = CheckState.Unchecked
                TextBox10.Visible = False
                GroupBox6.Visible = False
                TextBox19.Text = dayNames(prevnext)
                DataGridView1.DataSource = graph4
                DataGridView1.DataMember = "Student"
            Else
                If Not TextBox10.Text = "" Then
                    TextBox19.Text = dayNames(prevnext)
                End If
            End If
        End If
        If prevnext = 5 Then
            DataGridView1.DataSource = graph5
            DataGridView1.DataMember = "Student"
            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200

            CheckBox9.CheckState = CheckState.Checked
            TextBox10.Visible = True
            GroupBox6.Visible = True
            If TextBox11.Text = "" Then
                CheckBox8.CheckState = CheckState.Unchecked
                TextBox11.Visible = False
                GroupBox7.Visible = False
                TextBox19.Text = dayNames(prevnext)
                DataGridView1.DataSource = graph5
                DataGridView1.DataMember = "Student"
            Else
                If Not TextBox11.Text = "" Then
                    TextBox19.Text = dayNames(prevnext)
                End If
            End If
        End If
        ' Sunday is entered backward from Monday, so the check wraps to Monday's TextBox1 and may
        ' hide CheckBox14, TextBox1 and GroupBox1.
        If prevnext = 6 Then
            DataGridView1.DataSource = graph6
            DataGridView1.DataMember = "Student"
            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200

            CheckBox8.CheckState = CheckState.Checked
            TextBox11.Visible = True
            GroupBox7.Visible = True
            If TextBox1.Text = "" Then
                CheckBox14.CheckState = CheckState.Unchecked
                TextBox1.Visible = False
                GroupBox1.Visible = False
                TextBox19.Text = dayNames(prevnext)
                DataGridView1.DataSource = graph6
                DataGridView1.DataMember = "Student"
            Else
                If Not TextBox1.Text = "" Then
                    TextBox19.Text = dayNames(prevnext)
                End If
            End If
        End If

        ' As in Next, the widths and the disabled sorting are applied again once the final source
        ' is bound.
        DataGridView1.Columns(0).Width = 60
        DataGridView1.Columns(1).Width = 120
        DataGridView1.Columns(2).Width = 200

        DataGridView1.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable

        Dim gab As Integer = 0

        ' The colouring and the gab rule are the same as in the Next handler. A maintainer
        ' changing a status text or colour must change both loops.
        For nos2 As Integer = 0 To DataGridView1.RowCount - 1

            If DataGridView1.Rows(nos2).Cells(1).Value = "Occupy by:" Then
                DataGridView1.Rows(nos2).Cells(0).Style.BackColor = Color.OrangeRed
                DataGridView1.Rows(nos2).Cells(1).Style.BackColor = Color.OrangeRed
                DataGridView1.Rows(nos2).Cells(2).Style.BackColor = Color.OrangeRed
                DataGridView1.Rows(nos2).Cells(1).Style.ForeColor = Color.OrangeRed
                gab = nos2 - 3
            ElseIf DataGridView1.Rows(nos2).Cells(1).Value = "Commited to:" OrElse DataGridView1.Rows(nos2).Cells(1).Value = "Occupy by:_Commited to:" Then
                DataGridView1.Rows(nos2).Cells(0).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(nos2).Cells(1).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(nos2).Cells(2).Style.BackColor = Color.DarkOrange
                DataGridView1.Rows(nos2).Cells(1).Style.ForeColor = Color.DarkOrange
                gab = nos2 - 3
            ElseIf DataGridView1.Rows(nos2).Cells(1).Value = "Selected by:" OrElse DataGridView1.Rows(nos2).Cells(1).Value = "Occupy by:_Selected by:" Then
                DataGridView1.Rows(nos2).Cells(0).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(nos2).Cells(1).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(nos2).Cells(2).Style.BackColor = Color.DodgerBlue
                DataGridView1.Rows(nos2).Cells(1).Style.ForeColor = Color.DodgerBlue
                gab = nos2 - 3
            ElseIf DataGridView1.Rows(nos2).Cells(1).Value.ToString.Contains("Un") Then
                DataGridView1.Rows(nos2).Cells(0).Style.BackColor = Color.PaleGreen
                DataGridView1.Rows(nos2).Cells(1).Style.BackColor = Color.PaleGreen
                DataGridView1.Rows(nos2).Cells(2).Style.BackColor = Color.PaleGreen
                DataGridView1.Rows(nos2).Cells(1).Style.ForeColor = Color.PaleGreen
            End If

        Next
        ' The same scroll rule applies: row 48 is used when there is no marked row past index 3,
        ' and otherwise three rows of context are left above the last marked row.
        If gab <= 0 Then
            DataGridView1.FirstDisplayedScrollingRowIndex = 48
            DataGridView1.CurrentRow.Selected = False
            DataGridView1.Visible = True
        Else
            DataGridView1.FirstDisplayedScrollingRowIndex = gab
            DataGridView1.CurrentRow.Selected = False
            DataGridView1.Visible = True
        End If

        ' The day's XML file is reloaded under the same path rule as Next, using the name now in
        ' TextBox19.
        If File.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\Daily\" & TextBox19.Text & ".xml") Then
            dgv1mail_phone = New DataSet
            dgv1mail_phone.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\Daily\" & TextBox19.Text & ".xml")
        End If
    End Sub

End Class
