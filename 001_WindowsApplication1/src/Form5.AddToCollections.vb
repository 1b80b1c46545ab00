' Adds audio, video and sheet music files chosen by the user to Form5's collections, keeping
' parallel path and caption lists, a row in one of Form3's grids and a picture tile in a scrolling
' panel in step. Audio goes in two stages: the menu handler loads the file muted into _PlayerF7
' and starts Timer4, and the tick reads the file's tags, appends to the PL_ lists, builds the tile
' with _BackgroundMusic and adds the grid row. The tick handles video the same way through the VD_
' lists and _LoadVideo, choosing the branch from whatLoading. Sheet music is added in one step,
' its composer taken from the folder below SheetMLibrary in the chosen path. Each tile method
' reads shared form fields, so those fields must be set before it runs.
Imports System.Drawing.Text

Partial Public Class Form5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Same value as the middle-button-down flag of the Win32 mouse_event call.
    ''' </summary>
    Public Const MOUSEEVENTF_MIDDLEDOWN As Integer = &H20

    ''' <summary>
    ''' Scrolled horizontally when a chosen sheet music path is already in SM_path.
    ''' </summary>
    Public WithEvents _PanelF5 As System.Windows.Forms.Panel
    ''' <summary>
    ''' _BackgroundMusic adds a tile here for each audio file appended in Timer4_Tick.
    ''' </summary>
    Public WithEvents _PanelF6 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Its image is swapped to the audio list picture and its tooltip replaced whenever an audio
    ''' tile is added.
    ''' </summary>
    Public WithEvents _OpenMUpbox As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' _LoadVideo adds each video tile here, 163 pixels to the right of the previous one.
    ''' </summary>
    Public WithEvents _PanelF7 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Swapped to the VideoEmpty picture and given a new tooltip on each video add.
    ''' </summary>
    Public WithEvents _OpenVDpbox As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Builds one 163 by 200 video tile from the VideoBack picture with AlbumVD, ArtistVD and
    ''' TitleVD drawn on it, and appends it to _PanelF7; Timer4_Tick must set those fields and
    ''' VDpathtag first.
    ''' </summary>
    Private Sub _LoadVideo()
        ' Child locations in a scrolled panel are taken relative to the visible area, so scrolling
        ' back to the origin first makes the x offset below absolute.
        Me._PanelF7.AutoScrollPosition = New Drawing.Point(0, 0)
        If System.IO.Directory.Exists("C:\users\public\Mazurka Public\Images\Images\") = False Then
            My.Computer.FileSystem.CreateDirectory("C:\users\public\Mazurka Public\Images\Images\")
        End If
        Dim PBox As New PictureBox
        ' The number of controls already in the panel sets both name and position: with 2 present
        ' the new tile is named Real_3 and placed at x = 3 * 163 - 163 = 326.
        Dim cpcount As Integer = Me._PanelF7.Controls.Count
        PBox.Name = "Real_" & cpcount + 1 'for future picturebox processing
        Me._PanelF7.Controls.Add(PBox)
        PBox.BorderStyle = BorderStyle.Fixed3D
        PBox.Location = New Drawing.Point((cpcount + 1) * 163 - 163, 0)
        PBox.Size = New Drawing.Point(163, 200)
        ' The panel is reset to one tile wide on every add, 17 pixels taller than a tile, so the
        ' other tiles lie beyond its right edge.
        Me._PanelF7.Size = New Drawing.Point(163, 217)
        Me._OpenVDpbox.Image = My.Resources.VideoEmpty
        Me._OpenVDpbox.SizeMode = PictureBoxSizeMode.StretchImage
        PBox.Image = My.Resources.VideoBack
        PBox.SizeMode = PictureBoxSizeMode.StretchImage
        ' The tile keeps the video's path in Tag.
        PBox.Tag = VDpathtag
        PBox.ContextMenuStrip = Me.ContextMenuStrip1
        ' Each caption is drawn twice, first in black and then in the light colour shifted right
        ' and down, which gives a drop shadow: two pixels for album and artist, one for the title.
        Dim SBC1 As SolidBrush = New SolidBrush(Drawing.Color.Black)
        Dim SBC2 As SolidBrush = New SolidBrush(Drawing.Color.Wheat)
        Dim FT1 As Drawing.Font = New Drawing.Font("Times New Roman", 12.5! + _
                                                        0, Drawing.FontStyle.Regular)
        Dim Rect1 As Drawing.Rectangle = New Drawing.Rectangle(0, 30, 155, 70)
        ' &H20 is 32, two below Rect1's top of 30, matching the two-pixel x shift.
        Dim Rect2 As Drawing.Rectangle = New Drawing.Rectangle(2, &H20, 157, 72)
        Dim SF1 As Drawing.StringFormat = New Drawing.StringFormat
        Dim lab As String = AlbumVD
        SF1.Alignment = StringAlignment.Center
        SF1.LineAlignment = StringAlignment.Near
        ' Bitmap(image, 163, 200) makes a new bitmap scaled to the tile size, so the text is drawn
        ' on a copy and not on the resource image.
        Dim cp As New Bitmap(PBox.Image, 163, 200)
        Using g As Graphics = Graphics.FromImage(cp)
            g.TextRenderingHint = TextRenderingHint.SingleBitPerPixelGridFit
            ' Album caption: 12.5 point, 30 pixels down, centred horizontally within a
            ' 155-pixel-wide box.
            g.DrawString(lab, FT1, SBC1, Rect1, SF1)
            g.DrawString(lab, FT1, SBC2, Rect2, SF1)
        End Using
        PBox.Image = cp
        Dim SBC3 As SolidBrush = New SolidBrush(Drawing.Color.Black)
        Dim SBC4 As SolidBrush = New SolidBrush(Drawing.Color.Wheat)
        Dim FT2 As Drawing.Font = New Drawing.Font("Times New Roman", 18.0! + 0, Drawing.FontStyle.Bold)
        Dim Rect3 As Drawing.Rectangle = New Drawing.Rectangle(0, 80, 155, 70)
        Dim Rect4 As Drawing.Rectangle = New Drawing.Rectangle(2, 82, 157, 72)
        Dim SF2 As Drawing.StringFormat = New Drawing.StringFormat
        Dim lab2 As String = ArtistVD
        SF2.Alignment = StringAlignment.Center
        SF2.LineAlignment = StringAlignment.Near
        ' A copy of the first captioned bitmap, so the album text carries into this layer.
        Dim cp2 As New Bitmap(PBox.Image, 163, 200)
        Using g As Graphics = Graphics.FromImage(cp2)
            g.TextRenderingHint = TextRenderingHint.SingleBitPerPixelGridFit
            g.DrawString(lab2, FT2, SBC3, Rect3, SF2)
            g.DrawString(lab2, FT2, SBC4, Rect4, SF2)
        End Using
        PBox.Image = cp2
        ' cp can be released only now, after PBox.Image points to cp2.
        cp.Dispose()
        Dim SBC5 As SolidBrush = New SolidBrush(Drawing.Color.Black)
        Dim SBC6 As SolidBrush = New SolidBrush(Drawing.Color.Wheat)
        Dim FT3 As Drawing.Font = New Drawing.Font("Times New Roman", 10.0! + _
                                                                    0, Drawing.FontStyle.Bold)
        Dim Rect5 As Drawing.Rectangle = New Drawing.Rectangle(0, 140, 155, _
                                                70)
        Dim Rect6 As Drawing.Rectangle = New Drawing.Rectangle(1, 141, 151, _
                                                71)
        Dim SF3 As Drawing.StringFormat = New Drawing.StringFormat
        Dim lab3 As String = TitleVD
        SF3.Alignment = StringAlignment.Center
        SF3.LineAlignment = StringAlignment.Near
        ' Third layer: a copy of cp2 with the title added; cp3 stays as the tile image and is not
        ' disposed here.
        Dim cp3 As New Bitmap(PBox.Image, 163, 200)
        Using g As Graphics = Graphics.FromImage(cp3)
            g.TextRenderingHint = TextRenderingHint.SingleBitPerPixelGridFit
            g.DrawString(lab3, FT3, SBC5, Rect5, SF3)
            g.DrawString(lab3, FT3, SBC6, Rect6, SF3)
        End Using
        PBox.Image = cp3
        ' Each copy is released once the next one is shown, and the drawing tools once all are drawn.
        For Each used As IDisposable In New IDisposable() {cp2, SBC1, SBC2, SBC3, SBC4, SBC5, SBC6, FT1, FT2, FT3, SF1, SF2, SF3}
            used.Dispose()
        Next
        ' Handlers are attached per tile at creation, so every tile built here responds to double
        ' click, hover, leave and mouse down.
        AddHandler PBox.DoubleClick, AddressOf _picbox_DoubleClickVideoFiles
        AddHandler PBox.MouseHover, AddressOf _picbox_MouseHoverVideoFiles
        AddHandler PBox.MouseLeave, AddressOf _picbox_MouseLeaveVideoFiles
        AddHandler PBox.MouseDown, AddressOf _picbox_MouseDownVideoFiles
        ' A new ToolTip replaces tooltip1 on each call, and only PBox is registered on this
        ' instance.
        Me.tooltip1 = New ToolTip()
        Me.tooltip1.SetToolTip(PBox, "Double Click to Load")
        PBox.Cursor = Cursors.Hand
    End Sub



    ''' <summary>
    ''' Lets the user pick one audio file, rejects it if its path is already in PL_path, and
    ''' otherwise opens it muted in _PlayerF7 so Timer4_Tick can read its tags 1.5 seconds later.
    ''' </summary>
    Private Sub BackgroundAudioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackgroundAudioToolStripMenuItem.Click
        ' The workshop audio folder is created if absent, because the dialog opens in it.
        If System.IO.Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & _
                       "\Mazurka\User\WorkShop\Audios\") = False Then
            My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & _
                                                       "\Mazurka\User\WorkShop\Audios\")
        End If
        ' Form1's dialog is used by both menu handlers here, so every property that matters is set
        ' again before showing it.
        With Form1.OpenFileDialog1
            .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments & _
                "\Mazurka\User\WorkShop\Audios\"
            .Multiselect = False
            .Title = "My Music Library..."
            .FileName = ""
            .Filter = "WMA Files(*.wma)|*.wma|MIDI Files(*.mid)|*.mid|MP3 Files(*.mp3)|*.mp3|WAV Files(*.wav)|*.wav|All Files(*.*)|*.*"
        End With
        If Form1.OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim i As Integer
            file_music = Form1.OpenFileDialog1.FileName
            ' The full path string is compared with each stored path; on a match at index 2 the
            ' audio panel scrolls to x = (2 + 1) * 163 = 489 and nothing is added.
            For i = 0 To PL_path.Count - 1
                If file_music = PL_path(i) Then
                    Me._PanelF6.AutoScrollPosition = New Point((i + 1) * 163, 0)
                    MsgBox("    The selected audio file is already a member of the { Current Music Collection } and cannot be added again.", _
                    MsgBoxStyle.Information, "Add to Playlist...")
                    Exit Sub
                End If
            Next
            ' whatLoading selects the Audio branch in Timer4_Tick; muting means opening the file
            ' to read its tags makes no sound.
            whatLoading = "Audio"
            Me._PlayerF7.URL = file_music
            Me._PlayerF7.settings.mute = True
            ' The tags are read on the next tick, 1500 ms later, not right after the URL is set.
            Me.Timer4.Interval = 1500
            Me.Timer4.Enabled = True
        Else
        End If
        ' Reached after a cancel or a completed add; the duplicate path leaves before it.
        Me.Focus()
    End Sub

    ''' <summary>
    ''' Both branches disable Timer4, so the tags are read once for each file a menu handler loads.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        If whatLoading = "Audio" Then
            ' Audio tiles always show "Album" as their album caption; only artist and title come
            ' from the file's tags.
            AlbumLabel = "Album"
            ArtistLabel = Me._PlayerF7.currentMedia.getItemInfo("AlbumArtist")
            ' Empty tags fall back: a missing artist shows "Artist Unavailable" and a missing
            ' title shows the file name without extension, e.g. C:\a\Song.mp3 gives Song.
            If ArtistLabel = "" Then
                ArtistLabel = "Artist Unavailable"
            End If
            TitleLabel = Me._PlayerF7.currentMedia.getItemInfo("Title")
            If TitleLabel = "" Then
                TitleLabel = System.IO.Path.GetFileNameWithoutExtension(file_music)
            End If
            ' These fields must be set before _BackgroundMusic, which reads AlbumLabel,
            ' ArtistLabel, TitleLabel and PLpathtag to caption and tag the tile.
            PLpathtag = file_music
            ' Inserting at Count appends, keeping the four PL_ lists index-aligned: entry i of
            ' each describes the same file.
            PL_album.Insert(PL_album.Count, AlbumLabel)
            PL_artist.Insert(PL_artist.Count, ArtistLabel)
            PL_title.Insert(PL_title.Count, TitleLabel)
            PL_path.Insert(PL_path.Count, PLpathtag)
            _BackgroundMusic()
            Me.tooltip1 = New ToolTip()
            Me.tooltip1.SetToolTip(_OpenMUpbox, "Scroll Right to View Audio Collection")
            _NeedToSave = True
            Me.Timer4.Enabled = False
            ' The player's playlist is cleared once the tags are copied.
            Me._PlayerF7.currentPlaylist.clear()
            ' j equals the new entry's list index, so Rows(j) is the row just added only while
            ' DataGridView2 holds exactly one row per PL_ entry.
            Dim j As Integer = PL_album.Count - 1
            Form3.DataGridView2.Rows.Add()
            ' Column 0 is left blank; columns 1 to 4 hold album, artist, title and path.
            Form3.DataGridView2.Rows(j).Cells(0).Value = ""
            Form3.DataGridView2.Rows(j).Cells(1).Value = PL_album(j).ToString
            Form3.DataGridView2.Rows(j).Cells(2).Value = PL_artist(j).ToString
            Form3.DataGridView2.Rows(j).Cells(3).Value = PL_title(j).ToString
            Form3.DataGridView2.Rows(j).Cells(4).Value = PL_path(j).ToString

            ' Cleared so the stale value no longer selects a branch.
            whatLoading = ""
        ElseIf whatLoading = "Video" Then
            ' A video is read as an audio file is, into the VD_ lists, a video tile and a row of
            ' Form3.DataGridView3 (cells 0..4 = "", album, artist, title, path).
            AlbumVD = "Album"
            ArtistVD = Me._PlayerF7.currentMedia.getItemInfo("AlbumArtist")
            If ArtistVD = "" Then ArtistVD = "Artist Unavailable"
            TitleVD = Me._PlayerF7.currentMedia.getItemInfo("Title")
            If TitleVD = "" Then TitleVD = System.IO.Path.GetFileNameWithoutExtension(file_video)
            VDpathtag = file_video
            VD_album.Add(AlbumVD)
            VD_artist.Add(ArtistVD)
            VD_title.Add(TitleVD)
            VD_path.Add(VDpathtag)
            ' The video drop-down is built with the audio one, on the first add, as for sheet music.
            If BackgroundAudioToolStripMenuItem.Enabled = False Then
                _LoadBackground()
                BackgroundAudioToolStripMenuItem.Enabled = True
            End If
            ' _LoadVideo reads AlbumVD, ArtistVD, TitleVD and VDpathtag, so it must follow their
            ' assignment above.
            _LoadVideo()
            Me.tooltip1 = New ToolTip()
            Me.tooltip1.SetToolTip(_OpenVDpbox, "Scroll Right to View Videolist")
            _NeedToSave = True
            Me.Timer4.Enabled = False
            Me._PlayerF7.currentPlaylist.clear()
            ' Unlike the audio branch, the row gets its values in one call, so no row index is
            ' computed.
            Form3.DataGridView3.Rows.Add("", AlbumVD, ArtistVD, TitleVD, VDpathtag)
            whatLoading = ""
        End If
    End Sub

    ''' <summary>
    ''' Audio counterpart of _LoadVideo: builds a MusicIcon2 tile with AlbumLabel, ArtistLabel and
    ''' TitleLabel in violet over black shadows and appends it to _PanelF6 at x = (controls already
    ''' present) * 163.
    ''' </summary>
    Private Sub _BackgroundMusic()
        Me._PanelF6.AutoScrollPosition = New Drawing.Point(0, 0)
        If System.IO.Directory.Exists("C:\users\public\Mazurka Public\Images\Images\") = False Then
            My.Computer.FileSystem.CreateDirectory("C:\users\public\Mazurka Public\Images\Images\")
        End If
        Dim PBox As New PictureBox
        Dim cpcount As Integer = Me._PanelF6.Controls.Count
        PBox.Name = "Real_" & cpcount + 1 'for future picturebox processing
        Me._PanelF6.Controls.Add(PBox)
        PBox.BorderStyle = BorderStyle.Fixed3D
        PBox.Location = New Drawing.Point((cpcount + 1) * 163 - 163, 0)
        PBox.Size = New Drawing.Point(163, 200)
        Me._PanelF6.Size = New Drawing.Point(163, 217)
        Me._OpenMUpbox.Image = My.Resources.AudioEmptylist_image
        Me._OpenMUpbox.SizeMode = PictureBoxSizeMode.StretchImage
        PBox.Image = My.Resources.MusicIcon2
        PBox.SizeMode = PictureBoxSizeMode.StretchImage
        PBox.Tag = PLpathtag
        ' Audio tiles use ContextMenuStrip2; video tiles use ContextMenuStrip1.
        PBox.ContextMenuStrip = Me.ContextMenuStrip2
        Dim SBC1 As SolidBrush = New SolidBrush(Drawing.Color.Black)
        Dim SBC2 As SolidBrush = New SolidBrush(Drawing.Color.Violet)
        Dim FT1 As Drawing.Font = New Drawing.Font("Times New Roman", 12.5! + _
                                                        0, Drawing.FontStyle.Regular)
        Dim Rect1 As Drawing.Rectangle = New Drawing.Rectangle(0, 30, 155, 70)
        Dim Rect2 As Drawing.Rectangle = New Drawing.Rectangle(2, &H20, 157, 72)
        Dim SF1 As Drawing.StringFormat = New Drawing.StringFormat
        Dim lab As String = AlbumLabel
        SF1.Alignment = StringAlignment.Center
        SF1.LineAlignment = StringAlignment.Near
        Dim cp As New Bitmap(PBox.Image, 163, 200)
        Using g As Graphics = Graphics.FromImage(cp)
            g.TextRenderingHint = TextRenderingHint.SingleBitPerPixelGridFit
            g.DrawString(lab, FT1, SBC1, Rect1, SF1)
            g.DrawString(lab, FT1, SBC2, Rect2, SF1)
        End Using
        PBox.Image = cp
        Dim SBC3 As SolidBrush = New SolidBrush(Drawing.Color.Black)
        Dim SBC4 As SolidBrush = New SolidBrush(Drawing.Color.Violet)
        Dim FT2 As Drawing.Font = New Drawing.Font("Times New Roman", 18.0! + _
                                                                    0, Drawing.FontStyle.Bold)
        ' The artist box is 55 pixels high here against 70 on video tiles, and the title below
        ' starts lower, at y 150 instead of 140.
        Dim Rect3 As Drawing.Rectangle = New Drawing.Rectangle(0, 80, 155, _
                                                55)
        Dim Rect4 As Drawing.Rectangle = New Drawing.Rectangle(2, 82, 157, _
                                                57)
        Dim SF2 As Drawing.StringFormat = New Drawing.StringFormat
        Dim lab2 As String = ArtistLabel
        SF2.Alignment = StringAlignment.Center
        SF2.LineAlignment = StringAlignment.Near
        Dim cp2 As New Bitmap(PBox.Image, 163, 200)
        Using g As Graphics = Graphics.FromImage(cp2)
            g.TextRenderingHint = TextRenderingHint.SingleBitPerPixelGridFit
            g.DrawString(lab2, FT2, SBC3, Rect3, SF2)
            g.DrawString(lab2, FT2, SBC4, Rect4, SF2)
        End Using
        PBox.Image = cp2
        cp.Dispose()
        Dim SBC5 As SolidBrush = New SolidBrush(Drawing.Color.Black)
        Dim SBC6 As SolidBrush = New SolidBrush(Drawing.Color.Violet)
        Dim FT3 As Drawing.Font = New Drawing.Font("Times New Roman", 10.0! + _
                                                                    0, Drawing.FontStyle.Bold)
        Dim Rect5 As Drawing.Rectangle = New Drawing.Rectangle(0, 150, 155, _
                                                70)
        Dim Rect6 As Drawing.Rectangle = New Drawing.Rectangle(1, 151, 151, _
                                                71)
        Dim SF3 As Drawing.StringFormat = New Drawing.StringFormat
        Dim lab3 As String = TitleLabel
        SF3.Alignment = StringAlignment.Center
        SF3.LineAlignment = StringAlignment.Near
        ' cp3 stays as the tile's image; cp and cp2 are released once replaced.
        Dim cp3 As New Bitmap(PBox.Image, 163, 200)
        Using g As Graphics = Graphics.FromImage(cp3)
            g.TextRenderingHint = TextRenderingHint.SingleBitPerPixelGridFit
            g.DrawString(lab3, FT3, SBC5, Rect5, SF3)
            g.DrawString(lab3, FT3, SBC6, Rect6, SF3)
        End Using
        PBox.Image = cp3
        ' Each copy is released once the next one is shown, and the drawing tools once all are drawn.
        For Each used As IDisposable In New IDisposable() {cp2, SBC1, SBC2, SBC3, SBC4, SBC5, SBC6, FT1, FT2, FT3, SF1, SF2, SF3}
            used.Dispose()
        Next
        AddHandler PBox.DoubleClick, AddressOf _picbox_DoubleClickAudioFiles
        AddHandler PBox.MouseHover, AddressOf _picbox_MouseHoverAudioFiles
        AddHandler PBox.MouseLeave, AddressOf _picbox_MouseLeaveAudioFiles
        AddHandler PBox.MouseDown, AddressOf _picbox_MouseDownAudioFiles
        Me.tooltip1 = New ToolTip()
        Me.tooltip1.SetToolTip(PBox, "Double Click to Load")
        PBox.Cursor = Cursors.Hand
    End Sub
    ''' <summary>
    ''' Picks one sheet music file, rejects a path already in SM_path, derives a composer name, then
    ''' appends to the SM_ lists, builds the tile with _LoadSheetMusic and adds a DataGridView1 row.
    ''' </summary>
    Private Sub SheetMusicLibraryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SheetMusicLibraryToolStripMenuItem.Click
        If System.IO.Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & _
               "\Mazurka\User\WorkShop\SheetMusic\") = False Then
            My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & _
                                                       "\Mazurka\User\WorkShop\SheetMusic\")
        End If
        With Form1.OpenFileDialog1
            ' The dialog opens in the public library, whose folder layout the composer lookup
            ' below relies on.
            .InitialDirectory = "C:\Users\Public\Mazurka Public\SheetMLibrary\"
            .Multiselect = False
            .Title = "Sheet Music Library..."
            .FileName = ""
            .Filter = "TIFF Files(*.tif)|*.tif|MIFF Files(*.mif)|*.mif|JPEG Files(*.jpg)|*.jpg|PNG Files(*.png)|*.png|GIF Files(*.gif)|*.gif|All Files(*.*)|*.*"
        End With
        If Form1.OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim j As Integer
            file_shtmusic = Form1.OpenFileDialog1.FileName
            ' On a duplicate at index j, _PanelF5 scrolls to (j + 1) * 163 and the method leaves
            ' before anything is added.
            For j = 0 To SM_path.Count - 1
                If file_shtmusic = SM_path(j) Then
                    Me._PanelF5.AutoScrollPosition = New Point((j + 1) * 163, 0)
                    MsgBox("    The selected sheet music file is already a member of the { Current Sheet Music Collection } and cannot be added again.", _
                    MsgBoxStyle.Information, "Add to Work Shop...")
                    Exit Sub
                End If
            Next
            Dim chk As Integer
            Dim s As String = file_shtmusic 'source file name
            Dim sarr As Array
            Dim t As Array 'target file name
            Dim k As Integer

            ' Splitting on both slash kinds gives the path segments; the first segment containing
            ' SheetMLibrary is the anchor, and the segment after it names the composer folder.
            sarr = file_shtmusic.Split("\"c, "/"c)
            folder_shtmusic = "" 'other filename
            chk = 0
            For k = 0 To sarr.Length - 1
                If sarr.GetValue(k).ToString.Contains("SheetMLibrary") Then
                    folder_shtmusic = sarr.GetValue(k + 1).ToString
                    ' The folder text is split at underscores: "A_B" becomes "B.A", while "A_"
                    ' keeps "A". A folder with no underscore has no element 1, so GetValue(1)
                    ' throws, the empty Catch swallows it and the whole folder name stays.
                    t = Split(folder_shtmusic, "_")
                    Try
                        If t.GetValue(1) = "" Then
                            folder_shtmusic = t.GetValue(0)
                        Else
                            folder_shtmusic = t.GetValue(1) & "." & t.GetValue(0)
                        End If
                    Catch
                    End Try
                    ' chk records that the anchor was found; it is read only just below.
                    chk = 1
                    Exit For
                End If
            Next
            If chk = 1 Then
                chk = 0
            Else
                ' With no SheetMLibrary segment, No stores "-unknown-" and Yes opens Dialog7
                ' modally; folder_shtmusic stays as cleared above unless Dialog7 sets it.
                Dim Result As MsgBoxResult = MsgBox("    Application is unable to determin the composer's name of the selected piece. Would you like to enter the name manualy ?", _
                    MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Add to Work Shop")
                If Result = vbNo Then
                    folder_shtmusic = "-unknown-"
                Else
                    Dialog7.TopMost = True
                    Dialog7.StartPosition = FormStartPosition.CenterScreen
                    Dialog7.ShowDialog()
                End If
            End If
            ' These three fields must be set before _LoadSheetMusic is called.
            comppicture = folder_shtmusic
            lablabel = System.IO.Path.GetFileNameWithoutExtension(file_shtmusic)
            pathtag = file_shtmusic
            ' Appending keeps SM_composer, SM_title and SM_path index-aligned.
            SM_composer.Insert(SM_composer.Count, comppicture)
            SM_title.Insert(SM_title.Count, lablabel)
            SM_path.Insert(SM_path.Count, pathtag)
            _LoadSheetMusic()
            ' Row cells: blank, composer, title, path.
            Form3.DataGridView1.Rows.Add("", comppicture, lablabel, pathtag)
            ' artist, title and pathtofile receive the same composer, title and path.
            artist = folder_shtmusic
            title = System.IO.Path.GetFileNameWithoutExtension(file_shtmusic)
            pathtofile = file_shtmusic
            ' The background audio item stays disabled until the first sheet music is added.
            ' _LoadBackground runs only on that first add.
            If BackgroundAudioToolStripMenuItem.Enabled = False Then
                _LoadBackground()
                BackgroundAudioToolStripMenuItem.Enabled = True
            End If
            ' Marks the collections as changed; each audio and video add in Timer4_Tick sets the
            ' same flag.
            _NeedToSave = True
        Else
        End If
        ' Skipped by the duplicate exit above.
        Me.Focus()
    End Sub

End Class
