''' <summary>
''' The PinNote editor. A note is written in RichTextBox1 for the date in Label8 (today, or the day
''' double-clicked on Dialog1's calendar) and kept in Form1._PinNoteList as "note_psn_M/D/YYYY",
''' which Dialog1's calendar shows. With "Edit PinNote" checked, a note picked on the calendar is
''' changed, or removed when its text is emptied.
''' </summary>
Public Class SplashScreen1

    ' The note and date as Dialog1 loaded them for editing.
    Public Text_original As String
    Public TargetDate_original As Date
    ' 1 while the calendar was opened from here.
    Public goingBack As Integer

    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label8.ForeColor = Color.DimGray
        Label8.Text = Date.Now.Date
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.CheckState = CheckState.Checked Then
            Label4.Text = "Edit PinNote"
            Button4.Text = "Save"
        Else
            Label4.Text = "Create PinNote"
            Button4.Text = "Add"
        End If
    End Sub

    ' Opens the calendar for reference, where a double-click picks the date of a new note.
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        goingBack = 1
        Form1._iconclick = 1
        Dialog1.Show()
        ' The editor stays in front of the calendar it takes its dates from.
        Me.BringToFront()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If Button4.Text = "Add" Then
            If RichTextBox1.Text = "" Then Exit Sub
            Form1._PinNoteList.Add(PinNoteEntry(RichTextBox1.Text, Form1._PinNoteList.Count + 1, CDate(Label8.Text)))
        Else
            For i As Integer = 0 To Form1._PinNoteList.Count - 1
                Dim parts() As String = Split(Form1._PinNoteList(i), "_")
                If PinNoteDate(parts(2)) = TargetDate_original Then
                    If RichTextBox1.Text = "" Then
                        Form1._PinNoteList.RemoveAt(i)
                    Else
                        Form1._PinNoteList(i) = PinNoteEntry(RichTextBox1.Text, parts(1), TargetDate_original)
                    End If
                    Exit For
                End If
            Next
            CheckBox2.CheckState = CheckState.Unchecked
        End If
        RichTextBox1.Text = ""
        Label8.ForeColor = Color.DimGray
        Label8.Text = Date.Now.Date
    End Sub

    Private Shared Function PinNoteEntry(ByVal note As String, ByVal psn As String, ByVal day As Date) As String
        Return note & "_" & psn & "_" & day.Month & "/" & day.Day & "/" & day.Year
    End Function

    Private Shared Function PinNoteDate(ByVal mdy As String) As Date
        Dim p() As String = Split(mdy, "/")
        Return New Date(CInt(p(2)), CInt(p(0)), CInt(p(1)))
    End Function

End Class
