''' <summary>
''' The work-shop toolbar Form5's part of the score display: its page buttons and zoom label follow Form1.
''' </summary>
Partial Public Class Form1

    Private Sub _PagesToForm5(ByVal prevOn As Boolean, ByVal nextOn As Boolean)
        If Not Application.OpenForms.OfType(Of Form5)().Any() Then Exit Sub
        Form5.ToolStripButton4.Enabled = prevOn
        Form5.ToolStripButton5.Enabled = nextOn
    End Sub

    Private Sub _ZoomToForm5(ByVal zoomText As String)
        If Not Application.OpenForms.OfType(Of Form5)().Any() Then Exit Sub
        Form5.ToolStripLabel3.Text = zoomText
    End Sub

End Class
