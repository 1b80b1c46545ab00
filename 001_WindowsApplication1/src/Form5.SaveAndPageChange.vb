' Builds three dropdown panels for the sheet-music, audio and video menus, and saves the
' sheet-music, playlist and video collections to XML files in the user's Documents folder. It also
' moves between pages and switches the page-change option between Mouse, User and Automatic. Each
' panel is a picture-box header holding a white label, plus a goldenrod scrolling panel holding a
' placeholder picture box named "NotActive". These are wrapped in ToolStripControlHost items so
' they appear inside the menu dropdowns. The three Save menu handlers share one routine that
' writes every non-empty collection, then close their dropdown and focus Form3. Choosing User or
' Automatic moves the cursor onto the mode button and starts a one-shot timer, which fades the
' form and hides the cursor.
Imports System.IO

Partial Public Class Form5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The panel takes its width from _PlayerF5.Width, so _PlayerF5 must already exist when this
    ''' runs. The header host is added to the dropdown before the panel host, so the title appears
    ''' above the panel.
    ''' </summary>
    Private Sub _newPanelF5()
        _PanelF5 = New Panel
        _PanelF5.Size = New Point(_PlayerF5.Width, 200)
        _PanelF5.BackColor = Color.Goldenrod
        _PanelF5.AutoScroll = True

        _PicBoxF5 = New PictureBox
        _PicBoxF5.Location = New Point(0, 0)
        _PicBoxF5.Size = New Point(163, 20)

        _LabelF5 = New Label
        ' The label is a child of the header picture box at the same origin and size, so its
        ' transparent background shows the picture box behind the centred text.
        _PicBoxF5.Controls.Add(_LabelF5)
        _LabelF5.Location = New Point(0, 0)
        _LabelF5.Size = New Point(163, 20)
        _LabelF5.BackColor = Color.Transparent
        _LabelF5.Font = New Drawing.Font("Microsoft Sans Serif", 9.5, FontStyle.Bold)
        _LabelF5.ForeColor = Color.White
        _LabelF5.TextAlign = ContentAlignment.MiddleCenter
        _LabelF5.Text = "*   Work Shop  *"

        _OpenSMpbox = New PictureBox
        ' The Name property is used as a state marker rather than an identifier, and the
        ' placeholder starts as "NotActive".
        _OpenSMpbox.Name = "NotActive"
        _PanelF5.Controls.Add(_OpenSMpbox)
        _OpenSMpbox.Location = New Point(0, 0)
        _OpenSMpbox.Size = New Point(163, 200)
        _OpenSMpbox.BorderStyle = BorderStyle.Fixed3D
        ' Makes sure the shared public images folder exists before the empty sheet-music image is
        ' shown.
        If Not Directory.Exists("C:\users\public\Mazurka Public\Images\Images\") Then
            My.Computer.FileSystem.CreateDirectory("C:\users\public\Mazurka Public\Images\Images\")

        End If
        _OpenSMpbox.SizeMode = PictureBoxSizeMode.StretchImage
        _OpenSMpbox.Image = My.Resources.SheetMusicEmpty

        Dim mi6 As New ToolStripControlHost(_PanelF5)
        Dim mi7 As New ToolStripControlHost(_PicBoxF5)

        ' With AutoSize off, the host keeps the panel's own 200-pixel height instead of being
        ' resized by the dropdown.
        mi6.AutoSize = False

        ' Layout is suspended while both items are added, so the strip is laid out once on
        ' ResumeLayout.
        ToolStrip1.SuspendLayout()
        SheetMusicLibraryToolStripMenuItem.DropDownItems.Add(mi7)
        SheetMusicLibraryToolStripMenuItem.DropDownItems.Add(mi6)
        ToolStrip1.ResumeLayout()


    End Sub
    ''' <summary>
    ''' Builds the audio dropdown the same way, but at a fixed 163 by 200 size, and also hosts
    ''' _PlayerF5 beneath the panel.
    ''' </summary>
    Private Sub _newPanelF6()
        _PanelF6 = New Panel
        _PanelF6.AutoSize = False
        _PanelF6.Size = New Point(163, 200)
        _PanelF6.BackColor = Color.Goldenrod
        _PanelF6.AutoScroll = True

        _PicBoxF6 = New PictureBox
        _PicBoxF6.Location = New Point(0, 0)
        _PicBoxF6.Size = New Point(163, 20)

        _LabelF6 = New Label
        _PicBoxF6.Controls.Add(_LabelF6)
        _LabelF6.Location = New Point(0, 0)
        _LabelF6.Size = New Point(163, 20)
        _LabelF6.BackColor = Color.Transparent
        _LabelF6.Font = New Drawing.Font("Microsoft Sans Serif", 9.5, FontStyle.Bold)
        _LabelF6.ForeColor = Color.White
        _LabelF6.TextAlign = ContentAlignment.MiddleCenter
        _LabelF6.Text = "*  Audio Collection  *"

        _OpenMUpbox = New PictureBox
        _OpenMUpbox.Name = "NotActive"
        _PanelF6.Controls.Add(_OpenMUpbox)
        _OpenMUpbox.Location = New Point(0, 0)
        _OpenMUpbox.Size = New Point(163, 200)
        _OpenMUpbox.BorderStyle = BorderStyle.Fixed3D
        If Not Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\WorkShop\") Then
            My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\WorkShop\")
        End If
        ' When myPlayList.xml already exists, nothing is set here, so the placeholder keeps its
        ' "NotActive" name and gets no image. The empty-list image is shown only when no saved
        ' playlist is found.
        If File.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\WorkShop\myPlayList.xml") Then

        Else
            _OpenMUpbox.Name = "NotActive"
            _OpenMUpbox.Image = My.Resources.AudioEmptylist_image
            _OpenMUpbox.SizeMode = PictureBoxSizeMode.StretchImage
        End If

        Dim mi7 As New ToolStripControlHost(_PanelF6)
        Dim mi8 As New ToolStripControlHost(_PicBoxF6)
        ' The player control is hosted as a third item, so the order in the audio dropdown is
        ' header, panel, then player.
        Dim mi9 As New ToolStripControlHost(_PlayerF5)
        mi7.AutoSize = False
        ToolStrip1.SuspendLayout()
        BackgroundAudioToolStripMenuItem.DropDownItems.Add(mi8)
        BackgroundAudioToolStripMenuItem.DropDownItems.Add(mi7)
        BackgroundAudioToolStripMenuItem.DropDownItems.Add(mi9)


        ToolStrip1.ResumeLayout()

    End Sub
    ''' <summary>
    ''' Builds the video dropdown in the same shape as the audio one, checking myVideolist.xml to
    ''' decide whether to show the empty-video image. It has no player item.
    ''' </summary>
    Private Sub _newPanelF7()

        _PanelF7 = New Panel
        _PanelF7.AutoSize = False
        _PanelF7.Size = New Point(163, 200)
        _PanelF7.Location = New Point(0, 0)
        _PanelF7.BackColor = Color.Goldenrod
        _PanelF7.AutoScroll = True

        _PicBoxF7 = New PictureBox
        _PicBoxF7.Location = New Point(0, 0)
        _PicBoxF7.Size = New Point(163, 20)

        _LabelF7 = New Label
        _PicBoxF7.Controls.Add(_LabelF7)
        _LabelF7.Location = New Point(0, 0)
        _LabelF7.Size = New Point(163, 20)
        _LabelF7.BackColor = Color.Transparent
        _LabelF7.Font = New Drawing.Font("Microsoft Sans Serif", 9.5, FontStyle.Bold)
        _LabelF7.ForeColor = Color.White
        _LabelF7.TextAlign = ContentAlignment.MiddleCenter
        _LabelF7.Text = "*  Video Collection  *"


        _OpenVDpbox = New PictureBox
        _OpenVDpbox.Name = "NotActive"
        _PanelF7.Controls.Add(_OpenVDpbox)
        _OpenVDpbox.Location = New Point(0, 0)
        _OpenVDpbox.Size = New Point(163, 200)
        _OpenVDpbox.BorderStyle = BorderStyle.Fixed3D

        ' The WorkShop folder is created here as well as in the save routine, so whichever method
        ' runs first ensures the folder exists.
        If Not Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\WorkShop\") Then
            My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\WorkShop\")
        End If


        If File.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\WorkShop\myVideolist.xml") Then

        Else
            _OpenVDpbox.Name = "NotActive"
            _OpenVDpbox.Image = My.Resources.VideoEmpty
            _OpenVDpbox.SizeMode = PictureBoxSizeMode.StretchImage

        End If


        Dim mi7 As New ToolStripControlHost(_PanelF7)
        Dim mi8 As New ToolStripControlHost(_PicBoxF7)

        mi7.AutoSize = False
        ToolStrip1.SuspendLayout()
        VideoPlayerToolStripMenuItem.DropDownItems.Add(mi8)
        VideoPlayerToolStripMenuItem.DropDownItems.Add(mi7)
        ToolStrip1.ResumeLayout()


    End Sub
    ''' <summary>
    ''' The three Save handlers differ only in which dropdown they close. Each saves every
    ''' collection, not just the one whose menu was used.
    ''' </summary>
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        _SavingContextMenuStrip()
        Me.ToolStripButton3.DropDown.Close()
        ' After the explicit Close, AutoClose is set back to True so the dropdown again closes on
        ' its own when the user clicks elsewhere.
        ToolStripButton3.DropDown.AutoClose = True
        Me.VideoPlayerToolStripMenuItem.DropDown.Close()
        VideoPlayerToolStripMenuItem.DropDown.AutoClose = True


        ' Focus is handed back to Form3 once the menus are closed.
        Form3.Focus()


    End Sub
    Private Sub SaveToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem1.Click
        _SavingContextMenuStrip()
        Me.ToolStripButton3.DropDown.Close()
        ToolStripButton3.DropDown.AutoClose = True
        Me.BackgroundAudioToolStripMenuItem.DropDown.Close()
        BackgroundAudioToolStripMenuItem.DropDown.AutoClose = True


        Form3.Focus()

    End Sub
    Private Sub SaveToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem2.Click
        _SavingContextMenuStrip()
        Me.ToolStripButton3.DropDown.Close()
        ToolStripButton3.DropDown.AutoClose = True
        Me.SheetMusicLibraryToolStripMenuItem.DropDown.Close()
        SheetMusicLibraryToolStripMenuItem.DropDown.AutoClose = True


        Form3.Focus()
    End Sub
    ''' <summary>
    ''' Writes up to three XML files, one per collection, and skips any collection that is empty. A
    ''' skipped collection leaves its existing file on disk as it was. For example, two sheet-music
    ''' entries give a WorkShop root holding two Composition elements, each with Composer, Title and
    ''' Path children.
    ''' </summary>
    Private Sub _SavingContextMenuStrip()
        If SM_composer.Count > 0 Then
            _SheetMusicXml = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            _SheetMusicXml.Add(New XElement("WorkShop", ""))
            ' Index a is read from SM_composer, SM_title and SM_path together, so the three lists
            ' must stay aligned and at least as long as SM_composer.
            For a As Integer = 0 To SM_composer.Count - 1
                artist = SM_composer.Item(a)
                title = SM_title.Item(a)
                pathtofile = SM_path.Item(a)
                ' The single root element is looked up again on each pass; ElementAtOrDefault(0)
                ' returns the WorkShop element added above.
                Dim _XEle As XElement = _SheetMusicXml.Elements("WorkShop").ElementAtOrDefault(0)
                _XEle.Add(New XElement("Composition", _
                New XElement("Composer", artist), _
                New XElement("Title", title), _
                New XElement("Path", pathtofile)))


            Next
            If Not Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\WorkShop\") Then
                My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\WorkShop\")
            End If
            ' Any existing file is removed before the fresh document is saved under the same name.
            If File.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\WorkShop\myWorkShop.xml") Then
                File.Delete(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\WorkShop\myWorkShop.xml")
            End If
            _SheetMusicXml.Save(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\WorkShop\myWorkShop.xml")
        End If
        ' The guard tests PL_path, but the loop runs PL_album.Count times. PL_album therefore sets
        ' the number of entries written, and the artist, title and path lists must have at least
        ' that many items.
        If PL_path.Count > 0 Then
            _MusicFileXml = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            _MusicFileXml.Add(New XElement("Playlist", ""))
            For n As Integer = 0 To PL_album.Count - 1
                AlbumLabel = PL_album.Item(n)
                ArtistLabel = PL_artist.Item(n)
                TitleLabel = PL_title.Item(n)
                PLpathtag = PL_path.Item(n)
                Dim _XEle As XElement = _MusicFileXml.Elements("Playlist").ElementAtOrDefault(0)
                _XEle.Add(New XElement("Composition", _
                New XElement("Album", AlbumLabel), _
                New XElement("Artist", ArtistLabel), _
                New XElement("Title", TitleLabel), _
                New XElement("Path", PLpathtag)))


            Next
            If Not Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\WorkShop\") Then
                My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\WorkShop\")
            End If
            ' Written as myPlaylist.xml; the audio panel looks for myPlayList.xml. The two names
            ' differ only in letter case.
            If File.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\WorkShop\myPlaylist.xml") Then
                File.Delete(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\WorkShop\myPlaylist.xml")
            End If
            _MusicFileXml.Save(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\WorkShop\myPlaylist.xml")

        End If
        ' Uses the same pattern for videos: the guard is on VD_path, the loop length is
        ' VD_album.Count, and the root element is Videolist.
        If VD_path.Count > 0 Then
            _VideoFileXml = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            _VideoFileXml.Add(New XElement("Videolist", ""))
            For n As Integer = 0 To VD_album.Count - 1
                AlbumVD = VD_album.Item(n)
                ArtistVD = VD_artist.Item(n)
                TitleVD = VD_title.Item(n)
                VDpathtag = VD_path.Item(n)
                Dim _XEle As XElement = _VideoFileXml.Elements("Videolist").ElementAtOrDefault(0)
                _XEle.Add(New XElement("Composition", _
                New XElement("Album", AlbumVD), _
                New XElement("Artist", ArtistVD), _
                New XElement("Title", TitleVD), _
                New XElement("Path", VDpathtag)))


            Next
            If Not Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\WorkShop\") Then
                My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\WorkShop\")
            End If
            If File.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\WorkShop\myVideolist.xml") Then
                File.Delete(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\WorkShop\myVideolist.xml")
            End If
            _VideoFileXml.Save(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\WorkShop\myVideolist.xml")

        End If
        ' Both flags are cleared even when every collection was empty and no file was written.
        _whatselected = ""
        _NeedToSave = False
    End Sub
    ''' <summary>
    ''' Whichever page style is checked on Form1, control ends in Form1._PreviousPage.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click

        If Form1.BookStyleToolStripMenuItem1.CheckState = CheckState.Checked Then

        ElseIf Form1.FadingStyleToolStripMenuItem1.CheckState = CheckState.Checked Then

        ElseIf Form1.DoubleTabsStyleToolStripMenuItem1.CheckState = CheckState.Checked Then

        ElseIf Form1.AutoScrollToolStripMenuItem1.CheckState = CheckState.Checked Then

        ElseIf Form1.SingleTabsStyleToolStripMenuItem1.CheckState = CheckState.Checked Then

        End If
        Form1._PreviousPage()
    End Sub
    ''' <summary>
    ''' Likewise, every style path ends in Form1._NextPage.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click

        If Form1.BookStyleToolStripMenuItem1.CheckState = CheckState.Checked Then

        ElseIf Form1.FadingStyleToolStripMenuItem1.CheckState = CheckState.Checked Then

        ElseIf Form1.DoubleTabsStyleToolStripMenuItem1.CheckState = CheckState.Checked Then

        ElseIf Form1.AutoScrollToolStripMenuItem1.CheckState = CheckState.Checked Then

        ElseIf Form1.SingleTabsStyleToolStripMenuItem1.CheckState = CheckState.Checked Then

        End If
        Form1._NextPage()
    End Sub
    Private Sub MouseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MouseToolStripMenuItem.Click
        ' If Mouse is already the active option, this only restores the check mark and returns,
        ' leaving the button and the timer untouched.
        If ToolStripButton10.Text = "M" Then MouseToolStripMenuItem.Checked = True : Exit Sub
        MouseToolStripMenuItem.Checked = True
        ToolStripButton10.Text = "M"
        ToolStripButton10.Image = My.Resources.Mouse_icon
        ToolStripButton10.ToolTipText = "Mouse Option Selected"
        UserToolStripMenuItem.Checked = False
        AutomaticToolStripMenuItem.Checked = False
    End Sub
    ''' <summary>
    ''' Switches to the User option. It is refused with a message when Auto Scroll, Book or Fading
    ''' style is checked and the next-page button is disabled, meaning the last page is showing.
    ''' </summary>
    Private Sub UserToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles UserToolStripMenuItem.Click
        If ToolStripButton10.Text = "U" Then Exit Sub
        If AutoScrollToolStripMenuItem.Checked = True AndAlso ToolStripButton5.Enabled = False Then
            MsgBox("   Auto Scroll Mode cannot be activated, because you are on the last page of the current composition. Select any of the previous pages and try again.", MsgBoxStyle.Exclamation, "Page Change Option...")
            Exit Sub
        ElseIf BookStyleToolStripMenuItem.Checked = True AndAlso ToolStripButton5.Enabled = False Then
            MsgBox("   Book Style Mode cannot be activated, because you are on the last page of the current composition. Select any of the previous pages and try again.", MsgBoxStyle.Exclamation, "Page Change Option...")
            Exit Sub
        ElseIf FadingStyleToolStripMenuItem.Checked = True AndAlso ToolStripButton5.Enabled = False Then
            MsgBox("   Fading Style Mode cannot be activated, because you are on the last page of the current composition. Select any of the previous pages and try again.", MsgBoxStyle.Exclamation, "Page Change Option...")
            Exit Sub
        ElseIf SingleTabsModeToolStripMenuItem.CheckState = CheckState.Checked OrElse DoubleTabsModeToolStripMenuItem.CheckState = CheckState.Checked Then

        Else
            ToolStripButton5.Enabled = False
            ToolStripButton4.Enabled = False
        End If

        MouseToolStripMenuItem.CheckState = CheckState.Unchecked
        UserToolStripMenuItem.CheckState = CheckState.Checked
        AutomaticToolStripMenuItem.CheckState = CheckState.Unchecked

        ToolStripButton10.Text = "U"
        ToolStripButton10.Image = My.Resources.User_Musician_icon
        ToolStripButton10.ToolTipText = "User Option Selected"

        ' Moves the pointer to 25,10 inside the mode button; for a button whose bounds start at
        ' 300,0, that is client point 325,10, converted to screen coordinates.
        System.Windows.Forms.Cursor.Position = Me.PointToScreen(New Point(ToolStripButton10.Bounds.X + 25, ToolStripButton10.Bounds.Y + 10))

        ' Starts a one-second countdown; Timer3_Tick then fades the form and hides the cursor.
        Timer3.Interval = 1000
        Timer3.Enabled = True
    End Sub
    ''' <summary>
    ''' Switches to Automatic mode. Unlike the User option, it has no last-page check and leaves the
    ''' page buttons' enabled state unchanged.
    ''' </summary>
    Private Sub AutomaticToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AutomaticToolStripMenuItem.Click
        If ToolStripButton10.Text = "A" Then AutomaticToolStripMenuItem.Checked = True : Exit Sub
        MouseToolStripMenuItem.Checked = False
        UserToolStripMenuItem.Checked = False
        AutomaticToolStripMenuItem.Checked = True

        ToolStripButton10.Text = "A"
        ToolStripButton10.Image = My.Resources.AutoMode_icon
        ToolStripButton10.ToolTipText = "AutoMode Option Selected"
        System.Windows.Forms.Cursor.Position = Me.PointToScreen(New Point(ToolStripButton10.Bounds.X + 25, ToolStripButton10.Bounds.Y + 10))
        Timer3.Interval = 1000
        Timer3.Enabled = True


    End Sub
    ''' <summary>
    ''' Fires once: the timer disables itself, drops the form to 5 percent opacity, hides the cursor
    ''' and tells Form3. WinForms counts Cursor.Hide calls, so each one needs a matching Cursor.Show
    ''' before the cursor reappears.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Me.Opacity = 0.05
        Timer3.Enabled = False
        System.Windows.Forms.Cursor.Hide()
        Form3._NoteCursorHidden()
    End Sub
End Class
