' Shows a per-day scheduling grid for the student selected in Form1.DataGridView10. Button4's
' handler copies that student's cells into three text boxes and titles GroupBox9 with the name. It
' then uses the day named in TextBox19, if that day's checkbox is ticked, and turns that day's
' time text into a starting row R. Next it binds DataGridView1 to the matching DataSet among
' graph0 to graph7 (table "student"), colours every row by its status text, scrolls to R and loads
' that day's XML file into dgv1mail_phone when one exists. TextBox19's TextChanged handler
' recolours the box so "WeekDay" looks different from a named day.
Partial Public Class Dialog1
    Inherits System.Windows.Forms.Form

#Region "variables"
    ''' <summary>
    ''' Under As New, each of the eight names gets its own empty DataSet. graph0 to graph6 serve
    ''' Monday to Sunday and graph7 serves "WeekDay", as picked by the Select Case in
    ''' Button4_Click_1. Each is bound through its "student" table, so that table has to exist
    ''' before the button is used, or binding fails inside the silent Try.
    ''' </summary>
    Public graph0, graph1, graph2, graph3, graph4, graph5, graph6, graph7 As New DataSet
    ''' <summary>
    ''' Replaced by a fresh DataSet read from the day's XML file each time Button4 finds that file.
    ''' When there is no file it keeps its previous value, which starts as Nothing.
    ''' </summary>
    Public dgv1mail_phone As DataSet
#End Region

    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox20, TextBox21 and TextBox22 receive cells 3, 4 and 5 of the student row selected in
    ''' Form1.
    ''' </summary>
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox

    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim R As Integer
        Dim studentRow As Integer
        Dim N As Integer
        ' Counts the day blocks whose checkbox is ticked and whose name equals TextBox19.
        ' TextBox19 can hold only one day name, so at most one block matches. A value still 0
        ' after the blocks means no day was usable.
        Dim lastElement As Integer = 0
        ' Offset for PM rows: four rows per hour over the 12 AM hours gives 12 * 4 = 48.
        Dim sTartIt As Integer = 48
        Dim GoTo_Row As Integer
        ' Form1.DataGridView10 must have a current row. These reads and the title below are
        ' outside any Try, so a missing row throws out of the handler.
        N = Form1.DataGridView10.CurrentRow.Index
        ' N and studentRow start with the same index, but N is reused below to hold the parsed
        ' hour.
        studentRow = Form1.DataGridView10.CurrentRow.Index
        Try
            ' Only column 3 is tested for DBNull. If it has a value, a DBNull column 4 or 5 is
            ' shown as empty.
            If IsDBNull(Form1.DataGridView10.CurrentRow.Cells(3).Value) = True Then
                TextBox20.Text = ""
                TextBox21.Text = ""
                TextBox22.Text = ""
            Else
                TextBox20.Text = CType(Form1.DataGridView10.Rows(studentRow).Cells(3).Value, String)
                TextBox21.Text = Form1.DataGridView10.Rows(studentRow).Cells(4).Value.ToString
                TextBox22.Text = Form1.DataGridView10.Rows(studentRow).Cells(5).Value.ToString
            End If
        Catch
        End Try
        GroupBox9.Location = New Point(2, 2)
        GroupBox9.ForeColor = Color.Red
        ' The title joins cell 1 and then cell 0 with a space between them, giving "Student <cell
        ' 1> <cell 0>".
        GroupBox9.Text = "Student " & Form1.DataGridView10.CurrentRow.Cells(1).Value & " " & Form1.DataGridView10.CurrentRow.Cells(0).Value
        Label5.ForeColor = Color.Black
        Label21.ForeColor = Color.Black
        Label22.ForeColor = Color.Black
        GroupBox9.Show()
        Label33.SendToBack()
        Panel2.Show()
        ' The day comes from TextBox19, and each checkbox only allows or blocks its own day. So
        ' any text other than the seven day names leaves lastElement at 0, and R at 0 as well.
        If (CheckBox14.CheckState = CheckState.Checked) AndAlso (TextBox19.Text = "Monday") Then
            lastElement = lastElement + 1
            If lastElement = 1 Then
                TextBox19.Text = "Monday"
                ' Empty text goes to the PM branch, not the AM one. Val("") is 0, so R becomes 0 *
                ' 4 + 48 = 48. Every day block below follows the same rule.
                If (TextBox1.Text <> "") AndAlso InStr(TextBox1.Text, "PM") = 0 Then
                    ' AM branch, which also covers text without "PM": "9 AM" gives 9 * 4 = 36, "7"
                    ' gives 28 and "12 AM" gives row 0, the first row.
                    N = Val(TextBox1.Text)
                    If N = 12 Then
                        R = 0
                    Else
                        R = (N * 4)
                    End If
                Else
                    N = Val(TextBox1.Text)
                    If N = 12 Then
                        R = 0 + 48
                    Else
                        ' PM rows are offset by sTartIt (48), so "3 PM" gives 3 * 4 + 48 = 60,
                        ' while "12 PM" is pinned to 48 above. Val stops at the first non-numeric
                        ' character, so "3:30 PM" also gives N = 3.
                        R = (N * 4) + sTartIt
                    End If
                End If
            End If
        End If
        ' Tuesday to Sunday repeat Monday's logic. The checkboxes run from CheckBox13 down to
        ' CheckBox8 and the time boxes from TextBox6 to TextBox11, in day order.
        If (CheckBox13.CheckState = CheckState.Checked) AndAlso (TextBox19.Text = "Tuesday") Then
            lastElement = lastElement + 1
            If lastElement = 1 Then
                TextBox19.Text = "Tuesday"
                If (TextBox6.Text <> "") AndAlso InStr(TextBox6.Text, "PM") = 0 Then
                    N = Val(TextBox6.Text)
                    If N = 12 Then
                        R = 0
                    Else
                        R = (N * 4)
                    End If
                Else
                    N = Val(TextBox6.Text)
                    If N = 12 Then
                        R = 0 + 48
                    Else
                        R = (N * 4) + sTartIt
                    End If
                End If
            End If
        End If
        If (CheckBox12.CheckState = CheckState.Checked) AndAlso (TextBox19.Text = "Wednesday") Then
            lastElement = lastElement + 1
            If lastElement = 1 Then
                TextBox19.Text = "Wednesday"
                If (TextBox7.Text <> "") AndAlso InStr(TextBox7.Text, "PM") = 0 Then
                    N = Val(TextBox7.Text)
                    If N = 12 Then
                        R = 0
                    Else
                        R = (N * 4)
                    End If
                Else
                    N = Val(TextBox7.Text)
                    If N = 12 Then
                        R = 0 + 48
                    Else
                        R = (N * 4) + sTartIt
                    End If
                End If
            End If
        End If
        If (CheckBox11.CheckState = CheckState.Checked) AndAlso (TextBox19.Text = "Thursday") Then
            lastElement = lastElement + 1
            If lastElement = 1 Then
                TextBox19.Text = "Thursday"
                If (TextBox8.Text <> "") AndAlso InStr(TextBox8.Text, "PM") = 0 Then
                    N = Val(TextBox8.Text)
                    If N = 12 Then
                        R = 0
                    Else
                        R = (N * 4)
                    End If
                Else
                    N = Val(TextBox8.Text)
                    If N = 12 Then
                        R = 0 + 48
                    Else
                        R = (N * 4) + sTartIt
                    End If
                End If
            End If
        End If
        If (CheckBox10.CheckState = CheckState.Checked) AndAlso (TextBox19.Text = "Friday") Then
            lastElement = lastElement + 1
            If lastElement = 1 Then
                TextBox19.Text = "Friday"
                If (TextBox9.Text <> "") AndAlso InStr(TextBox9.Text, "PM") = 0 Then
                    N = Val(TextBox9.Text)
                    If N = 12 Then
                        R = 0
                    Else
                        R = (N * 4)
                    End If
                Else
                    N = Val(TextBox9.Text)
                    If N = 12 Then
                        R = 0 + 48
                    Else
                        R = (N * 4) + sTartIt
                    End If
                End If
            End If
        End If
        If (CheckBox9.CheckState = CheckState.Checked) AndAlso (TextBox19.Text = "Saturday") Then
            lastElement = lastElement + 1
            If lastElement = 1 Then
                TextBox19.Text = "Saturday"
                If (TextBox10.Text <> "") AndAlso InStr(TextBox10.Text, "PM") = 0 Then
                    N = Val(TextBox10.Text)
                    If N = 12 Then
                        R = 0
                    Else
                        R = (N * 4)
                    End If
                Else
                    N = Val(TextBox10.Text)
                    If N = 12 Then
                        R = 0 + 48
                    Else
                        R = (N * 4) + sTartIt
                    End If
                End If
            End If
        End If
        If (CheckBox8.CheckState = CheckState.Checked) AndAlso (TextBox19.Text = "Sunday") Then
            lastElement = lastElement + 1
            If lastElement = 1 Then
                TextBox19.Text = "Sunday"
                If (TextBox11.Text <> "") AndAlso InStr(TextBox11.Text, "PM") = 0 Then
                    N = Val(TextBox11.Text)
                    If N = 12 Then
                        R = 0
                    Else
                        R = (N * 4)
                    End If
                Else
                    N = Val(TextBox11.Text)
                    If N = 12 Then
                        R = 0 + 48
                    Else
                        R = (N * 4) + sTartIt
                    End If
                End If
            End If
        End If
        Try
            ' With no usable day, Exit Try skips the binding, the colouring, the scroll and the
            ' file load. Button4 stays enabled so the user can try again.
            If lastElement = 0 Then
                MsgBox("  Unable to display Scheduling Graph without selecting a DayofWeek first.", MsgBoxStyle.Information, "Scheduling...")
                Exit Try
            End If
            ' Text outside these eight cases leaves DataSource as it was, and the steps below then
            ' work on whatever grid is already bound.
            Select Case TextBox19.Text
                Case "Monday"
                    DataGridView1.DataSource = graph0
                    DataGridView1.DataMember = "student"
                Case "Tuesday"
                    DataGridView1.DataSource = graph1
                    DataGridView1.DataMember = "student"
                Case "Wednesday"
                    DataGridView1.DataSource = graph2
                    DataGridView1.DataMember = "student"
                Case "Thursday"
                    DataGridView1.DataSource = graph3
                    DataGridView1.DataMember = "student"
                Case "Friday"
                    DataGridView1.DataSource = graph4
                    DataGridView1.DataMember = "student"
                Case "Saturday"
                    DataGridView1.DataSource = graph5
                    DataGridView1.DataMember = "student"
                Case "Sunday"
                    DataGridView1.DataSource = graph6
                    DataGridView1.DataMember = "student"
                Case "WeekDay"
                    DataGridView1.DataSource = graph7
                    DataGridView1.DataMember = "student"
            End Select
            ' Blocking sorting keeps rows in their stored order, and the scroll to R depends on
            ' that order since R is a row position worked out from a time.
            DataGridView1.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView1.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView1.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
            ' These widths need at least three columns. With fewer, the index throws and the rest
            ' of the Try is skipped.
            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200
            ' Each row is coloured by the status text in column 1. Columns 0 to 2 share one
            ' background colour.
            For GoTo_Row = 0 To DataGridView1.RowCount - 1
                ' Values are matched against exact status strings, including the combined "Occupy
                ' by:_" forms. Any other value, an empty (DBNull) one too, falls to Gray.
                If DataGridView1.Rows(GoTo_Row).Cells(1).Value.ToString = "Occupy by:" Then
                    DataGridView1.Rows(GoTo_Row).Cells(0).Style.BackColor = Color.OrangeRed
                    DataGridView1.Rows(GoTo_Row).Cells(1).Style.BackColor = Color.OrangeRed
                    DataGridView1.Rows(GoTo_Row).Cells(2).Style.BackColor = Color.OrangeRed
                    ' Setting the status cell's ForeColor to its BackColor hides its text, so only
                    ' the colour shows the status. Each branch below does the same.
                    DataGridView1.Rows(GoTo_Row).Cells(1).Style.ForeColor = Color.OrangeRed
                ElseIf (DataGridView1.Rows(GoTo_Row).Cells(1).Value.ToString = "Commited to:") OrElse (DataGridView1.Rows(GoTo_Row).Cells(1).Value.ToString = "Occupy by:_Commited to:") Then
                    DataGridView1.Rows(GoTo_Row).Cells(0).Style.BackColor = Color.DarkOrange
                    DataGridView1.Rows(GoTo_Row).Cells(1).Style.BackColor = Color.DarkOrange
                    DataGridView1.Rows(GoTo_Row).Cells(2).Style.BackColor = Color.DarkOrange
                    DataGridView1.Rows(GoTo_Row).Cells(1).Style.ForeColor = Color.DarkOrange
                ElseIf (DataGridView1.Rows(GoTo_Row).Cells(1).Value.ToString = "Selected by:") OrElse (DataGridView1.Rows(GoTo_Row).Cells(1).Value.ToString = "Occupy by:_Selected by:") Then
                    DataGridView1.Rows(GoTo_Row).Cells(0).Style.BackColor = Color.DodgerBlue
                    DataGridView1.Rows(GoTo_Row).Cells(1).Style.BackColor = Color.DodgerBlue
                    DataGridView1.Rows(GoTo_Row).Cells(2).Style.BackColor = Color.DodgerBlue
                    DataGridView1.Rows(GoTo_Row).Cells(1).Style.ForeColor = Color.DodgerBlue
                ElseIf DataGridView1.Rows(GoTo_Row).Cells(1).Value.ToString = "Unoccupyed:" Then
                    DataGridView1.Rows(GoTo_Row).Cells(0).Style.BackColor = Color.PaleGreen
                    DataGridView1.Rows(GoTo_Row).Cells(1).Style.BackColor = Color.PaleGreen
                    DataGridView1.Rows(GoTo_Row).Cells(2).Style.BackColor = Color.PaleGreen
                    DataGridView1.Rows(GoTo_Row).Cells(1).Style.ForeColor = Color.PaleGreen
                Else
                    DataGridView1.Rows(GoTo_Row).Cells(0).Style.BackColor = Color.Gray
                    DataGridView1.Rows(GoTo_Row).Cells(1).Style.BackColor = Color.Gray
                    DataGridView1.Rows(GoTo_Row).Cells(2).Style.BackColor = Color.Gray
                    DataGridView1.Rows(GoTo_Row).Cells(1).Style.ForeColor = Color.Gray
                End If
            Next
            ' R has to be a valid row index. For example, "11 PM" gives 11 * 4 + 48 = 92 and needs
            ' at least 93 rows. An out-of-range value such as "23 PM" (140) throws, and that
            ' leaves Button4 enabled and skips the file load.
            DataGridView1.FirstDisplayedScrollingRowIndex = R
            ' Clears the default highlight so the status colours show. With no rows, CurrentRow is
            ' Nothing and this throws into the empty Catch.
            DataGridView1.CurrentRow.Selected = False
            ' Button4 is disabled only when every step above has worked, so any failure leaves it
            ' clickable.
            Button4.Enabled = False

            GroupBox8.Visible = True
            DataGridView1.Visible = True
            ' The file name is the day text, for example ...\Mazurka\User\Daily\Monday.xml under
            ' My Documents. A ReadXml error is swallowed by the empty Catch.
            If IO.File.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\Daily\" & TextBox19.Text & ".xml") Then
                dgv1mail_phone = New DataSet()
                dgv1mail_phone.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\Daily\" & TextBox19.Text & ".xml")
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' "WeekDay" gets a Gainsboro box with black text, and every other value, the day names
    ''' included, gets WhiteSmoke with MidnightBlue text.
    ''' </summary>
    Private Sub textbox19_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox19.TextChanged
        If TextBox19.Text = "WeekDay" Then
            TextBox19.BackColor = Color.Gainsboro
            TextBox19.ForeColor = Color.Black
        Else
            TextBox19.BackColor = Color.WhiteSmoke
            TextBox19.ForeColor = Color.MidnightBlue
        End If
    End Sub
End Class
