Partial Public Class Dialog1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CheckBox10, the Friday row: the steps of Thursday's CheckBox11.
    ''' Its tick branch runs only on a tick, as on Monday and Tuesday.
    ''' </summary>
    Private Sub CheckBox10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox10.CheckedChanged
        DateTimePicker1.Visible = False
        NumericUpDown1.Visible = False
        If CheckBox10.CheckState = CheckState.Checked And TextBox9.Text <> "" Then
            chb10 = "Fri" + "\"
            TextBox19.Text = "Friday"
            Label11.Visible = True
            TextBox9.Visible = True
            GroupBox5.Visible = True
            TextBox20.Text = Form1.DataGridView10.CurrentRow.Cells(3).Value
            TextBox9.Focus()
        ElseIf CheckBox10.CheckState = CheckState.Checked And TextBox9.Text = "" Then
            chb10 = "Fri" + "\"
            Label11.Visible = True
            TextBox9.Visible = True
            GroupBox5.Visible = True
            DataGridView1.Visible = True
            If Not IsDBNull(Form1.DataGridView10.CurrentRow.Cells(3).Value) Then
            Else
                TextBox20.Text = "Friday"
            End If
            TextBox9.Focus()
        End If
        Dim dt As String = Form1.DataGridView10.CurrentRow.Cells(1).Value & " " & Form1.DataGridView10.CurrentRow.Cells(0).Value
        If CheckBox10.CheckState = CheckState.Unchecked Then
            If (CheckBox10.Text).Contains(TextBox19.Text) = True Then
            Else
                TextBox9.Focus()
            End If
            For y As Integer = 0 To DataGridView1.RowCount - 1 Step +1
                If IsDBNull(DataGridView1.Rows(y).Cells(2).Value) Then
                Else
                    If DataGridView1.Rows(y).Cells(2).Value = dt Then
                        DataGridView1.Rows(y).Cells(0).Style.BackColor = Color.Silver
                        DataGridView1.Rows(y).Cells(1).Style.ForeColor = Color.Gray
                        DataGridView1.Rows(y).Cells(1).Style.BackColor = Color.Silver
                        DataGridView1.Rows(y).Cells(1).Value = DataGridView1.Rows(y).Cells(1).Value & "*"
                        DataGridView1.Rows(y).Cells(2).Style.BackColor = Color.Silver
                    End If
                End If
            Next
            For c As Integer = 0 To DataGridView1.RowCount - 1 Step +1
                If DataGridView1.Rows(c).Cells(1).Value = "Selected by:" Then
                    DataGridView1.Rows(c).Cells(1).Value = "Unoccupyed:"
                    DataGridView1.Rows(c).Cells(2).Value = ""
                End If
            Next
            DataGridView1.ClearSelection()
            chb10 = ""
            Label11.Visible = False
            TextBox9.Visible = False
            GroupBox5.Visible = False
            TextBox20.Text = Form1.DataGridView10.CurrentRow.Cells(3).Value
            TextBox21.Text = Form1.DataGridView10.CurrentRow.Cells(4).Value
            TextBox22.Text = Form1.DataGridView10.CurrentRow.Cells(5).Value
            DataGridView1.Visible = True
            DataGridView1.ClearSelection()
        End If
    End Sub

    ''' <summary>
    ''' CheckBox9, the Saturday row: the steps of Thursday's CheckBox11.
    ''' Its tick branch runs only on a tick, as on Monday and Tuesday.
    ''' </summary>
    Private Sub CheckBox9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox9.CheckedChanged
        DateTimePicker1.Visible = False
        NumericUpDown1.Visible = False
        If CheckBox9.CheckState = CheckState.Checked And TextBox10.Text <> "" Then
            chb9 = "Sat" + "\"
            TextBox19.Text = "Saturday"
            Label12.Visible = True
            TextBox10.Visible = True
            GroupBox6.Visible = True
            TextBox20.Text = Form1.DataGridView10.CurrentRow.Cells(3).Value
            TextBox10.Focus()
        ElseIf CheckBox9.CheckState = CheckState.Checked And TextBox10.Text = "" Then
            chb9 = "Sat" + "\"
            Label12.Visible = True
            TextBox10.Visible = True
            GroupBox6.Visible = True
            DataGridView1.Visible = True
            If Not IsDBNull(Form1.DataGridView10.CurrentRow.Cells(3).Value) Then
            Else
                TextBox20.Text = "Saturday"
            End If
            TextBox10.Focus()
        End If
        Dim dt As String = Form1.DataGridView10.CurrentRow.Cells(1).Value & " " & Form1.DataGridView10.CurrentRow.Cells(0).Value
        If CheckBox9.CheckState = CheckState.Unchecked Then
            If (CheckBox9.Text).Contains(TextBox19.Text) = True Then
            Else
                TextBox10.Focus()
            End If
            For y As Integer = 0 To DataGridView1.RowCount - 1 Step +1
                If IsDBNull(DataGridView1.Rows(y).Cells(2).Value) Then
                Else
                    If DataGridView1.Rows(y).Cells(2).Value = dt Then
                        DataGridView1.Rows(y).Cells(0).Style.BackColor = Color.Silver
                        DataGridView1.Rows(y).Cells(1).Style.ForeColor = Color.Gray
                        DataGridView1.Rows(y).Cells(1).Style.BackColor = Color.Silver
                        DataGridView1.Rows(y).Cells(1).Value = DataGridView1.Rows(y).Cells(1).Value & "*"
                        DataGridView1.Rows(y).Cells(2).Style.BackColor = Color.Silver
                    End If
                End If
            Next
            For c As Integer = 0 To DataGridView1.RowCount - 1 Step +1
                If DataGridView1.Rows(c).Cells(1).Value = "Selected by:" Then
                    DataGridView1.Rows(c).Cells(1).Value = "Unoccupyed:"
                    DataGridView1.Rows(c).Cells(2).Value = ""
                End If
            Next
            DataGridView1.ClearSelection()
            chb9 = ""
            Label12.Visible = False
            TextBox10.Visible = False
            GroupBox6.Visible = False
            TextBox20.Text = Form1.DataGridView10.CurrentRow.Cells(3).Value
            TextBox21.Text = Form1.DataGridView10.CurrentRow.Cells(4).Value
            TextBox22.Text = Form1.DataGridView10.CurrentRow.Cells(5).Value
            DataGridView1.Visible = True
            DataGridView1.ClearSelection()
        End If
    End Sub

    ''' <summary>
    ''' CheckBox8, the Sunday row: the steps of Thursday's CheckBox11.
    ''' Its tick branch runs only on a tick, as on Monday and Tuesday.
    ''' </summary>
    Private Sub CheckBox8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox8.CheckedChanged
        DateTimePicker1.Visible = False
        NumericUpDown1.Visible = False
        If CheckBox8.CheckState = CheckState.Checked And TextBox11.Text <> "" Then
            chb8 = "Sun" + "\"
            TextBox19.Text = "Sunday"
            Label13.Visible = True
            TextBox11.Visible = True
            GroupBox7.Visible = True
            TextBox20.Text = Form1.DataGridView10.CurrentRow.Cells(3).Value
            TextBox11.Focus()
        ElseIf CheckBox8.CheckState = CheckState.Checked And TextBox11.Text = "" Then
            chb8 = "Sun" + "\"
            Label13.Visible = True
            TextBox11.Visible = True
            GroupBox7.Visible = True
            DataGridView1.Visible = True
            If Not IsDBNull(Form1.DataGridView10.CurrentRow.Cells(3).Value) Then
            Else
                TextBox20.Text = "Sunday"
            End If
            TextBox11.Focus()
        End If
        Dim dt As String = Form1.DataGridView10.CurrentRow.Cells(1).Value & " " & Form1.DataGridView10.CurrentRow.Cells(0).Value
        If CheckBox8.CheckState = CheckState.Unchecked Then
            If (CheckBox8.Text).Contains(TextBox19.Text) = True Then
            Else
                TextBox11.Focus()
            End If
            For y As Integer = 0 To DataGridView1.RowCount - 1 Step +1
                If IsDBNull(DataGridView1.Rows(y).Cells(2).Value) Then
                Else
                    If DataGridView1.Rows(y).Cells(2).Value = dt Then
                        DataGridView1.Rows(y).Cells(0).Style.BackColor = Color.Silver
                        DataGridView1.Rows(y).Cells(1).Style.ForeColor = Color.Gray
                        DataGridView1.Rows(y).Cells(1).Style.BackColor = Color.Silver
                        DataGridView1.Rows(y).Cells(1).Value = DataGridView1.Rows(y).Cells(1).Value & "*"
                        DataGridView1.Rows(y).Cells(2).Style.BackColor = Color.Silver
                    End If
                End If
            Next
            For c As Integer = 0 To DataGridView1.RowCount - 1 Step +1
                If DataGridView1.Rows(c).Cells(1).Value = "Selected by:" Then
                    DataGridView1.Rows(c).Cells(1).Value = "Unoccupyed:"
                    DataGridView1.Rows(c).Cells(2).Value = ""
                End If
            Next
            DataGridView1.ClearSelection()
            chb8 = ""
            Label13.Visible = False
            TextBox11.Visible = False
            GroupBox7.Visible = False
            TextBox20.Text = Form1.DataGridView10.CurrentRow.Cells(3).Value
            TextBox21.Text = Form1.DataGridView10.CurrentRow.Cells(4).Value
            TextBox22.Text = Form1.DataGridView10.CurrentRow.Cells(5).Value
            DataGridView1.Visible = True
            DataGridView1.ClearSelection()
        End If
    End Sub

    ''' <summary>
    ''' The time picker toggle of Label11, for Monday, placing the picker under TextBox1.
    ''' </summary>
    Private Sub Label7_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label7.Click
        NumericUpDown1.Visible = False
        If Not DateTimePicker1.Visible Then
            DateTimePicker1.BringToFront()
            DateTimePicker1.Location = New Point(TextBox1.Location.X, TextBox1.Location.Y + TextBox1.Height)
            DateTimePicker1.Visible = True
            _LabelClick = "Mon"
        Else
            If DateTimePicker1.Visible AndAlso _LabelClick <> "Mon" Then
                DateTimePicker1.BringToFront()
                DateTimePicker1.Location = New Point(TextBox1.Location.X, TextBox1.Location.Y + TextBox1.Height)
                DateTimePicker1.Text = TimeOfDay
                _LabelClick = "Mon"
            Else
                DateTimePicker1.Visible = False
                DateTimePicker1.Text = TimeOfDay
                _LabelClick = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' The time picker toggle of Label11, for Saturday, placing the picker under TextBox10.
    ''' </summary>
    Private Sub Label12_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label12.Click
        NumericUpDown1.Visible = False
        If Not DateTimePicker1.Visible Then
            DateTimePicker1.BringToFront()
            DateTimePicker1.Location = New Point(TextBox10.Location.X, TextBox10.Location.Y + TextBox10.Height)
            DateTimePicker1.Visible = True
            _LabelClick = "Sat"
        Else
            If DateTimePicker1.Visible AndAlso _LabelClick <> "Sat" Then
                DateTimePicker1.BringToFront()
                DateTimePicker1.Location = New Point(TextBox10.Location.X, TextBox10.Location.Y + TextBox10.Height)
                DateTimePicker1.Text = TimeOfDay
                _LabelClick = "Sat"
            Else
                DateTimePicker1.Visible = False
                DateTimePicker1.Text = TimeOfDay
                _LabelClick = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' The time picker toggle of Label11, for Sunday, placing the picker under TextBox11.
    ''' </summary>
    Private Sub Label13_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label13.Click
        NumericUpDown1.Visible = False
        If Not DateTimePicker1.Visible Then
            DateTimePicker1.BringToFront()
            DateTimePicker1.Location = New Point(TextBox11.Location.X, TextBox11.Location.Y + TextBox11.Height)
            DateTimePicker1.Visible = True
            _LabelClick = "Sun"
        Else
            If DateTimePicker1.Visible AndAlso _LabelClick <> "Sun" Then
                DateTimePicker1.BringToFront()
                DateTimePicker1.Location = New Point(TextBox11.Location.X, TextBox11.Location.Y + TextBox11.Height)
                DateTimePicker1.Text = TimeOfDay
                _LabelClick = "Sun"
            Else
                DateTimePicker1.Visible = False
                DateTimePicker1.Text = TimeOfDay
                _LabelClick = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Monday 45 minutes: the same steps as RadioButton8 for Wednesday.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        NumericUpDown1.Visible = False
        Dim temp As String = TextBox12.Text
        If TextBox12.Text.ToString.Contains("45") Then
            RadioButton2.Checked = True
        Else
            If DataGridView1.DataSource Is graph0 AndAlso TextBox1.Text <> "" Then
                TextBox12.Text = "45min"
                mouseuphandler()
                If _errorrespond = 1 Then
                    _errorrespond = 0
                    TextBox12.Text = temp
                    RadioButton2.Checked = False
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
                    TextBox21.Text = TextBox1.Text
                    TextBox22.Text = TextBox12.Text
                    Exit Sub
                End If
            ElseIf Val(TextBox1.Text) <> 0 Then
                Dim num1 As Integer = Val(TextBox1.Text)
                If TextBox1.Text.ToString.Contains("PM") Then
                    num1 = If(num1 = 12, num1 * 4, num1 * 4 + 48)
                ElseIf TextBox1.Text.ToString.Contains("AM") Then
                    num1 = If(num1 = 12, 0, num1 * 4)
                End If
                DataGridView1.DataSource = graph0
                DataGridView1.DataMember = "Student"
                For i As Integer = 0 To DataGridView1.RowCount - 1
                    If DataGridView1.Rows(i).Cells(1).Value = "Occupy by:" Then
                        DataGridView1.Rows(i).Cells(0).Style.BackColor = Color.OrangeRed
                        DataGridView1.Rows(i).Cells(1).Style.BackColor = Color.OrangeRed
                        DataGridView1.Rows(i).Cells(2).Style.BackColor = Color.OrangeRed
                        DataGridView1.Rows(i).Cells(1).Style.ForeColor = Color.OrangeRed
                    ElseIf DataGridView1.Rows(i).Cells(1).Value = "Commited to:" OrElse _
                    DataGridView1.Rows(i).Cells(1).Value = "Occupy by:_Commited to:" Then
                        DataGridView1.Rows(i).Cells(0).Style.BackColor = Color.DarkOrange
                        DataGridView1.Rows(i).Cells(1).Style.BackColor = Color.DarkOrange
                        DataGridView1.Rows(i).Cells(2).Style.BackColor = Color.DarkOrange
                        DataGridView1.Rows(i).Cells(1).Style.ForeColor = Color.DarkOrange
                    ElseIf DataGridView1.Rows(i).Cells(1).Value = "Selected by:" OrElse _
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
                DataGridView1.FirstDisplayedScrollingRowIndex = num1
                DataGridView1.Columns(0).Width = 60
                DataGridView1.Columns(1).Width = 120
                DataGridView1.Columns(2).Width = 200
                DataGridView1.ClearSelection()
                TextBox20.Text = "Monday"
                TextBox19.Text = TextBox20.Text
                mouseuphandler()
                If _errorrespond = 1 Then
                    _errorrespond = 0
                    RadioButton2.Checked = False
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
                    TextBox21.Text = TextBox1.Text
                    TextBox22.Text = TextBox12.Text
                    DateTimePicker1.Visible = False
                    Exit Sub
                End If
            End If
            TextBox12.Text = "45min"
            TextBox19.Text = "Monday"
            DateTimePicker1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Tuesday 45 minutes: the same steps as RadioButton8 for Wednesday.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        NumericUpDown1.Visible = False
        Dim temp As String = TextBox13.Text
        If TextBox13.Text.ToString.Contains("45") Then
            RadioButton5.Checked = True
        Else
            If DataGridView1.DataSource Is graph1 AndAlso TextBox6.Text <> "" Then
                TextBox13.Text = "45min"
                mouseuphandler()
                If _errorrespond = 1 Then
                    _errorrespond = 0
                    TextBox13.Text = temp
                    RadioButton5.Checked = False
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
                    TextBox21.Text = TextBox6.Text
                    TextBox22.Text = TextBox13.Text
                    Exit Sub
                End If
            ElseIf Val(TextBox6.Text) <> 0 Then
                Dim num1 As Integer = Val(TextBox6.Text)
                If TextBox6.Text.ToString.Contains("PM") Then
                    num1 = If(num1 = 12, num1 * 4, num1 * 4 + 48)
                ElseIf TextBox6.Text.ToString.Contains("AM") Then
                    num1 = If(num1 = 12, 0, num1 * 4)
                End If
                DataGridView1.DataSource = graph1
                DataGridView1.DataMember = "Student"
                For i As Integer = 0 To DataGridView1.RowCount - 1
                    If DataGridView1.Rows(i).Cells(1).Value = "Occupy by:" Then
                        DataGridView1.Rows(i).Cells(0).Style.BackColor = Color.OrangeRed
                        DataGridView1.Rows(i).Cells(1).Style.BackColor = Color.OrangeRed
                        DataGridView1.Rows(i).Cells(2).Style.BackColor = Color.OrangeRed
                        DataGridView1.Rows(i).Cells(1).Style.ForeColor = Color.OrangeRed
                    ElseIf DataGridView1.Rows(i).Cells(1).Value = "Commited to:" OrElse _
                    DataGridView1.Rows(i).Cells(1).Value = "Occupy by:_Commited to:" Then
                        DataGridView1.Rows(i).Cells(0).Style.BackColor = Color.DarkOrange
                        DataGridView1.Rows(i).Cells(1).Style.BackColor = Color.DarkOrange
                        DataGridView1.Rows(i).Cells(2).Style.BackColor = Color.DarkOrange
                        DataGridView1.Rows(i).Cells(1).Style.ForeColor = Color.DarkOrange
                    ElseIf DataGridView1.Rows(i).Cells(1).Value = "Selected by:" OrElse _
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
                DataGridView1.FirstDisplayedScrollingRowIndex = num1
                DataGridView1.Columns(0).Width = 60
                DataGridView1.Columns(1).Width = 120
                DataGridView1.Columns(2).Width = 200
                DataGridView1.ClearSelection()
                TextBox20.Text = "Tuesday"
                TextBox19.Text = TextBox20.Text
                mouseuphandler()
                If _errorrespond = 1 Then
                    _errorrespond = 0
                    RadioButton5.Checked = False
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
                    TextBox21.Text = TextBox6.Text
                    TextBox22.Text = TextBox13.Text
                    DateTimePicker1.Visible = False
                    Exit Sub
                End If
            End If
            TextBox13.Text = "45min"
            TextBox19.Text = "Tuesday"
            DateTimePicker1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Monday 60 minutes: the same steps as RadioButton12 for Thursday.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        NumericUpDown1.Visible = False
        Dim durationchange As String = TextBox12.Text
        Dim row As Integer
        Dim rowpoint As Integer
        If TextBox12.Text.ToString.Contains("60") Then
            RadioButton3.Checked = True
            Exit Sub
        End If
        If DataGridView1.DataSource Is graph0 AndAlso TextBox1.Text <> "" Then
            TextBox12.Text = "60min"
            mouseuphandler()
            If _errorrespond = 1 Then
                _errorrespond = 0
                TextBox12.Text = durationchange
                RadioButton3.Checked = False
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
                TextBox21.Text = TextBox1.Text
                TextBox22.Text = TextBox12.Text
                Exit Sub
            End If
        ElseIf Val(TextBox1.Text) <> 0 Then
            rowpoint = CInt(Val(TextBox1.Text))
            If TextBox1.Text.ToString.Contains("PM") Then
                If rowpoint = 12 Then
                    rowpoint = 48
                Else
                    rowpoint = rowpoint * 4 + 48
                End If
            ElseIf TextBox1.Text.ToString.Contains("AM") Then
                If rowpoint = 12 Then
                    rowpoint = 0
                Else
                    rowpoint = rowpoint * 4
                End If
            End If
            DataGridView1.DataSource = graph0
            DataGridView1.DataMember = "Student"
            For row = 0 To DataGridView1.RowCount - 1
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
            DataGridView1.FirstDisplayedScrollingRowIndex = rowpoint
            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200
            DataGridView1.ClearSelection()
            TextBox20.Text = "Monday"
            TextBox19.Text = TextBox20.Text
            mouseuphandler()
            If _errorrespond = 1 Then
                _errorrespond = 0
                RadioButton3.Checked = False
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
                TextBox21.Text = TextBox1.Text
                TextBox22.Text = TextBox12.Text
                DateTimePicker1.Visible = False
                Exit Sub
            End If
        End If
        TextBox12.Text = "60min"
        TextBox19.Text = "Monday"
        DateTimePicker1.Visible = False
    End Sub

    ''' <summary>
    ''' Tuesday 60 minutes: the same steps as RadioButton12 for Thursday.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        NumericUpDown1.Visible = False
        Dim durationchange As String = TextBox13.Text
        Dim row As Integer
        Dim rowpoint As Integer
        If TextBox13.Text.ToString.Contains("60") Then
            RadioButton6.Checked = True
            Exit Sub
        End If
        If DataGridView1.DataSource Is graph1 AndAlso TextBox6.Text <> "" Then
            TextBox13.Text = "60min"
            mouseuphandler()
            If _errorrespond = 1 Then
                _errorrespond = 0
                TextBox13.Text = durationchange
                RadioButton6.Checked = False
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
                TextBox21.Text = TextBox6.Text
                TextBox22.Text = TextBox13.Text
                Exit Sub
            End If
        ElseIf Val(TextBox6.Text) <> 0 Then
            rowpoint = CInt(Val(TextBox6.Text))
            If TextBox6.Text.ToString.Contains("PM") Then
                If rowpoint = 12 Then
                    rowpoint = 48
                Else
                    rowpoint = rowpoint * 4 + 48
                End If
            ElseIf TextBox6.Text.ToString.Contains("AM") Then
                If rowpoint = 12 Then
                    rowpoint = 0
                Else
                    rowpoint = rowpoint * 4
                End If
            End If
            DataGridView1.DataSource = graph1
            DataGridView1.DataMember = "Student"
            For row = 0 To DataGridView1.RowCount - 1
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
            DataGridView1.FirstDisplayedScrollingRowIndex = rowpoint
            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200
            DataGridView1.ClearSelection()
            TextBox20.Text = "Tuesday"
            TextBox19.Text = TextBox20.Text
            mouseuphandler()
            If _errorrespond = 1 Then
                _errorrespond = 0
                RadioButton6.Checked = False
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
                TextBox21.Text = TextBox6.Text
                TextBox22.Text = TextBox13.Text
                DateTimePicker1.Visible = False
                Exit Sub
            End If
        End If
        TextBox13.Text = "60min"
        TextBox19.Text = "Tuesday"
        DateTimePicker1.Visible = False
    End Sub

    ''' <summary>
    ''' Wednesday 60 minutes: the same steps as RadioButton12 for Thursday.
    ''' </summary>
    Private Sub RadioButton9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton9.Click
        NumericUpDown1.Visible = False
        Dim durationchange As String = TextBox14.Text
        Dim row As Integer
        Dim rowpoint As Integer
        If TextBox14.Text.ToString.Contains("60") Then
            RadioButton9.Checked = True
            Exit Sub
        End If
        If DataGridView1.DataSource Is graph2 AndAlso TextBox7.Text <> "" Then
            TextBox14.Text = "60min"
            mouseuphandler()
            If _errorrespond = 1 Then
                _errorrespond = 0
                TextBox14.Text = durationchange
                RadioButton9.Checked = False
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
                Exit Sub
            End If
        ElseIf Val(TextBox7.Text) <> 0 Then
            rowpoint = CInt(Val(TextBox7.Text))
            If TextBox7.Text.ToString.Contains("PM") Then
                If rowpoint = 12 Then
                    rowpoint = 48
                Else
                    rowpoint = rowpoint * 4 + 48
                End If
            ElseIf TextBox7.Text.ToString.Contains("AM") Then
                If rowpoint = 12 Then
                    rowpoint = 0
                Else
                    rowpoint = rowpoint * 4
                End If
            End If
            DataGridView1.DataSource = graph2
            DataGridView1.DataMember = "Student"
            For row = 0 To DataGridView1.RowCount - 1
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
            DataGridView1.FirstDisplayedScrollingRowIndex = rowpoint
            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 120
            DataGridView1.Columns(2).Width = 200
            DataGridView1.ClearSelection()
            TextBox20.Text = "Wednesday"
            TextBox19.Text = TextBox20.Text
            mouseuphandler()
            If _errorrespond = 1 Then
                _errorrespond = 0
                RadioButton9.Checked = False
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
                DateTimePicker1.Visible = False
                Exit Sub
            End If
        End If
        TextBox14.Text = "60min"
        TextBox19.Text = "Wednesday"
        DateTimePicker1.Visible = False
    End Sub

    ''' <summary>
    ''' Saturday 30 minutes: the same steps as RadioButton13 for Friday.
    ''' It sets the new length before mouseuphandler runs, as Monday to Thursday do.
    ''' </summary>
    Private Sub RadioButton16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton16.Click
        NumericUpDown1.Visible = False
        Dim keep_value As String = TextBox17.Text
        If (TextBox17.Text.ToString().Contains("30")) Then
            RadioButton16.Checked = True
        Else
            If ((Me.DataGridView1.DataSource Is graph5) AndAlso (TextBox10.Text <> "")) Then
                TextBox17.Text = "30min"
                mouseuphandler()
                If (_errorrespond = 1) Then
                    _errorrespond = 0
                    TextBox17.Text = keep_value
                    RadioButton16.Checked = False
                    If (TextBox17.Text.ToString().Contains("30")) Then
                        RadioButton16.Checked = True
                    ElseIf (TextBox17.Text.ToString().Contains("45")) Then
                        RadioButton17.Checked = True
                    ElseIf (TextBox17.Text.ToString().Contains("60")) Then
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
            Else
                Dim i As Integer
                Dim row As Integer
                If (Val(TextBox10.Text) <> 0) Then
                    i = Val(TextBox10.Text)
                    If (TextBox10.Text.ToString().Contains("PM")) Then
                        If (i = 12) Then
                            i = 48
                        Else
                            i = (i * 4) + 48
                        End If
                    ElseIf (TextBox10.Text.ToString().Contains("AM")) Then
                        If (i = 12) Then
                            i = 0
                        Else
                            i = i * 4
                        End If
                    End If
                    DataGridView1.DataSource = graph5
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
                    DataGridView1.FirstDisplayedScrollingRowIndex = i
                    DataGridView1.Columns(0).Width = 60
                    DataGridView1.Columns(1).Width = 120
                    DataGridView1.Columns(2).Width = 200
                    DataGridView1.ClearSelection()
                    TextBox20.Text = "Saturday"
                    TextBox19.Text = TextBox20.Text
                    mouseuphandler()
                    If (_errorrespond = 1) Then
                        _errorrespond = 0
                        RadioButton16.Checked = False
                        If (TextBox17.Text.ToString().Contains("30")) Then
                            RadioButton16.Checked = True
                        ElseIf (TextBox17.Text.ToString().Contains("45")) Then
                            RadioButton17.Checked = True
                        ElseIf (TextBox17.Text.ToString().Contains("60")) Then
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
            End If
            TextBox17.Text = "30min"
            TextBox19.Text = "Saturday"
            DateTimePicker1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Sunday 30 minutes: the same steps as RadioButton13 for Friday.
    ''' It sets the new length before mouseuphandler runs, as Monday to Thursday do.
    ''' </summary>
    Private Sub RadioButton19_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton19.Click
        NumericUpDown1.Visible = False
        Dim keep_value As String = TextBox18.Text
        If (TextBox18.Text.ToString().Contains("30")) Then
            RadioButton19.Checked = True
        Else
            If ((Me.DataGridView1.DataSource Is graph6) AndAlso (TextBox11.Text <> "")) Then
                TextBox18.Text = "30min"
                mouseuphandler()
                If (_errorrespond = 1) Then
                    _errorrespond = 0
                    TextBox18.Text = keep_value
                    RadioButton19.Checked = False
                    If (TextBox18.Text.ToString().Contains("30")) Then
                        RadioButton19.Checked = True
                    ElseIf (TextBox18.Text.ToString().Contains("45")) Then
                        RadioButton20.Checked = True
                    ElseIf (TextBox18.Text.ToString().Contains("60")) Then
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
            Else
                Dim i As Integer
                Dim row As Integer
                If (Val(TextBox11.Text) <> 0) Then
                    i = Val(TextBox11.Text)
                    If (TextBox11.Text.ToString().Contains("PM")) Then
                        If (i = 12) Then
                            i = 48
                        Else
                            i = (i * 4) + 48
                        End If
                    ElseIf (TextBox11.Text.ToString().Contains("AM")) Then
                        If (i = 12) Then
                            i = 0
                        Else
                            i = i * 4
                        End If
                    End If
                    DataGridView1.DataSource = graph6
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
                    DataGridView1.FirstDisplayedScrollingRowIndex = i
                    DataGridView1.Columns(0).Width = 60
                    DataGridView1.Columns(1).Width = 120
                    DataGridView1.Columns(2).Width = 200
                    DataGridView1.ClearSelection()
                    TextBox20.Text = "Sunday"
                    TextBox19.Text = TextBox20.Text
                    mouseuphandler()
                    If (_errorrespond = 1) Then
                        _errorrespond = 0
                        RadioButton19.Checked = False
                        If (TextBox18.Text.ToString().Contains("30")) Then
                            RadioButton19.Checked = True
                        ElseIf (TextBox18.Text.ToString().Contains("45")) Then
                            RadioButton20.Checked = True
                        ElseIf (TextBox18.Text.ToString().Contains("60")) Then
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
            End If
            TextBox18.Text = "30min"
            TextBox19.Text = "Sunday"
            DateTimePicker1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Sunday 45 minutes: the same steps as RadioButton17 for Saturday.
    ''' </summary>
    Private Sub RadioButton20_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton20.Click
        NumericUpDown1.Visible = False
        Dim temp As String = TextBox18.Text
        If TextBox18.Text.ToString.Contains("45") Then
            RadioButton20.Checked = True
        Else
            If DataGridView1.DataSource Is graph6 AndAlso TextBox11.Text <> "" Then
                TextBox18.Text = "45min"
                mouseuphandler()
                If _errorrespond = 1 Then
                    _errorrespond = 0
                    TextBox18.Text = temp
                    RadioButton20.Checked = False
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
                Dim num1 As Integer = Val(TextBox11.Text)
                If TextBox11.Text.ToString.Contains("PM") Then
                    num1 = If(num1 = 12, num1 * 4, num1 * 4 + 48)
                ElseIf TextBox11.Text.ToString.Contains("AM") Then
                    num1 = If(num1 = 12, 0, num1 * 4)
                End If
                DataGridView1.DataSource = graph6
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
                DataGridView1.FirstDisplayedScrollingRowIndex = num1
                DataGridView1.Columns(0).Width = 60
                DataGridView1.Columns(1).Width = 120
                DataGridView1.Columns(2).Width = 200
                DataGridView1.ClearSelection()
                TextBox20.Text = "Sunday"
                TextBox19.Text = TextBox20.Text
                mouseuphandler()
                If _errorrespond = 1 Then
                    _errorrespond = 0
                    RadioButton20.Checked = False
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
            TextBox18.Text = "45min"
            TextBox19.Text = "Sunday"
            DateTimePicker1.Visible = False
        End If
    End Sub

End Class
