Imports System.IO

Partial Public Class Form5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates what the handlers expect to exist (the SM_ lists, FileList, the sheet-music drop-down,
    ''' the marquee Label4, a parent for the hidden tag reader) and reads the three saved lists back from
    ''' My Documents\Mazurka\User\WorkShop\ into the lists and their tiles, in the shape the Save writes.
    ''' </summary>
    Private Sub Form5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SM_composer = New List(Of String)
        SM_title = New List(Of String)
        SM_path = New List(Of String)

        ' The composer pictures that _LoadSheetMusic matches by base name.
        FileList = New List(Of String)
        If Directory.Exists("C:\users\public\Mazurka Public\images\") Then
            FileList.AddRange(Directory.GetFiles("C:\users\public\Mazurka Public\images\"))
        End If

        ' The audio player sits under the collection in its drop-down, one tile wide; _newPanelF5 takes
        ' its width.
        _PlayerF5.Size = New Size(163, 45)
        _newPanelF5()

        ' The marquee scrolls inside Label3, starting at its right edge.
        Label4 = New Label
        Label4.AutoSize = True
        Label4.BackColor = Color.Transparent
        Label4.ForeColor = Color.White
        Label4.Font = Label3.Font
        Label3.Controls.Add(Label4)
        Label4.Location = New Point(Label3.Width, 8)

        ' The tag reader is never shown, but a player needs a parent before it loads media.
        Me.Controls.Add(_PlayerF7)
        _PlayerF7.Visible = False

        AddHandler ToolStripButton3.DropDown.MouseHover, AddressOf _ToolStripButton3DropDown_MouseHover
        AddHandler ToolStripButton3.DropDown.MouseLeave, AddressOf _ToolStripButton3DropDown_MouseLeave

        Dim folder As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\WorkShop\"
        If File.Exists(folder & "myWorkShop.xml") Then
            _SheetMusicXml = XDocument.Load(folder & "myWorkShop.xml")
            For Each comp As XElement In _SheetMusicXml.Root.Elements("Composition")
                comppicture = comp.Element("Composer").Value
                lablabel = comp.Element("Title").Value
                pathtag = comp.Element("Path").Value
                SM_composer.Add(comppicture)
                SM_title.Add(lablabel)
                SM_path.Add(pathtag)
                _LoadSheetMusic()
                Form3.DataGridView1.Rows.Add("", comppicture, lablabel, pathtag)
            Next
        End If
        If File.Exists(folder & "myPlaylist.xml") Then
            _MusicFileXml = XDocument.Load(folder & "myPlaylist.xml")
        End If
        If File.Exists(folder & "myVideolist.xml") Then
            _VideoFileXml = XDocument.Load(folder & "myVideolist.xml")
        End If

        ' The audio and video drop-downs are built as the first sheet-music add builds them.
        If SM_path.Count = 0 AndAlso _MusicFileXml Is Nothing AndAlso _VideoFileXml Is Nothing Then Exit Sub
        _LoadBackground()
        BackgroundAudioToolStripMenuItem.Enabled = True

        If _MusicFileXml IsNot Nothing Then
            For Each comp As XElement In _MusicFileXml.Root.Elements("Composition")
                AlbumLabel = comp.Element("Album").Value
                ArtistLabel = comp.Element("Artist").Value
                TitleLabel = comp.Element("Title").Value
                PLpathtag = comp.Element("Path").Value
                PL_album.Add(AlbumLabel)
                PL_artist.Add(ArtistLabel)
                PL_title.Add(TitleLabel)
                PL_path.Add(PLpathtag)
                _BackgroundMusic()
                ' One row per PL_ entry, as Timer4_Tick adds them.
                Form3.DataGridView2.Rows.Add("", AlbumLabel, ArtistLabel, TitleLabel, PLpathtag)
            Next
        End If
        If _VideoFileXml IsNot Nothing Then
            For Each comp As XElement In _VideoFileXml.Root.Elements("Composition")
                AlbumVD = comp.Element("Album").Value
                ArtistVD = comp.Element("Artist").Value
                TitleVD = comp.Element("Title").Value
                VDpathtag = comp.Element("Path").Value
                VD_album.Add(AlbumVD)
                VD_artist.Add(ArtistVD)
                VD_title.Add(TitleVD)
                VD_path.Add(VDpathtag)
                _LoadVideo()
                Form3.DataGridView3.Rows.Add("", AlbumVD, ArtistVD, TitleVD, VDpathtag)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Paints the strip behind the "Video Collection" header as Form4 paints its toolbar: light gray
    ''' at the top to black at the bottom.
    ''' </summary>
    Private Sub _PicBoxF7_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles _PicBoxF7.Paint
        Dim stripBrush As Drawing2D.LinearGradientBrush = _
            New Drawing2D.LinearGradientBrush(_PicBoxF7.ClientRectangle, _
            Color.LightGray, Color.Black, _
            Drawing2D.LinearGradientMode.Vertical)
        e.Graphics.FillRectangle(stripBrush, _PicBoxF7.ClientRectangle)
        stripBrush.Dispose()
    End Sub

    ''' <summary>
    ''' The progress bar (bluelabel) and the marquee (Label4) share these three: while the pointer rests
    ''' on them the marquee stands still and a tooltip shows the whole "...playing" line; leaving starts
    ''' the marquee again if the music still plays.
    ''' </summary>
    Private Sub bluelabel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        Timer2.Enabled = False
    End Sub

    Private Sub bluelabel_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)
        If texttodisplay <> "" Then
            tooltip1.Show(texttodisplay, Me, Me.PointToClient(Cursor.Position) + New Size(0, 20), 3000)
        End If
    End Sub

    Private Sub bluelabel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        tooltip1.Hide(Me)
        If _PlayerF5.playState = WMPLib.WMPPlayState.wmppsPlaying Then
            Timer2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Adds one video file to the video collection as BackgroundAudioToolStripMenuItem_Click adds audio:
    ''' the muted hidden player loads it and Timer4 reads its tags 1.5 s later.
    ''' </summary>
    Private Sub VideoPlayerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VideoPlayerToolStripMenuItem.Click
        If Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\WorkShop\Videos\") = False Then
            My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\WorkShop\Videos\")
        End If
        With Form1.OpenFileDialog1
            .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Mazurka\User\WorkShop\Videos\"
            .Multiselect = False
            .Title = "My Video Library..."
            .FileName = ""
            .Filter = "WMV Files(*.wmv)|*.wmv|AVI Files(*.avi)|*.avi|MPEG Files(*.mpg)|*.mpg|MP4 Files(*.mp4)|*.mp4|All Files(*.*)|*.*"
        End With
        If Form1.OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            file_video = Form1.OpenFileDialog1.FileName
            If VD_path.Contains(file_video) Then
                MsgBox("    The selected video file is already a member of the { Current Video Collection } and cannot be added again.", _
                MsgBoxStyle.Information, "Add to Videolist...")
                Exit Sub
            End If
            whatLoading = "Video"
            Me._PlayerF7.URL = file_video
            Me._PlayerF7.settings.mute = True
            Me.Timer4.Interval = 1500
            Me.Timer4.Enabled = True
        End If
        Me.Focus()
    End Sub

    ''' <summary>
    ''' Return Home: leaves the work shop as Form4's Return leaves the full-screen lesson, undoing what
    ''' Form1's Work Shop button did: the score area goes back into Form1 in its old place, size and anchors.
    ''' Closing Form3 also closes the video window Form6 that it owns.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Form1.tofullScreen = 0
        Form1.SplitContainer1.Visible = True
        Form1.SplitContainer1.SplitterDistance = Form1.Splitter1Distance
        Form1.Controls.Add(Form1.TabControl3)
        Form1.TabControl3.Location = Form1.tab3location
        Form1.TabControl3.Size = Form1.tab3size
        Form1.TabControl3.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Form1.TabControl3.BringToFront()
        Form1.TabControl3.Visible = True
        Me.Close()
        Form3.Close()
        Form1.Show()
        Form1.Focus()
    End Sub

    ''' <summary>
    ''' The virtual metronome, as on Form4's toolbar: the MetroBeet beat of part 002 at Form1's tempo
    ''' (120 while none is set), played over and over until the button is clicked again.
    ''' </summary>
    Private metronome As New System.Media.SoundPlayer

    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click
        If ToolStripButton13.Checked = False Then
            metronome.Stream = Global.My.Resources.Resources.ResourceManager.GetStream("MetroBeet" & If(Form1.NumericUpDown1.Value = 0, 120, CInt(Form1.NumericUpDown1.Value)), Global.My.Resources.Resources.Culture)
            metronome.PlayLooping()
            ToolStripButton13.Checked = True
        Else
            metronome.Stop()
            ToolStripButton13.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' The metronome does not outlast the toolbar (Return Home or Close Application).
    ''' </summary>
    Private Sub Form5_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        metronome.Stop()
    End Sub

End Class
