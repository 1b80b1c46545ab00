' A small floating toolbar that mirrors settings held on Form1. On load it copies check states,
' enabled states, a percentage label, a caption and a numeric value from Form1's controls, then
' places itself near the top of the screen. Its opacity switches between 0.95 while the pointer is
' over the strip or the numeric editor is shown, and 0.05 once the pointer leaves with neither the
' editor nor the drop-down open. ToolStripButton9 toggles NumericUpDown1, which sits on top of the
' button, and writes the chosen value into the button text.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    Friend WithEvents UserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ViewPagePointerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton14 As System.Windows.Forms.ToolStripButton

    Private Sub Form4_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The percentage is 100 minus twice the track bar value, so a value of 10 shows "80%" and
        ' 0 shows "100%".
        ToolStripLabel2.Text = (100 - (Form1.TrackBar1.Value * 2)).ToString & "%"
        ' X centres this form against Form1's width rather than Form1's position, and Y is fixed
        ' at 5. For example, a width of 1000 and a width of 600 give X = 200.
        Me.Location = New Point((Form1.Width - Me.Width) / 2, 5)

        RightHandOnlyToolStripMenuItem.CheckState = Form1.RightOnlyToolStripMenuItem.CheckState
        LeftHandOnlyToolStripMenuItem.CheckState = Form1.LeftOnlyToolStripMenuItem.CheckState
        IgnoreRepToolStripMenuItem.CheckState = Form1.ToolStripMenuItem8.CheckState

        BeginWithCountdownToolStripMenuItem.CheckState = Form1.Ticker321ToolStripMenuItem.CheckState
        PositionMarkerWithSoundToolStripMenuItem.CheckState = Form1.SoundToolStripMenuItem.CheckState

        ' Each style item below copies Form1's check state. A checked item shows text only, while
        ' an unchecked one shows image and text.
        SingleTabsToolStripMenuItem4.CheckState = Form1.SingleTabsStyleToolStripMenuItem1.CheckState
        If SingleTabsToolStripMenuItem4.CheckState = CheckState.Checked Then
            SingleTabsToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.Text
        Else
            SingleTabsToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        End If
        AutoScrollToolStripMenuItem4.CheckState = Form1.AutoScrollToolStripMenuItem1.CheckState
        If AutoScrollToolStripMenuItem4.CheckState = CheckState.Checked Then
            AutoScrollToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.Text
            ' Opening this toolbar with auto scroll checked also starts Form1's image-to-image
            ' auto scroll.
            Form1._AutoScroll_ImageToImage()
        Else
            AutoScrollToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        End If
        DoubleTabsToolStripMenuItem4.CheckState = Form1.DoubleTabsStyleToolStripMenuItem1.CheckState
        If DoubleTabsToolStripMenuItem4.CheckState = CheckState.Checked Then
            DoubleTabsToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.Text
        Else
            DoubleTabsToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        End If
        BookToolStripMenuItem4.CheckState = Form1.BookStyleToolStripMenuItem1.CheckState
        If BookToolStripMenuItem4.CheckState = CheckState.Checked Then
            BookToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.Text
        Else
            BookToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        End If
        FadingToolStripMenuItem4.CheckState = Form1.FadingStyleToolStripMenuItem1.CheckState
        If FadingToolStripMenuItem4.CheckState = CheckState.Checked Then
            FadingToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.Text
        Else
            FadingToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        End If

        ' Previous and next enablement is read from Form1 only at load time.
        ToolStripButtonPrevious.Enabled = Form1.ToolStripButton11.Enabled
        ToolStripButtonNext.Enabled = Form1.ToolStripButton10.Enabled

        ' The 5-pixel offset inside ToolStripButton9's bounds makes the editor overlay the button.
        NumericUpDown1.Location = New Point(ToolStripButton9.Bounds.X + 5, ToolStripButton9.Bounds.Y + 5)

        ' Zero in Form1 is treated as unset. In that case the editor defaults to 120 and the
        ' button text is left unchanged.
        If Form1.NumericUpDown1.Value = 0 Then
            NumericUpDown1.Value = 120
        Else
            NumericUpDown1.Value = Form1.NumericUpDown1.Value
            ToolStripButton9.Text = CStr(Form1.NumericUpDown1.Value)
        End If
        ToolStripLabel1.Text = Form1.Label65.Text
    End Sub
    ''' <summary>
    ''' The paint handler fills the strip with a vertical light-gray-to-black gradient. It builds a
    ''' new brush on every paint and disposes it afterwards.
    ''' </summary>
    Private Sub ToolStrip1_paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles ToolStrip1.Paint
        ' Set up a LinearGradientBrush for the background of the toolstrip.
        Dim toolStripBrush As _
            Drawing2D.LinearGradientBrush = _
            New Drawing2D.LinearGradientBrush(ToolStrip1.DisplayRectangle, _
            Color.LightGray, Color.Black, _
            Drawing2D.LinearGradientMode.Vertical)

        ' Use the Graphics object provided by the PaintEventArgs to fill the toolstrip.
        e.Graphics.FillRectangle(toolStripBrush, ToolStrip1.DisplayRectangle)

        ' Clean up resources.
        toolStripBrush.Dispose()
    End Sub
    ''' <summary>
    ''' This runs on every visibility change. It sets full opacity and focuses
    ''' the editor both when it appears and after it is hidden.
    ''' </summary>
    Private Sub NumericUpDown1_VisibleChanged(sender As System.Object, e As System.EventArgs) Handles NumericUpDown1.VisibleChanged
        ' Both showing and hiding the editor set opacity to 0.95 and move focus to it.
        Me.Opacity = 0.95
        NumericUpDown1.Focus()
    End Sub
    Private Sub ToolStripButton9_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton9.Click
        ' The first click shows the editor. A second click hides it and commits the value to the
        ' button.
        If Not NumericUpDown1.Visible Then
            NumericUpDown1.Visible = True
        Else
            ' The button font is reset to 11pt bold Segoe UI only when its size differs. The
            ' padding turns a value of 120 into "  120     ".
            If ToolStripButton9.Font.Size <> 11 Then ToolStripButton9.Font = New System.Drawing.Font("Segoe UI", 11, System.Drawing.FontStyle.Bold)
            NumericUpDown1.Visible = False
            ToolStripButton9.Text = "  " & NumericUpDown1.Value & "     "
        End If
    End Sub
    Private Sub ToolStrip1_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ToolStrip1.MouseEnter
        Me.Opacity = 0.95
        Me.Focus()
    End Sub
    Private Sub ToolStrip1_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ToolStrip1.MouseLeave
        ' The toolbar fades only when neither the editor nor the drop-down is open, so it stays
        ' visible while either is in use.
        If Not NumericUpDown1.Visible AndAlso Not ToolStripDropDownButton1.DropDown.Visible Then
            Me.Opacity = 0.05
            Me.Focus()
        End If
    End Sub
    Private Sub ToolStripDropDownButton1_DropDownClosed(sender As System.Object, e As System.EventArgs) Handles ToolStripDropDownButton1.DropDownClosed
        ' Closing the drop-down fades the toolbar only while Form3 is visible.
        If Form3.Visible Then
            Me.Opacity = 0.05
            Me.Focus()
        End If
    End Sub
End Class
