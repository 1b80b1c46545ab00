''' <summary>
''' The mail page: the To address, the subject, the body and the attached files of a message that EMail sends.
''' </summary>
Public Class MailPage
    Public fileatt As New List(Of String) ' The paths of the attached files; EMail attaches each of them...

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If OpenFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            For Each _file As String In OpenFileDialog1.FileNames
                fileatt.Add(_file) : ListBox1.Items.Add(System.IO.Path.GetFileName(_file))
            Next
        End If
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        EMail.Show() ' Signing in and sending...
    End Sub
End Class
