Partial Public Class Dialog1
    Inherits System.Windows.Forms.Form

    Dim ds As DataSet
    Public cancelgraph As Boolean

    Private Sub Button40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button40.Click

        Dim i As Integer

        For i = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i).Cells(1).Value.ToString = "Selected by:" Then
                ' The warning appears at most once, however many rows are marked, because the loop
                ' exits after the first match.
                MsgBox("         Only entries marked  {Selected by:}   will be cancel from the      {24Hr. Daily Graph}. To cancel entries marked  {Commited to:},  click the   [ Cancel ]  button in the {Students:} folder and then select  [ No ] when asked if you wish to save changes...", MsgBoxStyle.Information, "Cancel...")
                Exit For
            End If
        Next

        ' Only the DataSet currently bound to the grid is reloaded, matched by reference. If the
        ' grid shows none of the seven, no file is read.
        If DataGridView1.DataSource Is graph0 Then
            '---this re-sets the tempdataset back to default---
            graph0.Clear()
            graph0.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Mazurka\User\Schedule\Mondaygraph.xml")

        ElseIf DataGridView1.DataSource Is graph1 Then
            '---this re-sets the tempdataset back to default---
            graph1.Clear()
            graph1.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Mazurka\User\Schedule\Tuesdaygraph.xml")

        ElseIf DataGridView1.DataSource Is graph2 Then
            '---this re-sets the tempdataset back to default---
            graph2.Clear()
            graph2.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Mazurka\User\Schedule\Wednesdaygraph.xml")

        ElseIf DataGridView1.DataSource Is graph3 Then
            '---this re-sets the tempdataset back to default---
            graph3.Clear()
            graph3.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Mazurka\User\Schedule\Thursdaygraph.xml")

        ElseIf DataGridView1.DataSource Is graph4 Then
            '---this re-sets the tempdataset back to default---
            graph4.Clear()
            graph4.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Mazurka\User\Schedule\Fridaygraph.xml")

        ElseIf DataGridView1.DataSource Is graph5 Then
            '---this re-sets the tempdataset back to default---
            graph5.Clear()
            graph5.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Mazurka\User\Schedule\Saturdaygraph.xml")

        ElseIf DataGridView1.DataSource Is graph6 Then
            '---this re-sets the tempdataset back to default---
            graph6.Clear()
            graph6.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Mazurka\User\Schedule\Sundaygraph.xml")

        Else
        End If

        ' Clearing all three buttons in a group leaves none selected. Each group is cleared
        ' together with its text box.
        RadioButton1.Checked = False
        RadioButton2.Checked = False
        RadioButton3.Checked = False
        TextBox12.Text = ""

        RadioButton4.Checked = False
        RadioButton5.Checked = False
        RadioButton6.Checked = False
        TextBox13.Text = ""

        RadioButton7.Checked = False
        RadioButton8.Checked = False
        RadioButton9.Checked = False
        TextBox14.Text = ""

        RadioButton10.Checked = False
        RadioButton11.Checked = False
        RadioButton12.Checked = False
        TextBox15.Text = ""

        RadioButton13.Checked = False
        RadioButton14.Checked = False
        RadioButton15.Checked = False
        TextBox16.Text = ""

        RadioButton16.Checked = False
        RadioButton17.Checked = False
        RadioButton18.Checked = False
        TextBox17.Text = ""

        RadioButton19.Checked = False
        RadioButton20.Checked = False
        RadioButton21.Checked = False
        TextBox18.Text = ""

        CheckBox8.CheckState = CheckState.Unchecked
        CheckBox9.CheckState = CheckState.Unchecked
        CheckBox10.CheckState = CheckState.Unchecked
        CheckBox11.CheckState = CheckState.Unchecked
        CheckBox12.CheckState = CheckState.Unchecked
        CheckBox13.CheckState = CheckState.Unchecked
        CheckBox14.CheckState = CheckState.Unchecked

        TextBox1.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = ""
        TextBox8.Text = ""
        TextBox9.Text = ""
        TextBox10.Text = ""
        TextBox11.Text = ""

        ' The heading's colour and text are restored before it is hidden, so it starts from these
        ' values the next time it is shown.
        GroupBox9.ForeColor = System.Drawing.Color.Black
        GroupBox9.Text = "Selected Student"
        GroupBox9.Visible = False

        Panel2.Visible = False
        GroupBox8.Visible = False
        Button4.Enabled = True
        TextBox19.Text = ""
        ' The student grid is hidden before the reload and shown again only when the reload
        ' succeeds. A failed read leaves it hidden.
        Form1.DataGridView10.Hide()

        ' Any failure in this block, such as a missing file or no "Student" table, is reported,
        ' and the dialog still closes.
        Try
            '---reload the student list to deletion---
            ds = New DataSet
            ' ds gets a new DataSet just before this read, so the read does not add rows onto an
            ' earlier load.
            ds.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Mazurka\User\Students\Allegro.xml")
            Form1.DataGridView10.DataSource = ds
            ' The DataMember must match the table name in the file. A missing table raises an
            ' error, which the Catch below absorbs.
            Form1.DataGridView10.DataMember = "Student"

            'apply color formatting for blank fields...
            For i = 0 To Form1.DataGridView10.RowCount - 1
                ' The student grid allows no new rows, so the last row is a student too.
                For j = 0 To Form1.DataGridView10.ColumnCount - 1
                    ' Only cells whose value is exactly "-none-" are greyed, and the colour is set
                    ' on each cell's own style. An empty (DBNull) cell is read as "".
                    If Form1.DataGridView10.Rows(i).Cells(j).Value.ToString = "-none-" Then
                        Form1.DataGridView10.Rows(i).Cells(j).Style.ForeColor = Color.Gray
                    Else
                    End If
                Next
            Next

            Form1.DataGridView10.Show()
        Catch ex As Exception
            MsgBox("Unable to reload the student list: " & ex.Message, MsgBoxStyle.Exclamation, "Cancel...")
        End Try

        ' The flag is set before closing, so code that reads it after the dialog closes can tell
        ' the cancel path ran. It is set even when the student reload failed.
        cancelgraph = True
        Me.Close()


    End Sub

End Class
