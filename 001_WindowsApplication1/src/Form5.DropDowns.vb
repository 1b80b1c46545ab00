' Fills the drop-downs of a toolbar button with media collections, and keeps those drop-downs open
' while their context menus are in use. _LoadSheetMusic appends one tile per call to a scrolling
' row. Each tile shows a composer picture from a public images folder, or a fallback resource,
' with a title and label painted onto a 163 by 200 bitmap. _LoadBackground hosts an audio panel
' and a video panel, each under a caption strip, as drop-down items. For each of the three tile
' menus, Opening turns AutoClose off and hover handlers set a flag; Leave closes the menu when the
' cursor is outside a recorded band, Closing turns a cleared flag into permission, and Closed then
' restores AutoClose and collapses the drop-downs.
Imports System.IO

Partial Public Class Form5
    Inherits System.Windows.Forms.Form

#Region "Handles"

#End Region
#Region "Sheet Music"
    ''' <summary>
    ''' Reads the form fields FileList, comppicture, lablabel and pathtag, so they must hold the
    ''' current item before the call. Each call adds exactly one new PictureBox and never removes or
    ''' reuses earlier ones.
    ''' </summary>
    Private Sub _LoadSheetMusic()
        ' CreateDirectory also creates every missing parent folder, and the folder searched for
        ' composer pictures below is one of those parents. The empty Else does nothing.
        If Not System.IO.Directory.Exists("C:\users\public\Mazurka Public\Images\Images\") Then
            My.Computer.FileSystem.CreateDirectory("C:\users\public\Mazurka Public\Images\Images\")
        Else
        End If
        ' Child locations on a scrolled panel are taken relative to the current scroll offset, so
        ' scrolling back to the origin first makes the x computed below land at its true place in
        ' the row.
        _PanelF5.AutoScrollPosition = New Point(0, 0)
        Dim _PicBox As New PictureBox
        ' This counts every child of the panel, not only tiles, taken before the new box is added.
        Dim _PicCount As Integer = (_PanelF5.Controls.Count)
        ' & binds more loosely than +, so the number is added first: with 2 children the name is
        ' "Active_3".
        _PicBox.Name = "Active_" & _PicCount + 1
        _PanelF5.Controls.Add(_PicBox)
        _PicBox.BorderStyle = BorderStyle.Fixed3D
        ' Tiles sit side by side from x = 0. With 2 earlier children, x = 3 * 163 - 163 = 326.
        _PicBox.Location = New Point(((_PicCount + 1) * 163) - 163, 0)
        _PicBox.Size = New Point(163, 200)
        ' The panel is one tile wide, so the rest of the row is reached by scrolling, as the
        ' tooltip set below tells the user.
        _PanelF5.Size = New Point(163, 217)
        _OpenSMpbox.Image = My.Resources.SheetMusicEmpty
        _PicBox.ContextMenuStrip = ContextMenuStrip3
        ' 1 means a composer picture was loaded from disk, and 0 selects the fallback drawing
        ' below.
        Dim loadimage As Integer = 0
        ' The loop checks each file name without its extension as a substring of comppicture. For
        ' example, "D:\scores\Chopin.pdf" gives "Chopin", which matches a comppicture of "Chopin
        ' Mazurkas". The shared composer field keeps the last name checked.
        For loop2 As Integer = 0 To FileList.Count - 1
            composer = Path.GetFileNameWithoutExtension(FileList(loop2))
            If comppicture.Contains(composer) Then
                ' Extensions are tried in the order png, jpg, gif, tif, bmp. The first existing
                ' file is loaded, and Exit For stops at the first matching composer.
                If IO.File.Exists("C:\users\public\Mazurka Public\images\" & composer & ".png") Then
                    _PicBox.Load("C:\users\public\Mazurka Public\images\" & composer & ".png")
                    _PicBox.SizeMode = PictureBoxSizeMode.StretchImage
                    loadimage = 1
                    Exit For
                ElseIf IO.File.Exists("C:\users\public\Mazurka Public\images\" & composer & ".jpg") Then
                    _PicBox.Load("C:\users\public\Mazurka Public\images\" & composer & ".jpg")
                    _PicBox.SizeMode = PictureBoxSizeMode.StretchImage
                    loadimage = 1
                    Exit For
                ElseIf IO.File.Exists("C:\users\public\Mazurka Public\images\" & composer & ".gif") Then
                    _PicBox.Load("C:\users\public\Mazurka Public\images\" & composer & ".gif")
                    _PicBox.SizeMode = PictureBoxSizeMode.StretchImage
                    loadimage = 1
                    Exit For
                ElseIf IO.File.Exists("C:\users\public\Mazurka Public\images\" & composer & ".tif") Then
                    _PicBox.Load("C:\users\public\Mazurka Public\images\" & composer & ".tif")
                    _PicBox.SizeMode = PictureBoxSizeMode.StretchImage
                    loadimage = 1
                    Exit For
                ElseIf IO.File.Exists("C:\users\public\Mazurka Public\images\" & composer & ".bmp") Then
                    _PicBox.Load("C:\users\public\Mazurka Public\images\" & composer & ".bmp")
                    _PicBox.SizeMode = PictureBoxSizeMode.StretchImage
                    loadimage = 1
                    Exit For
                End If
            End If
        Next
        ' In the fallback, the title and label are drawn in two tones, light first and then dark
        ' shifted one pixel right and down, which leaves a light edge on the upper left of the
        ' letters.
        If loadimage = 0 Then
            _PicBox.Image = My.Resources.NoImage2
            _PicBox.SizeMode = PictureBoxSizeMode.StretchImage

            Dim cp As String
            cp = comppicture



            Dim myBrush As SolidBrush = New SolidBrush(Color.WhiteSmoke)
            Dim Brush3 As SolidBrush = New SolidBrush(Color.FromArgb(45, 45, 45))
            ' Or-ing Bold with itself still gives plain Bold.
            Dim dFont2 As Font = New Font("Times New Roman", 14, FontStyle.Bold Or FontStyle.Bold)
            ' The title box spans y 115 to 155 and is bottom-aligned (Far), so the title ends just
            ' above the label box, which starts at y 160 and is top-aligned.
            Dim Box As New Rectangle(0, 115, 155, 40)
            Dim box3 As New Rectangle(1, 116, 156, 41)

            Dim sf2 As StringFormat = New StringFormat
            sf2.Alignment = StringAlignment.Center
            sf2.LineAlignment = StringAlignment.Far

            ' This Bitmap constructor scales the source picture to 163 by 200, so the text
            ' rectangles are in tile pixels whatever size the picture has.
            Dim Template As New Bitmap(_PicBox.Image, 163, 200)
            Using g As Graphics = Graphics.FromImage(Template)
                ' Text is drawn without anti-aliasing, so no blended edge pixels are mixed into
                ' the picture.
                g.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit
                g.DrawString(cp, dFont2, myBrush, Box, sf2)
                g.DrawString(cp, dFont2, Brush3, box3, sf2)
            End Using
            _PicBox.Image = Template


            Dim cp2 As String
            cp2 = lablabel

            Dim myBrush2 As SolidBrush = New SolidBrush(Color.WhiteSmoke)
            Dim Brush4 As SolidBrush = New SolidBrush(Color.FromArgb(45, 45, 45))
            Dim dFont3 As Font = New Font("Times New Roman", 10, FontStyle.Bold Or FontStyle.Bold)
            Dim Box2 As New Rectangle(0, 160, 155, 40)
            Dim box4 As New Rectangle(1, 161, 156, 41)

            Dim sf3 As StringFormat = New StringFormat
            sf3.Alignment = StringAlignment.Center
            sf3.LineAlignment = StringAlignment.Near

            ' TemplateB is copied from the image that already carries the title, so both texts end
            ' up in the final bitmap.
            Dim TemplateB As New Bitmap(_PicBox.Image, 163, 200)
            Using g As Graphics = Graphics.FromImage(TemplateB)
                g.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit
                g.DrawString(cp2, dFont3, myBrush2, Box2, sf3)
                g.DrawString(cp2, dFont3, Brush4, box4, sf3)
            End Using
            _PicBox.Image = TemplateB
            ' The first copy and the drawing tools are no longer shown or used.
            For Each used As IDisposable In New IDisposable() {Template, myBrush, Brush3, dFont2, sf2, myBrush2, Brush4, dFont3, sf3}
                used.Dispose()
            Next
            loadimage = 0

        ElseIf loadimage = 1 Then
            Dim cp As String
            cp = comppicture


            Dim myBrush As SolidBrush = New SolidBrush(Color.White)
            Dim Brush3 As SolidBrush = New SolidBrush(Color.FromArgb(245, 0, 0))
            Dim dFont2 As Font = New Font("Times New Roman", 14, FontStyle.Bold Or FontStyle.Bold)
            Dim Box As New Rectangle(0, 115, 155, 40)
            Dim box3 As New Rectangle(1, 116, 156, 41)

            Dim sf2 As StringFormat = New StringFormat
            sf2.Alignment = StringAlignment.Center
            sf2.LineAlignment = StringAlignment.Far

            Dim Template As New Bitmap(_PicBox.Image, 163, 200)
            Using g As Graphics = Graphics.FromImage(Template)
                g.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit
                g.DrawString(cp, dFont2, Brush3, box3, sf2)
            End Using

            ' Assigning Template drops the PictureBox's reference to the picture loaded from disk,
            ' so it is kept here for disposal below.
            Dim loaded As Image = _PicBox.Image
            _PicBox.Image = Template

            Dim cp2 As String
            cp2 = lablabel

            Dim myBrush2 As SolidBrush = New SolidBrush(Color.WhiteSmoke)
            Dim Brush4 As SolidBrush = New SolidBrush(Color.Gold)
            Dim dFont3 As Font = New Font("Times New Roman", 10, FontStyle.Bold Or FontStyle.Bold)
            Dim Box2 As New Rectangle(0, 160, 155, 40)
            Dim box4 As New Rectangle(1, 161, 156, 41)

            Dim sf3 As StringFormat = New StringFormat
            sf3.Alignment = StringAlignment.Center
            sf3.LineAlignment = StringAlignment.Near

            Dim TemplateB As New Bitmap(_PicBox.Image, 163, 200)
            Using g As Graphics = Graphics.FromImage(TemplateB)
                g.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit
                g.DrawString(cp2, dFont3, Brush4, box4, sf3)
            End Using

            _PicBox.Image = TemplateB
            ' The loaded picture, the first copy and the drawing tools are no longer shown or used.
            For Each used As IDisposable In New IDisposable() {loaded, Template, myBrush, Brush3, dFont2, sf2, myBrush2, Brush4, dFont3, sf3}
                used.Dispose()
            Next

            loadimage = 0
        End If

        ' BringToFront keeps the new tile above any earlier sibling that overlaps it.
        _PicBox.BringToFront()
        tooltip1.SetToolTip(_OpenSMpbox, "Scroll Right to View Collection")
        tooltip1.SetToolTip(_PicBox, "Double Click to Open")
        _PicBox.Cursor = Cursors.Hand
        ' The Tag packs path, label and composer title with commas. Splitting it on commas gives
        ' back three fields only when none of the parts itself contains a comma.
        _PicBox.Tag = pathtag & "," & lablabel & "," & comppicture
        AddHandler _PicBox.DoubleClick, AddressOf _picbox_DoubleClickSheetMusic
        ' The hover handler sets SM_hover to 1, which stops ContextMenuStrip3_Closing from
        ' granting a full close.
        AddHandler _PicBox.MouseHover, AddressOf _picbox_MouseHoverSheetMusicFiles
        AddHandler _PicBox.MouseLeave, AddressOf _picbox_MouseLeaveSheetMusicFiles
        AddHandler _PicBox.MouseDown, AddressOf _picbox_MouseDownSheetMusicFiles
    End Sub
#End Region
#Region "Dock Buttons"
    Public WithEvents _PicBoxF7 As PictureBox
    Public WithEvents _LabelF7 As Label
    Public WithEvents _PicBoxF6 As PictureBox
    Public WithEvents _LabelF6 As Label


    ''' <summary>
    ''' Builds the audio and video drop-downs once. Each drop-down gets a caption strip and a 163 by
    ''' 200 Goldenrod panel holding a placeholder PictureBox named "NotActive". Calling this again
    ''' would add a second set of items to the same menus.
    ''' </summary>
    Private Sub _LoadBackground()

        _PanelF6 = New Panel
        _PanelF6.AutoSize = False
        _PanelF6.Size = New Point(163, 200)
        _PanelF6.BackColor = System.Drawing.Color.Goldenrod
        _PanelF6.AutoScroll = True
        _PicBoxF6 = New PictureBox
        _PicBoxF6.Location = New Point(0, 0)
        _PicBoxF6.Size = New Point(163, 20)
        _LabelF6 = New Label
        ' The label is parented to the strip's PictureBox, so its Transparent back colour shows
        ' that box instead of the form.
        _PicBoxF6.Controls.Add(_LabelF6)
        _LabelF6.Location = New Point(0, 0)
        _LabelF6.Size = New Point(163, 20)
        _LabelF6.BackColor = Color.Transparent
        _LabelF6.Font = New Font("Microsoft Sans Serif", 9.5, FontStyle.Bold)
        _LabelF6.ForeColor = Color.White
        _LabelF6.TextAlign = ContentAlignment.MiddleCenter
        _LabelF6.Text = "*  Audio Collection  *"
        _OpenMUpbox = New PictureBox
        _OpenMUpbox.Name = "NotActive"
        _PanelF6.Controls.Add(_OpenMUpbox)
        _OpenMUpbox.Location = New Point(0, 0)
        _OpenMUpbox.Size = New Point(163, 200)
        _OpenMUpbox.BorderStyle = BorderStyle.Fixed3D
        ' The Workshop folder is created before the playlist check, and the video check further
        ' down uses the same folder.
        If Not System.IO.Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\WorkShop\") Then
            My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\WorkShop\")
        End If
        ' When the playlist file exists nothing is set here, and the placeholder stays blank. Only
        ' a missing file gets the empty-list picture.
        If IO.File.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\WorkShop\myPlayList.xml") Then
        Else
            _OpenMUpbox.Name = "NotActive"
            _OpenMUpbox.Image = My.Resources.AudioEmptylist_image
            _OpenMUpbox.SizeMode = PictureBoxSizeMode.StretchImage
        End If


        ' ToolStripControlHost wraps an ordinary control so it can sit in a drop-down. The audio
        ' menu gets the caption strip, then the panel, then _PlayerF5, in that order.
        Dim _cusBm As New ToolStripControlHost(_PanelF6)
        Dim _cusb2m As New ToolStripControlHost(_PicBoxF6)
        Dim _cusbTip As New ToolStripControlHost(_PlayerF5)

        ' With AutoSize off, the host keeps the panel's 163 by 200 size.
        _cusBm.AutoSize = False
        ToolStrip1.SuspendLayout()
        BackgroundAudioToolStripMenuItem.DropDownItems.Add(_cusb2m)
        BackgroundAudioToolStripMenuItem.DropDownItems.Add(_cusBm)
        BackgroundAudioToolStripMenuItem.DropDownItems.Add(_cusbTip)

        ToolStrip1.ResumeLayout()

        _PanelF7 = New Panel
        _PanelF7.AutoSize = False
        _PanelF7.Size = New Point(163, 200)
        _PanelF7.BackColor = System.Drawing.Color.Goldenrod
        _PanelF7.AutoScroll = True
        _PicBoxF7 = New PictureBox
        _PicBoxF7.Location = New Point(0, 0)
        _PicBoxF7.Size = New Point(163, 20)
        _LabelF7 = New Label
        _PicBoxF7.Controls.Add(_LabelF7)
        _LabelF7.Location = New Point(0, 0)
        _LabelF7.Size = New Point(163, 20)
        _LabelF7.BackColor = Color.Transparent
        _LabelF7.Font = New Font("Microsoft Sans Serif", 9.5, FontStyle.Bold)
        _LabelF7.ForeColor = Color.White
        _LabelF7.TextAlign = ContentAlignment.MiddleCenter
        _LabelF7.Text = "*  Video Collection  *"
        _OpenVDpbox = New PictureBox
        _OpenVDpbox.Name = "NotActive"
        _PanelF7.Controls.Add(_OpenVDpbox)
        _OpenVDpbox.Location = New Point(0, 0)
        _OpenVDpbox.Size = New Point(163, 200)
        _OpenVDpbox.BorderStyle = BorderStyle.Fixed3D
        If IO.File.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\WorkShop\myVideolist.xml") Then
        Else
            _OpenVDpbox.Name = "NotActive"
            _OpenVDpbox.Image = My.Resources.VideoEmpty
            _OpenVDpbox.SizeMode = PictureBoxSizeMode.StretchImage
        End If

        ' The video menu gets only the caption strip and the panel, and no player host.
        Dim _cusbTipM As New ToolStripControlHost(_PanelF7)
        Dim _cusb2mP As New ToolStripControlHost(_PicBoxF7)

        _cusbTipM.AutoSize = False
        ToolStrip1.SuspendLayout()
        VideoPlayerToolStripMenuItem.DropDownItems.Add(_cusb2mP)
        VideoPlayerToolStripMenuItem.DropDownItems.Add(_cusbTipM)
        ToolStrip1.ResumeLayout()

    End Sub

#End Region
#Region "Context Menu Toolbar"

    ''' <summary>
    ''' Opening starts with no close permission, and it turns AutoClose off on both the top
    ''' drop-down and the video drop-down. Without this, the focus shift to the context menu would
    ''' collapse the menus the clicked tile lives in.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

        VD_allowToclose = False
        ToolStripButton3.DropDown.AutoClose = False

        VideoPlayerToolStripMenuItem.DropDown.AutoClose = False


        ' The pointer is moved 2 pixels up and to the left, and pending window messages are
        ' processed before the menu appears.
        Cursor.Position = New Point(Cursor.Position.X - 2, Cursor.Position.Y - 2)
        Application.DoEvents()

        Return


    End Sub

    ''' <summary>
    ''' Audio counterpart of ContextMenuStrip1_Opening, using PL_allowToclose and the
    ''' background-audio drop-down.
    ''' </summary>
    Private Sub ContextMenuStrip2_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip2.Opening
        PL_allowToclose = False
        ToolStripButton3.DropDown.AutoClose = False
        BackgroundAudioToolStripMenuItem.DropDown.AutoClose = False


        Cursor.Position = New Point(Cursor.Position.X - 2, Cursor.Position.Y - 2)
        Application.DoEvents()
        Return


    End Sub
    ''' <summary>
    ''' Sheet-music counterpart, using SM_allowToclose and the sheet-music library drop-down.
    ''' </summary>
    Private Sub ContextMenuStrip3_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip3.Opening

        SM_allowToclose = False
        ToolStripButton3.DropDown.AutoClose = False
        SheetMusicLibraryToolStripMenuItem.DropDown.AutoClose = False


        Cursor.Position = New Point(Cursor.Position.X - 2, Cursor.Position.Y - 2)
        Application.DoEvents()
        Return


    End Sub
    ''' <summary>
    ''' CMS1_opened is cleared again by _picbox_MouseLeaveVideoFiles.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opened(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Opened
        CMS1_opened = True
    End Sub

    Private Sub ContextMenuStrip2_Opened(sender As Object, e As EventArgs) Handles ContextMenuStrip2.Opened
        ' CMS2_opened is cleared again by _picbox_MouseLeaveAudioFiles.
        CMS2_opened = True
    End Sub

    Private Sub ContextMenuStrip3_Opened(sender As Object, e As EventArgs) Handles ContextMenuStrip3.Opened
        CMS3_opened = True
    End Sub

    Private Sub ContextMenuStrip1_Leave(sender As Object, e As System.EventArgs) Handles ContextMenuStrip1.Leave
        Dim x As Integer = Cursor.Position.X

        Dim y As Integer = Cursor.Position.Y


        ' The band is the video panel's width on screen, wherever the form stands. The menu
        ' survives a Leave only when the cursor is inside this band and between VDcheckTop and
        ' VDcheckBottom, which the last tile MouseLeave recorded. Before any MouseLeave both bounds
        ' are 0, so every Leave closes the menu.
        Dim PanelX As Integer = _PanelF7.PointToScreen(New Point(0, 0)).X
        If PanelX < x AndAlso x < PanelX + _PanelF7.Width Then
            If VDcheckTop < y AndAlso y < VDcheckBottom Then
            Else
                ' The hover flag is cleared before Close, so the Closing handler that Close raises
                ' grants permission and Closed collapses the drop-downs.
                VD_hover = 0
                ContextMenuStrip1.Close()
            End If
        Else
            VD_hover = 0
            ContextMenuStrip1.Close()
        End If

    End Sub

    ''' <summary>
    ''' For example, with the panel at screen x 500 and PLcheckTop 300, PLcheckBottom 495, the menu
    ''' survives only for 500 &lt; x &lt; 663 and 300 &lt; y &lt; 495, since both tests are strict.
    ''' </summary>
    Private Sub ContextMenuStrip2_Leave(sender As Object, e As System.EventArgs) Handles ContextMenuStrip2.Leave
        Dim x As Integer = Cursor.Position.X

        Dim y As Integer = Cursor.Position.Y


        Dim PanelX As Integer = _PanelF6.PointToScreen(New Point(0, 0)).X
        If PanelX < x AndAlso x < PanelX + _PanelF6.Width Then
            If PLcheckTop < y AndAlso y < PLcheckBottom Then
            Else
                PL_hover = 0
                ContextMenuStrip2.Close()
            End If
        Else
            PL_hover = 0
            ContextMenuStrip2.Close()
        End If
    End Sub
    Private Sub ContextMenuStrip3_Leave(sender As Object, e As System.EventArgs) Handles ContextMenuStrip3.Leave
        Dim x As Integer = Cursor.Position.X

        Dim y As Integer = Cursor.Position.Y


        ' _PanelF5 is the sheet-music row, 163 wide after _LoadSheetMusic, and SMcheckTop and
        ' SMcheckBottom bound the band here.
        Dim PanelX As Integer = _PanelF5.PointToScreen(New Point(0, 0)).X
        If PanelX < x AndAlso x < PanelX + _PanelF5.Width Then
            If SMcheckTop < y AndAlso y < SMcheckBottom Then
            Else
                SM_hover = 0
                ContextMenuStrip3.Close()
            End If
        Else
            SM_hover = 0
            ContextMenuStrip3.Close()
        End If
    End Sub

    ''' <summary>
    ''' Closing never cancels the event, so the context menu still closes. It only decides whether
    ''' Closed may also collapse the drop-downs: a hover flag of 1 means the pointer is still on a
    ''' tile, so permission stays False.
    ''' </summary>
    Private Sub ContextMenuStrip1_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Closing

        If VD_hover = 0 Then
            VD_allowToclose = True
        Else

        End If

    End Sub

    Private Sub ContextMenuStrip2_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip2.Closing

        If PL_hover = 0 Then
            PL_allowToclose = True
        Else

        End If
    End Sub
    Private Sub ContextMenuStrip3_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip3.Closing
        If SM_hover = 0 Then
            SM_allowToclose = True
        Else

        End If
    End Sub
    ''' <summary>
    ''' With permission, AutoClose is restored and the video drop-down is closed. Without it, the
    ''' drop-downs stay open with AutoClose still off until a later close grants permission.
    ''' </summary>
    Private Sub ContextMenuStrip1_Closed(sender As Object, e As ToolStripDropDownClosedEventArgs) Handles ContextMenuStrip1.Closed


        If VD_allowToclose = True Then
            ToolStripButton3.DropDown.AutoClose = True
            VideoPlayerToolStripMenuItem.DropDown.Close()
            VideoPlayerToolStripMenuItem.DropDown.AutoClose = True
            ContextMenuStrip1.Close()
            ' The top drop-down stays open while the mouse is over it. hover is 1 only between
            ' its MouseHover and MouseLeave.
            If hover <> 1 Then
                ToolStripButton3.DropDown.Close()
                hover = 0
            End If

        Else

        End If
        ' The flag is reset whichever branch ran, so each open starts without permission. Focus
        ' then returns to the form.
        VD_allowToclose = False
        Me.Focus()
    End Sub

    Private Sub ContextMenuStrip2_Closed(sender As Object, e As ToolStripDropDownClosedEventArgs) Handles ContextMenuStrip2.Closed


        If PL_allowToclose = True Then
            ToolStripButton3.DropDown.AutoClose = True
            BackgroundAudioToolStripMenuItem.DropDown.Close()
            BackgroundAudioToolStripMenuItem.DropDown.AutoClose = True
            ContextMenuStrip2.Close()
            If hover <> 1 Then
                ToolStripButton3.DropDown.Close()
                hover = 0
            End If
        Else

        End If
        PL_allowToclose = False
        Me.Focus()
    End Sub
    Private Sub ContextMenuStrip3_Closed(sender As System.Object, e As System.Windows.Forms.ToolStripDropDownClosedEventArgs) Handles ContextMenuStrip3.Closed


        If SM_allowToclose = True Then
            ToolStripButton3.DropDown.AutoClose = True
            SheetMusicLibraryToolStripMenuItem.DropDown.Close()
            SheetMusicLibraryToolStripMenuItem.DropDown.AutoClose = True
            ContextMenuStrip3.Close()
            If hover <> 1 Then
                ToolStripButton3.DropDown.Close()
                hover = 0
            End If
        Else

        End If
        SM_allowToclose = False
        Me.Focus()
    End Sub
    ''' <summary>
    ''' Tracks the pointer over the top drop-down for the Closed handlers; 1 is set on hover and 0
    ''' on leave.
    ''' </summary>
    Private Sub _ToolStripButton3DropDown_MouseHover(sender As Object, e As EventArgs)
        hover = 1
    End Sub
    Private Sub _ToolStripButton3DropDown_MouseLeave(sender As Object, e As EventArgs)
        hover = 0
    End Sub
    ''' <summary>
    ''' A 1 here makes ContextMenuStrip1_Closing withhold close permission.
    ''' </summary>
    Private Sub _picbox_MouseHoverVideoFiles(sender As Object, e As EventArgs)
        VD_hover = 1

    End Sub


    Private Sub _picbox_MouseHoverAudioFiles(sender As Object, e As EventArgs)
        PL_hover = 1

    End Sub
    Private Sub _picbox_MouseHoverSheetMusicFiles(sender As Object, e As EventArgs)
        SM_hover = 1

    End Sub

    ''' <summary>
    ''' Records the screen band of the tile just left, for ContextMenuStrip1_Leave to test against.
    ''' </summary>
    Private Sub _picbox_MouseLeaveVideoFiles(sender As Object, e As EventArgs)
        Dim x As Integer = Cursor.Position.X

        Dim y As Integer = Cursor.Position.Y

        ' This call is late-bound because sender is Object. PointToScreen and height are resolved
        ' at run time, and a sender without them throws MissingMemberException. The point is the
        ' tile's own client origin, so CheckPoint is the tile's top left on screen.
        Dim CheckPoint As Point = sender.pointtoscreen(New Point(0, 0))
        Dim CheckX As Integer = CheckPoint.X
        Dim CheckY As Integer = CheckPoint.Y

        VDcheckTop = CheckY
        ' For a tile whose top is at screen y 300 and 200 high, the band is 300 to 495, so its
        ' bottom 5 pixels count as outside.
        VDcheckBottom = (CheckY + sender.height) - 5

        CMS1_opened = False

        ' Clearing the flag lets a following Closing grant close permission.
        VD_hover = 0

    End Sub

    ''' <summary>
    ''' Audio counterpart: it fills PLcheckTop and PLcheckBottom, clears CMS2_opened and PL_hover.
    ''' </summary>
    Private Sub _picbox_MouseLeaveAudioFiles(sender As Object, e As EventArgs)
        Dim x As Integer = Cursor.Position.X

        Dim y As Integer = Cursor.Position.Y

        Dim CheckPoint As Point = sender.pointtoscreen(New Point(0, 0))
        Dim CheckX As Integer = CheckPoint.X
        Dim CheckY As Integer = CheckPoint.Y

        PLcheckTop = CheckY
        PLcheckBottom = (CheckY + sender.height) - 5

        CMS2_opened = False

        PL_hover = 0
    End Sub

#End Region

End Class
