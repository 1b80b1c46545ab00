Imports System.IO

''' <summary>
''' Form1's part of the schedule: the student list, the title font and the timetable template that
''' Dialog1 reads, and the starts of Dialog1 (the student's timetable) and SplashScreen1 (PinNote).
''' </summary>
Partial Public Class Form1

    ' Dialog1's title font; the file comes with fonts-dejavu-core, which Mono's libgdiplus pulls in.
    Private Const ScheduleFontFile As String = "/usr/share/fonts/truetype/dejavu/DejaVuSerif.ttf"

    Private Sub Form1_Load_Schedule(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fontColMC.AddFontFile(ScheduleFontFile)
        ' The school's name in Dialog1's title is the saved one.
        logname = My.Settings.Form1_logname

        ' The timetable template ships in the program's Schedule folder and is put where Dialog1
        ' copies the day graphs from.
        Dim schedule As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\Schedule"
        If Not File.Exists(schedule & "\Timegraph.xml") Then
            Directory.CreateDirectory(schedule)
            File.Copy(Path.Combine(Path.GetDirectoryName(GetType(Form1).Assembly.Location), "Schedule", "Timegraph.xml"), schedule & "\Timegraph.xml")
        End If

        ' The student list, read the way Dialog1's Button40 reloads it.
        Try
            Dim ds As New DataSet
            ds.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Mazurka\User\Students\Allegro.xml")
            DataGridView10.DataSource = ds
            DataGridView10.DataMember = "Student"
            For i As Integer = 0 To DataGridView10.RowCount - 1
                For j As Integer = 0 To DataGridView10.ColumnCount - 1
                    If DataGridView10.Rows(i).Cells(j).Value.ToString = "-none-" Then
                        DataGridView10.Rows(i).Cells(j).Style.ForeColor = Color.Gray
                    End If
                Next
            Next
        Catch
        End Try
    End Sub

    ' The selected student's timetable.
    Private Sub ScheduleToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScheduleToolStripButton.Click
        If DataGridView10.CurrentRow Is Nothing Then
            MsgBox("Select a student in the Students list first.", MsgBoxStyle.Information, "Scheduling...")
            Exit Sub
        End If
        _iconclick = 0
        Dialog1.Show()
    End Sub

    Private Sub PinNoteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PinNoteToolStripButton.Click
        SplashScreen1.Show()
    End Sub

End Class
