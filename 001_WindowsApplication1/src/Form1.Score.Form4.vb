''' <summary>
''' The lesson toolbar Form4's part of the score display: its page buttons, zoom label and marker buttons
''' follow Form1, and entering full screen shows it.
''' </summary>
Partial Public Class Form1

    Private Function _Form4Open() As Boolean
        Return Application.OpenForms.OfType(Of Form4)().Any()
    End Function

    Private Sub _PagesToForm4(ByVal prevOn As Boolean, ByVal nextOn As Boolean)
        If Not _Form4Open() Then Exit Sub
        Form4.ToolStripButtonPrevious.Enabled = prevOn
        Form4.ToolStripButtonNext.Enabled = nextOn
    End Sub

    Private Sub _ZoomToForm4(ByVal zoomText As String)
        If Not _Form4Open() Then Exit Sub
        Form4.ToolStripLabel1.Text = zoomText
    End Sub

    ''' <summary>Form4 reads its ToolStripButton2 tooltip "Stop Position Marker" as the running state.</summary>
    Private Sub _MarkerToForm4(ByVal running As Boolean, ByVal paused As Boolean)
        If Not _Form4Open() Then Exit Sub
        Form4.ToolStripButton2.ToolTipText = If(running, "Stop Position Marker", "Start Position Marker")
        Form4.ToolStripButton3.Text = If(Not running, "  Marker Idle ", If(paused, "  Marker Paused ", "  Marker Running "))
        ' the mode button, set aside while auto mode runs, is free again once the marker stops
        If Not running Then Form4.ToolStripButton4.Enabled = True
    End Sub

    Private Sub _ShowForm4()
        Form4.Show()
        Form4.ToolStripButton2.Enabled = True
        Form4.ToolStripButton3.Enabled = True
        _ShowPageState()
    End Sub

End Class
