Partial Public Class Form1

    ''' <summary>
    ''' Clicking the toolbar's mail button shows the MailPage form without blocking Form1.
    ''' </summary>
    Private Sub MailToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MailToolStripButton.Click
        MailPage.Show()
    End Sub

End Class
