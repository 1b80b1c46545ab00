''' <summary>
''' Asks for the composer of a sheet that lies outside the sheet-music library; the name entered goes to
''' Form5.folder_shtmusic, which Form5 reads as the composer once this modal dialog closes.
''' </summary>
Public Class Dialog7

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Form5.folder_shtmusic = TextBox1.Text
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ' Form5 cleared folder_shtmusic before showing this dialog, so a cancel leaves the composer empty.
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
