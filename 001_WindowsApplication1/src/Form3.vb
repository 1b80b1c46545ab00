''' <summary>
''' The full-screen lesson window. Form1 moves its score area TabControl3 into Panel1 and shows this window
''' under the floating toolbar (Form4 in a lesson, Form5 in the work shop). Panel2 is the "Open from List" panel.
''' Label2 and Label3 are the page pointers, shown by the toolbars.
''' </summary>
Public Class Form3

    '--- True after a toolbar hid the pointer (Cursor.Hide); the next mouse move shows it again.
    Private _cursorHidden As Boolean = False

    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The window covers the whole primary screen; the toolbars centre the score on its width.
        Me.Bounds = Screen.PrimaryScreen.Bounds
        ' The page pointers sit over the left and the right page of a double-page spread.
        Label2.Location = New Point(Me.Width / 2 - 438 - Label2.Width / 2, 5)
        Label3.Location = New Point(Me.Width / 2 + 438 - Label3.Width / 2, 5)
        Label2.BringToFront()
        Label3.BringToFront()
    End Sub

    ''' <summary>
    ''' Called right after Cursor.Hide. Cursor.Hide calls are counted, so the one hide is undone by one
    ''' Cursor.Show when the mouse next moves over this window or the score.
    ''' </summary>
    Public Sub _NoteCursorHidden()
        _cursorHidden = True
    End Sub

    Private Sub Form3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, Panel1.MouseMove
        If _cursorHidden Then
            _cursorHidden = False
            System.Windows.Forms.Cursor.Show()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Panel2.Hide()
    End Sub

    ' The selected rows of a list are numbered "1", "2", … in its No. column, top to bottom; the others
    ' are cleared. Form5's "Open Next from List" opens them in that order.
    Private Sub DataGridView_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView1.SelectionChanged, DataGridView2.SelectionChanged, DataGridView3.SelectionChanged
        Dim n As Integer = 0
        For Each row As DataGridViewRow In CType(sender, DataGridView).Rows
            If row.Selected Then n += 1
            row.Cells(0).Value = If(row.Selected, n.ToString, "")
        Next
    End Sub

    ' A ticked box lets "Open Next from List" open the next row of that list: the button's tooltip names
    ' the ticked lists, and with no box ticked the button is disabled again.
    Private Sub CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged, CheckBox2.CheckedChanged, CheckBox3.CheckedChanged
        Dim lists As New List(Of String)
        If CheckBox1.Checked Then lists.Add("Sheet Music")
        If CheckBox2.Checked Then lists.Add("Playlist")
        If CheckBox3.Checked Then lists.Add("Videolist")
        Form5.ToolStripButton18.Enabled = lists.Count > 0
        Form5.ToolStripButton18.ToolTipText = "Open Next from List" & If(lists.Count > 0, ": " & String.Join(", ", lists), "")
    End Sub

End Class
