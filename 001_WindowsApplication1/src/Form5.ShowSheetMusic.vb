' Opens the current sheet music in one of five display styles and plays or pauses a background
' track. SheetMusicFile__DoubleClick takes the first checked style item on this form. When
' _DisplayIs names a different style, it mirrors that choice onto Form1's style menu, runs
' Form1.BeginLesson_Click and moves Form1.TabControl3 into Form3.Panel1 at a size set for the
' style. Every pass then resets Form1.imgx, calls Form1._DoubleClickPictureBox and brings
' Form1.PictureBox3 forward inside Form3. The audio handlers share _PlayerF5 and currmusicsel, and
' ToolStripButton6 picks play, pause or resume from the player's current playState.
Partial Public Class Form5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The style items are tested in a fixed order: single, auto, double, book, fading. Only the
    ''' first checked one runs. If none is checked, the only effect is that Panel1 becomes visible
    ''' at the end.
    ''' </summary>
    Private Sub SheetMusicFile__DoubleClick()
        If SingleTabsModeToolStripMenuItem.Checked = True Then
            ' Docking is cleared first, so the explicit width, height and location set below are
            ' not overridden by the parent's layout.
            Form1.TabControl3.Dock = Windows.Forms.DockStyle.None
            Form1._senderTag = _whatPathSheetM.ToString
            ' The layout is rebuilt only when _DisplayIs names another style than the one checked. A
            ' repeat double-click in the same mode only runs the lines after End If.
            If _DisplayIs <> "single" Then
                ' _F5Active is set only when the layout is rebuilt. A repeat double-click in the
                ' same style leaves it as it was.
                _F5Active = True
                _DisplayIs = "single"
                ' Single style uses a fixed 1040 pixel page width and the full screen height.
                Form1.TabControl3.Width = 1040
                Form1.TabControl3.Height = My.Computer.Screen.Bounds.Height
                Form1.SingleTabsStyleToolStripMenuItem1.CheckState = CheckState.Checked
                Form1.AutoScrollToolStripMenuItem1.CheckState = CheckState.Unchecked
                Form1.DoubleTabsStyleToolStripMenuItem1.Checked = False
                Form1.BookStyleToolStripMenuItem1.CheckState = CheckState.Unchecked
                Form1.FadingStyleToolStripMenuItem1.CheckState = CheckState.Unchecked
                ' BeginLesson_Click runs after the Form1 menu states are set, so it sees the
                ' single style already checked. The height is applied again right after it, so the
                ' control ends at full screen height whatever that call left.
                Form1.BeginLesson_Click()
                Form1.TabControl3.Height = My.Computer.Screen.Bounds.Height
                ' Adding TabControl3 to Form3.Panel1 takes it out of its previous parent, so the
                ' sheet area now lives inside Form3.
                Form3.Panel1.Controls.Add(Form1.TabControl3)
                Form1.TabControl3.Location = New Drawing.Point(0, 0)
                ' The panel is centred within Form3's own width. For example, a Form3 1920 wide
                ' and a 1040 wide tab control give X = 960 - 520 = 440.
                Form3.Panel1.Location = New Drawing.Point(Form3.Width / 2 - Form1.TabControl3.Width / 2, 0)
                ' The panel is two pixels wider than the tab control and as tall as the screen.
                Form3.Panel1.Size = New System.Drawing.Point(Form1.TabControl3.Width + 2, My.Computer.Screen.Bounds.Height)
                Form1.TabControl3.TabPages(0).BorderStyle = BorderStyle.FixedSingle
                ' Label1 is centred in the panel, shifted 24 pixels left, and centred vertically
                ' on the screen. For example, a 1042 wide panel and a 200 wide label give X = 521
                ' - 100 - 24 = 397.
                Form3.Label1.Location = New System.Drawing.Point(Form3.Panel1.Width / 2 - Form3.Label1.Width / 2 - 24, My.Computer.Screen.Bounds.Height / 2 - Form3.Label1.Height / 2)
                ' Adding Label1 to the first tab page moves it from its previous parent, so it is
                ' drawn inside the sheet area.
                Form1.TabControl3.TabPages(0).Controls.Add(Form3.Label1)
            End If
            ' These steps run on every double-click, rebuilt layout or not. imgx goes back to 0
            ' before _DoubleClickPictureBox is called.
            Form1.imgx = 0
            Form1._DoubleClickPictureBox()
            ' The zoom label is reset to 100% each time a sheet is opened.
            ToolStripLabel3.Text = "100%"
            Form3.BringToFront()
            ' PictureBox3 fills its parent and is raised above its siblings. Invalidate forces a
            ' repaint with the newly loaded content.
            Form1.PictureBox3.Dock = Windows.Forms.DockStyle.Fill
            Form1.PictureBox3.BringToFront()
            Form1.PictureBox3.Show()
            Form1.PictureBox3.Invalidate()



        ElseIf AutoScrollToolStripMenuItem.Checked = True Then
            ' Unlike the other styles, auto style resets these Form1 counters and flags on every
            ' double-click, even when the layout is kept. Note that T5tickJ starts at 1 while
            ' T5tickI starts at 0.
            Form1.automode = 0
            Form1.pause = False
            Form1.T5tickI = 0
            Form1.T5tickJ = 1
            Form1.TabControl3.Dock = Windows.Forms.DockStyle.None
            ' Here _whatPathSheetM is assigned directly, whereas the single branch stores its
            ' ToString.
            Form1._senderTag = _whatPathSheetM
            If _DisplayIs <> "auto" Then
                _F5Active = True
                _DisplayIs = "auto"
                Form1.TabControl3.Width = 1040
                Form1.TabControl3.Height = My.Computer.Screen.Bounds.Height
                Form1.SingleTabsStyleToolStripMenuItem1.CheckState = CheckState.Unchecked
                Form1.AutoScrollToolStripMenuItem1.CheckState = CheckState.Checked
                Form1.BookStyleToolStripMenuItem1.CheckState = CheckState.Unchecked
                Form1.DoubleTabsStyleToolStripMenuItem1.CheckState = CheckState.Unchecked
                Form1.FadingStyleToolStripMenuItem1.CheckState = CheckState.Unchecked
                ' Unlike the single branch, the height is not applied again after
                ' BeginLesson_Click.
                Form1.BeginLesson_Click()
                Form3.Panel1.Controls.Add(Form1.TabControl3)
                Form1.TabControl3.Location = New Drawing.Point(0, 0)
                Form3.Panel1.Location = New Drawing.Point(Form3.Width / 2 - Form1.TabControl3.Width / 2, 0)
                Form3.Panel1.Size = New System.Drawing.Point(Form1.TabControl3.Width + 2, My.Computer.Screen.Bounds.Height)
                Form1.TabControl3.TabPages(0).BorderStyle = BorderStyle.FixedSingle
                Form3.Label1.Location = New System.Drawing.Point(Form3.Panel1.Width / 2 - Form3.Label1.Width / 2 - 24, My.Computer.Screen.Bounds.Height / 2 - Form3.Label1.Height / 2)
                Form1.TabControl3.TabPages(0).Controls.Add(Form3.Label1)
            End If
            Form1.imgx = 0
            Form1._DoubleClickPictureBox()
            ToolStripLabel3.Text = "100%"
            Form3.BringToFront()
            Form1.PictureBox3.Dock = Windows.Forms.DockStyle.Fill
            Form1.PictureBox3.BringToFront()
            Form1.PictureBox3.Show()
            Form1.PictureBox3.Invalidate()

        ElseIf DoubleTabsModeToolStripMenuItem.Checked = True Then
            Form1.TabControl3.Dock = Windows.Forms.DockStyle.None
            Form1._senderTag = _whatPathSheetM
            If _DisplayIs <> "double" Then
                _F5Active = True
                _DisplayIs = "double"
                ' The double-page styles (double, book, fading) use a fixed 1752 pixel width.
                Form1.TabControl3.Width = 1752
                Form1.TabControl3.Height = My.Computer.Screen.Bounds.Height
                Form1.SingleTabsStyleToolStripMenuItem1.CheckState = CheckState.Unchecked
                Form1.AutoScrollToolStripMenuItem1.CheckState = CheckState.Unchecked
                Form1.DoubleTabsStyleToolStripMenuItem1.Checked = True
                Form1.BookStyleToolStripMenuItem1.CheckState = CheckState.Unchecked
                Form1.FadingStyleToolStripMenuItem1.CheckState = CheckState.Unchecked
                Form1.BeginLesson_Click()
                ' This is the left offset that centres a 1752 wide control on the screen, not on
                ' Form3 as the single and auto branches do. A 1920 wide screen gives 960 - 876 =
                ' 84. A 1600 wide screen gives 800 - 876 = -76.
                Dim currentPictureboxSizeF As Point = New Point(My.Computer.Screen.Bounds.Width / 2 - Form1.TabControl3.Width / 2, 0)
                ' A zero or negative offset means the screen is no wider than 1752. The panel then
                ' covers the whole screen, and the tab control shrinks to the screen width.
                If currentPictureboxSizeF.X <= 0 Then
                    Form3.Panel1.Size = New Point(My.Computer.Screen.Bounds.Width, My.Computer.Screen.Bounds.Height)
                    Form3.Panel1.Location = New Point(0, 0)
                    Form1.TabControl3.Size = Form3.Panel1.Size
                Else
                    ' On a wider screen, the panel keeps the 1752 width and is placed at the
                    ' centring offset.
                    Form3.Panel1.Size = New Point(1752, My.Computer.Screen.Bounds.Height)
                    Form3.Panel1.Location = New Point(My.Computer.Screen.Bounds.Width / 2 - Form1.TabControl3.Width / 2, 0)
                    ' In both cases the tab control is sized to match the panel, so its final
                    ' width comes from this test, not from the 1752 set above.
                    Form1.TabControl3.Size = Form3.Panel1.Size
                End If
                Form3.Panel1.Controls.Add(Form1.TabControl3)
                Form1.TabControl3.Location = New Drawing.Point(0, 0)
                Form1.TabControl3.TabPages(0).BorderStyle = BorderStyle.FixedSingle
                ' Label1 is centred on the panel width chosen above, so it follows whichever size
                ' the screen test picked.
                Form3.Label1.Location = New System.Drawing.Point(Form3.Panel1.Width / 2 - Form3.Label1.Width / 2 - 24, My.Computer.Screen.Bounds.Height / 2 - Form3.Label1.Height / 2)
                Form1.TabControl3.TabPages(0).Controls.Add(Form3.Label1)
            End If
            Form1.imgx = 0
            Form1._DoubleClickPictureBox()
            ToolStripLabel3.Text = "100%"
            Form3.BringToFront()
            Form1.PictureBox3.Dock = Windows.Forms.DockStyle.Fill
            Form1.PictureBox3.BringToFront()
            Form1.PictureBox3.Show()
            Form1.PictureBox3.Invalidate()

        ElseIf BookStyleToolStripMenuItem.Checked = True Then
            Form1.TabControl3.Dock = Windows.Forms.DockStyle.None
            Form1._senderTag = _whatPathSheetM
            ' Book and fading record a marker of their own, so a switch among the double-page
            ' styles runs this block again, with the Form1 menu states and BeginLesson_Click.
            If _DisplayIs <> "book" Then
                _F5Active = True
                _DisplayIs = "book"
                Form1.TabControl3.Width = 1752
                Form1.TabControl3.Height = My.Computer.Screen.Bounds.Height
                Form1.SingleTabsStyleToolStripMenuItem1.CheckState = CheckState.Unchecked
                Form1.AutoScrollToolStripMenuItem1.CheckState = CheckState.Unchecked
                Form1.DoubleTabsStyleToolStripMenuItem1.Checked = False
                Form1.BookStyleToolStripMenuItem1.CheckState = CheckState.Checked
                Form1.FadingStyleToolStripMenuItem1.CheckState = CheckState.Unchecked
                Form1.BeginLesson_Click()
                ' The same screen-width test as in the double style picks full-screen or centred
                ' placement.
                Dim currentPictureboxSizeF As Point = New Point(My.Computer.Screen.Bounds.Width / 2 - Form1.TabControl3.Width / 2, 0)
                If currentPictureboxSizeF.X <= 0 Then
                    Form3.Panel1.Size = New Point(My.Computer.Screen.Bounds.Width, My.Computer.Screen.Bounds.Height)
                    Form3.Panel1.Location = New Point(0, 0)
                    Form1.TabControl3.Size = Form3.Panel1.Size
                Else
                    Form3.Panel1.Size = New Point(1752, My.Computer.Screen.Bounds.Height)
                    Form3.Panel1.Location = New Point(My.Computer.Screen.Bounds.Width / 2 - Form1.TabControl3.Width / 2, 0)
                    Form1.TabControl3.Size = Form3.Panel1.Size
                End If
                Form3.Panel1.Controls.Add(Form1.TabControl3)
                Form1.TabControl3.Location = New Drawing.Point(0, 0)
                Form1.TabControl3.TabPages(0).BorderStyle = BorderStyle.FixedSingle
                Form3.Label1.Location = New System.Drawing.Point(Form3.Panel1.Width / 2 - Form3.Label1.Width / 2 - 24, My.Computer.Screen.Bounds.Height / 2 - Form3.Label1.Height / 2)
                Form1.TabControl3.TabPages(0).Controls.Add(Form3.Label1)
            End If
            Form1.imgx = 0
            Form1._DoubleClickPictureBox()
            ToolStripLabel3.Text = "100%"
            Form3.BringToFront()
            Form1.PictureBox3.Dock = Windows.Forms.DockStyle.Fill
            Form1.PictureBox3.BringToFront()
            Form1.PictureBox3.Show()
            Form1.PictureBox3.Invalidate()
        ElseIf FadingStyleToolStripMenuItem.Checked = True Then
            Form1.TabControl3.Dock = Windows.Forms.DockStyle.None
            Form1._senderTag = _whatPathSheetM
            If _DisplayIs <> "fading" Then
                _F5Active = True
                _DisplayIs = "fading"
                Form1.TabControl3.Width = 1752
                Form1.TabControl3.Height = My.Computer.Screen.Bounds.Height
                Form1.SingleTabsStyleToolStripMenuItem1.CheckState = CheckState.Unchecked
                Form1.AutoScrollToolStripMenuItem1.CheckState = CheckState.Unchecked
                Form1.DoubleTabsStyleToolStripMenuItem1.Checked = False
                Form1.BookStyleToolStripMenuItem1.CheckState = CheckState.Unchecked
                Form1.FadingStyleToolStripMenuItem1.CheckState = CheckState.Checked
                Form1.BeginLesson_Click()
                Dim currentPictureboxSizeF As Point = New Point(My.Computer.Screen.Bounds.Width / 2 - Form1.TabControl3.Width / 2, 0)
                ' An offset of zero or less means the screen cannot fit 1752 pixels, so the fading
                ' page takes the whole screen.
                If currentPictureboxSizeF.X <= 0 Then
                    Form3.Panel1.Size = New Point(My.Computer.Screen.Bounds.Width, My.Computer.Screen.Bounds.Height)
                    Form3.Panel1.Location = New Point(0, 0)
                    Form1.TabControl3.Size = Form3.Panel1.Size
                Else
                    Form3.Panel1.Size = New Point(1752, My.Computer.Screen.Bounds.Height)
                    Form3.Panel1.Location = New Point(My.Computer.Screen.Bounds.Width / 2 - Form1.TabControl3.Width / 2, 0)
                    Form1.TabControl3.Size = Form3.Panel1.Size
                End If
                Form3.Panel1.Controls.Add(Form1.TabControl3)
                Form1.TabControl3.Location = New Drawing.Point(0, 0)
                Form1.TabControl3.TabPages(0).BorderStyle = BorderStyle.FixedSingle
                Form3.Label1.Location = New System.Drawing.Point(Form3.Panel1.Width / 2 - Form3.Label1.Width / 2 - 24, My.Computer.Screen.Bounds.Height / 2 - Form3.Label1.Height / 2)
                Form1.TabControl3.TabPages(0).Controls.Add(Form3.Label1)
            End If
            Form1.imgx = 0
            Form1._DoubleClickPictureBox()
            ToolStripLabel3.Text = "100%"
            Form3.BringToFront()
            Form1.PictureBox3.Dock = Windows.Forms.DockStyle.Fill
            Form1.PictureBox3.BringToFront()
            Form1.PictureBox3.Show()
            Form1.PictureBox3.Invalidate()

        End If
        ' The panel is shown after any branch, and also when no style item is checked.
        Form3.Panel1.Visible = True
    End Sub

    ''' <summary>
    ''' Nothing happens when no track is selected or audio is already playing. Otherwise the player
    ''' is given currmusicsel as its URL and then closed.
    ''' </summary>
    Private Sub BackgroundAudioToolStripMenuItem_MouseDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackgroundAudioToolStripMenuItem.MouseDown
        If currmusicsel = "" OrElse _PlayerF5.playState = WMPLib.WMPPlayState.wmppsPlaying Then Exit Sub
        _PlayerF5.URL = currmusicsel
        _PlayerF5.close()
    End Sub
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' A selected track that is Ready or Stopped starts playing. Playing pauses, and Paused
        ' resumes. Any other playState, or an empty selection, does nothing.
        If (currmusicsel <> "" AndAlso _PlayerF5.playState = WMPLib.WMPPlayState.wmppsReady) OrElse (currmusicsel <> "" AndAlso _PlayerF5.playState = WMPLib.WMPPlayState.wmppsStopped) Then
            ' This condition reduces to URL = currmusicsel. The URL is reassigned only when it
            ' differs, so the same media is not reloaded.
            If _PlayerF5.URL <> "" AndAlso (_PlayerF5.URL = "" OrElse _PlayerF5.URL = currmusicsel) Then
            Else
                _PlayerF5.URL = currmusicsel
            End If
            ' Play is called after any URL change, so it starts the selected track.
            _PlayerF5.Ctlcontrols.play()
            ToolStripButton6.Image = My.Resources.Pause1_icon
            ToolStripButton6.ToolTipText = "Pause Backgraund Music"
            ToolStripButton2.Text = "Playing"
            ' Timer2 is enabled with a 20 ms interval whenever playback starts or resumes. The
            ' pause branch does not disable it.
            Timer2.Interval = 20
            Timer2.Enabled = True
            Label3.Visible = True
        ElseIf currmusicsel <> "" AndAlso _PlayerF5.playState = WMPLib.WMPPlayState.wmppsPlaying Then
            _PlayerF5.Ctlcontrols.pause()
            ' The status text colour is set on pause and resume, but not when playback first
            ' starts from Ready or Stopped.
            ToolStripButton2.ForeColor = Color.FromArgb(136, 195, 249)
            ToolStripButton2.Text = "Paused"
            ToolStripButton6.Image = My.Resources.Play_icon
            ToolStripButton6.ToolTipText = "Play Backgraund Music"
            Label3.Visible = False
        ElseIf currmusicsel <> "" AndAlso _PlayerF5.playState = WMPLib.WMPPlayState.wmppsPaused Then 'Is paused
            _PlayerF5.Ctlcontrols.play()
            ToolStripButton6.Image = My.Resources.Pause1_icon
            ToolStripButton2.ForeColor = Color.FromArgb(136, 195, 249)
            ToolStripButton2.Text = "Playing"
            ToolStripButton6.ToolTipText = "Pause Backgraund Music"
            Timer2.Interval = 20
            Timer2.Enabled = True
            Label3.Visible = True
        End If
    End Sub
End Class
