' Routes clicks on media thumbnails and on one toolbar button into opening video, audio and
' sheet-music files. Picture-box handlers read a path from the control's Tag and store it in a
' shared field (_whatPathVideo, _whatPathAudio or _whatPathSheetM). They then call the matching
' open routine; the video and audio routines load the file into a Windows Media Player control and
' pass the bare file name to Form1 for repainting. _IconClick steps through Form3's three grids
' one entry per click, using the last_ShMusic, last_Audio and last_Video counters. Mouse-down
' handlers close the open menus on a left click and record the Tag in _whatselected on a right
' click.
Imports System.IO
Partial Public Class Form5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its MouseEnter, MouseHover and MouseLeave handlers are detached and reattached around each
    ''' audio switch in AudioFile__DoubleClick.
    ''' </summary>
    Private WithEvents Label4 As System.Windows.Forms.Label

    'Form6
    'F5

#Region " SheetMusic Library "

    ''' <summary>
    ''' Records the screen-space vertical band of the thumbnail being left and clears the
    ''' sheet-music menu and hover flags. sender is used late-bound, so it must expose PointToScreen
    ''' and Height.
    ''' </summary>
    Private Sub _picbox_MouseLeaveSheetMusicFiles(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim XX As Integer = System.Windows.Forms.Cursor.Position.X
        Dim YY As Integer = System.Windows.Forms.Cursor.Position.Y
        ' Converts the control's top-left corner to screen coordinates.
        Dim Location As System.Drawing.Point = sender.pointtoscreen(New System.Drawing.Point(0, 0))
        Dim xOnScreen As Integer = Location.X
        Dim yOnScreen As Integer = Location.Y

        SMcheckTop = yOnScreen
        ' Example: a box whose top is at screen Y 200 and is 80 pixels high gives SMcheckTop 200
        ' and SMcheckBottom 275, so the band stops 5 pixels short of the bottom edge.
        SMcheckBottom = yOnScreen + sender.height - 5
        CMS3_opened = False
        SM_hover = 0
    End Sub

    ''' <summary>
    ''' A left click while CMS1_opened is set dismisses every video menu layer. A right click while
    ''' the Video Player item is pressed only remembers the clicked thumbnail's Tag.
    ''' </summary>
    Private Sub _picbox_MouseDownVideoFiles(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso CMS1_opened = True Then
            ToolStripButton3.DropDown.Close()
            ' AutoClose is set back to True after closing so later drop-downs dismiss themselves
            ' normally.
            ToolStripButton3.DropDown.AutoClose = True
            VideoPlayerToolStripMenuItem.DropDown.Close()
            VideoPlayerToolStripMenuItem.DropDown.AutoClose = True
            VD_hover = 0
            ContextMenuStrip1.Close()
            VD_allowToclose = False
            ' DoEvents lets the queued close messages run before CMS1_opened is cleared.
            Application.DoEvents()
            CMS1_opened = False
        ElseIf e.Button = Windows.Forms.MouseButtons.Right AndAlso VideoPlayerToolStripMenuItem.Pressed = True Then
            VD_allowToclose = False
            ' For video thumbnails the whole Tag is a file path, and it becomes the selection.
            _whatselected = (sender.tag)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the video handler, applied to ContextMenuStrip2, PL_hover and the Background
    ''' Audio menu.
    ''' </summary>
    Private Sub _picbox_MouseDownAudioFiles(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso CMS2_opened = True Then
            ToolStripButton3.DropDown.Close()
            ToolStripButton3.DropDown.AutoClose = True
            BackgroundAudioToolStripMenuItem.DropDown.Close()
            BackgroundAudioToolStripMenuItem.DropDown.AutoClose = True
            PL_hover = 0
            ContextMenuStrip2.Close()
            PL_allowToclose = False
            Application.DoEvents()
            CMS2_opened = False
        ElseIf e.Button = Windows.Forms.MouseButtons.Right AndAlso BackgroundAudioToolStripMenuItem.Pressed = True Then
            PL_allowToclose = False
            _whatselected = sender.tag
        End If
    End Sub

    ''' <summary>
    ''' Same pattern again for ContextMenuStrip3 and the Sheet Music Library menu, except that the
    ''' Tag must be split before use.
    ''' </summary>
    Private Sub _picbox_MouseDownSheetMusicFiles(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso CMS3_opened = True Then
            ToolStripButton3.DropDown.Close()
            ToolStripButton3.DropDown.AutoClose = True
            SheetMusicLibraryToolStripMenuItem.DropDown.Close()
            SheetMusicLibraryToolStripMenuItem.DropDown.AutoClose = True
            SM_hover = 0
            ContextMenuStrip3.Close()
            SM_allowToclose = False
            Application.DoEvents()
            CMS3_opened = False

        ElseIf e.Button = Windows.Forms.MouseButtons.Right AndAlso SheetMusicLibraryToolStripMenuItem.Pressed = True Then
            SM_allowToclose = False

            Dim thisisact As String = CType(sender, PictureBox).Tag
            ' Sheet-music Tags hold comma-separated fields, and only the first one, the path, is
            ' kept here. A Tag without a comma yields the whole string.
            Dim splitStr As Array = Split(thisisact, ",")
            Dim path_build4 As String = splitStr.GetValue(0)
            _whatselected = path_build4
        End If
    End Sub

    Private Sub ToolStripButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton18.Click
        _IconClick()
    End Sub

    ''' <summary>
    ''' Opens the next entry from each Form3 grid that has rows, has a selection, has its check box
    ''' checked and has its keyword in ToolStripButton18's tooltip. Each grid has its own counter,
    ''' and column 0 holds the entry number, compared as text with the counter.
    ''' </summary>
    Public Sub _IconClick()
        If Form3.DataGridView1.Rows.Count > 0 AndAlso Form3.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked AndAlso Form3.DataGridView1.SelectedRows.Count > 0 AndAlso ToolStripButton18.ToolTipText.Contains("Sheet Music") = True Then
            ' A counter equal to the number of selected rows means the list is used up. Answering
            ' No leaves the whole method, so the audio and video blocks are skipped too.
            If Form3.DataGridView1.SelectedRows.Count = last_ShMusic Then
                Dim Answer As MsgBoxResult = MsgBox("   There are no more works to be open. Do you want restart the list again from the beginning ? ", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Open from List...")
                If Answer = MsgBoxResult.No Then
                    Exit Sub
                ElseIf Answer = MsgBoxResult.Yes Then
                    last_ShMusic = 1
                    ' Every row whose column 0 equals "1" is opened, not only the first match, and
                    ' the path comes from column 3.
                    For j As Integer = 0 To Form3.DataGridView1.Rows.Count - 1 Step 1
                        If Form3.DataGridView1.Rows(j).Cells(0).Value = last_ShMusic.ToString Then
                            _whatPathSheetM = Form3.DataGridView1.Rows(j).Cells(3).Value.ToString
                            SheetMusicFile__DoubleClick()
                        Else
                            'Continue
                        End If
                    Next
                End If
            Else
                ' Example: with 4 selected rows and last_ShMusic at 2, the counter becomes 3 and
                ' rows numbered "3" open. At 4, the next click prompts instead. Rows are matched
                ' across the whole grid, not only the selected ones.
                last_ShMusic += 1
                For j As Integer = 0 To Form3.DataGridView1.Rows.Count - 1 Step 1
                    If Form3.DataGridView1.Rows(j).Cells(0).Value = last_ShMusic.ToString Then
                        _whatPathSheetM = Form3.DataGridView1.Rows(j).Cells(3).Value.ToString
                        SheetMusicFile__DoubleClick()
                    Else
                        'Continue
                    End If
                Next
            End If
        End If
        ' The audio block mirrors the sheet-music one, using last_Audio and the path in column 4.
        If Form3.DataGridView2.Rows.Count > 0 AndAlso Form3.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked AndAlso Form3.DataGridView2.SelectedRows.Count > 0 AndAlso ToolStripButton18.ToolTipText.Contains("Playlist") = True Then
            If Form3.DataGridView2.SelectedRows.Count = last_Audio Then
                Dim Answer As MsgBoxResult = MsgBox("   There are no more audio files to be open. Do you want restart the list again from the beginning ? ", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Open from List...")
                If Answer = MsgBoxResult.No Then
                    Exit Sub
                ElseIf Answer = MsgBoxResult.Yes Then
                    last_Audio = 1
                    For j As Integer = 0 To Form3.DataGridView2.Rows.Count - 1 Step 1
                        If Form3.DataGridView2.Rows(j).Cells(0).Value = last_Audio.ToString Then
                            _whatPathAudio = Form3.DataGridView2.Rows(j).Cells(4).Value.ToString
                            AudioFile__DoubleClick()
                        Else
                            'Continue
                        End If
                    Next
                End If
            Else
                last_Audio += 1
                For j As Integer = 0 To Form3.DataGridView2.Rows.Count - 1 Step 1
                    If Form3.DataGridView2.Rows(j).Cells(0).Value = last_Audio.ToString Then
                        _whatPathAudio = Form3.DataGridView2.Rows(j).Cells(4).Value.ToString
                        AudioFile__DoubleClick()
                    Else
                        'Continue
                    End If
                Next
            End If
        End If
        ' The video block works the same way, using last_Video and the path in column 4.
        If Form3.DataGridView3.Rows.Count > 0 AndAlso Form3.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked AndAlso Form3.DataGridView3.SelectedRows.Count > 0 AndAlso ToolStripButton18.ToolTipText.Contains("Videolist") = True Then

            If Form3.DataGridView3.SelectedRows.Count = last_Video Then
                Dim Answer As MsgBoxResult = MsgBox("   There are no more video files to be open. Do you want restart the list again from the beginning ? ", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Open from List...")
                If Answer = MsgBoxResult.No Then
                    Exit Sub
                ElseIf Answer = MsgBoxResult.Yes Then
                    last_Video = 1

                    For j As Integer = 0 To Form3.DataGridView3.Rows.Count - 1 Step 1
                        If Form3.DataGridView3.Rows(j).Cells(0).Value = last_Video.ToString Then
                            _whatPathVideo = Form3.DataGridView3.Rows(j).Cells(4).Value.ToString
                            VideoFile__DoubleClick()
                        Else
                            'Continue
                        End If
                    Next
                End If
            Else
                last_Video += 1
                For j As Integer = 0 To Form3.DataGridView3.Rows.Count - 1 Step 1
                    If Form3.DataGridView3.Rows(j).Cells(0).Value = last_Video.ToString Then
                        _whatPathVideo = Form3.DataGridView3.Rows(j).Cells(4).Value.ToString
                        VideoFile__DoubleClick()
                    Else
                        'Continue
                    End If
                Next
            End If
        End If
    End Sub

#End Region

#Region " Video Files "

    ''' <summary>
    ''' The Tag of a video thumbnail is the full file path. The cursor shows busy while the video
    ''' loads and returns to Hand afterwards.
    ''' </summary>
    Private Sub _picbox_DoubleClickVideoFiles(ByVal sender As Object, ByVal e As System.EventArgs)

        _whatPathVideo = sender.tag
        sender.Cursor = Cursors.WaitCursor

        VideoFile__DoubleClick()

        sender.Cursor = Cursors.Hand
    End Sub

    ''' <summary>
    ''' Closes the video context menu, then loads the file into Form6's player and shows Form6 at
    ''' (10, 50).
    ''' </summary>
    Private Sub VideoFile__DoubleClick()
        VD_hover = 0
        ContextMenuStrip1.Close()
        VD_allowToclose = False
        ' DoEvents lets the menu close before the player is touched.
        Application.DoEvents()

        file_video = _whatPathVideo

        Form6._PlayerF6.currentPlaylist.clear()
        Form6._PlayerF6.URL = file_video
        Form6._PlayerF6.close()

        ' Making Form3 the owner keeps Form6 above Form3 and minimizes it together with Form3.
        Form3.AddOwnedForm(Form6)
        Form6.Location = New Drawing.Point(10, 50)
        Form6.BringToFront()
        Form6.Show()


        ' Form1 receives only the bare name, so C:\Media\clip.mp4 gives clip. PictureBox3 is
        ' invalidated so that it repaints with the new name.
        Form1.F5_My_Video = Path.GetFileNameWithoutExtension(file_video)
        Form1.PictureBox3.Invalidate()
    End Sub
#End Region

#Region " Audio Files "

    ''' <summary>
    ''' The Tag is the audio file path. The cursor shows busy while the track is switched.
    ''' </summary>
    Private Sub _picbox_DoubleClickAudioFiles(ByVal sender As Object, ByVal e As System.EventArgs)
        _whatPathAudio = sender.tag
        sender.Cursor = Cursors.WaitCursor

        AudioFile__DoubleClick()

        sender.Cursor = Cursors.Hand
    End Sub

    ''' <summary>
    ''' Switches Background Audio to the selected file and resets the toolbar display to Ready and
    ''' 00:00.
    ''' </summary>
    Private Sub AudioFile__DoubleClick()
        ' Each call removes one subscription of each Label4 handler and adds one back at the end,
        ' so repeated calls do not stack handlers.
        RemoveHandler Label4.MouseEnter, AddressOf bluelabel_MouseEnter
        RemoveHandler Label4.MouseHover, AddressOf bluelabel_MouseHover
        RemoveHandler Label4.MouseLeave, AddressOf bluelabel_MouseLeave

        currmusicsel = _whatPathAudio

        ToolStripButton6.Enabled = True
        ToolStripButton7.Enabled = True

        ToolStripButton2.ForeColor = Color.FromArgb(136, 195, 249)
        ToolStripLabel1.ForeColor = Color.FromArgb(136, 195, 249)
        ToolStripButton2.Text = "Ready"
        ToolStripLabel1.Text = "00:00"

        ' If a track is playing, the new URL replaces it without closing the player; otherwise the
        ' player is closed after the URL is set. Volume is forced to 100 either way. Any player
        ' exception is swallowed, so the menu and labels below still update.
        Try
            If _PlayerF5.playState = WMPLib.WMPPlayState.wmppsPlaying Then
                _PlayerF5.currentPlaylist.clear()
                _PlayerF5.URL = currmusicsel
                _PlayerF5.settings.volume = 100
            Else
                _PlayerF5.currentPlaylist.clear()
                _PlayerF5.URL = currmusicsel
                _PlayerF5.close()
                _PlayerF5.settings.volume = 100
            End If
        Catch : End Try

        PL_hover = 0
        ContextMenuStrip2.Close()
        PL_allowToclose = False


        AddHandler Label4.MouseEnter, AddressOf bluelabel_MouseEnter
        AddHandler Label4.MouseHover, AddressOf bluelabel_MouseHover
        AddHandler Label4.MouseLeave, AddressOf bluelabel_MouseLeave

        Application.DoEvents()

        ' F5_My_Music gets the file name without folder or extension for Form1 to draw.
        Form1.F5_My_Music = Path.GetFileNameWithoutExtension(currmusicsel)
        Form1.PictureBox3.Invalidate()

    End Sub

#End Region

#Region " SheetMusic "

    ''' <summary>
    ''' Sheet-music Tags have the form path,work,composer. Work and composer go straight to Form1,
    ''' and the path goes through _whatPathSheetM. For example, "C:\Scores\x.pdf,Sonata,Name" gives
    ''' that path, "Sonata" and "Name". A Tag with fewer than three fields makes GetValue throw.
    ''' </summary>
    Private Sub _picbox_DoubleClickSheetMusic(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim thisisact As String = CType(sender, PictureBox).Tag
        Dim splitStr As Array = Split(thisisact, ",")
        Dim path_build4 As String = splitStr.GetValue(0)
        Dim my_work As String = splitStr.GetValue(1)
        Dim my_composer As String = splitStr.GetValue(2)

        _whatPathSheetM = path_build4
        Form1.F5_My_Work = my_work
        Form1.F5_My_Composer = my_composer
        sender.Cursor = Cursors.WaitCursor

        SheetMusicFile__DoubleClick()

        sender.Cursor = Cursors.Hand
    End Sub


#End Region

End Class
