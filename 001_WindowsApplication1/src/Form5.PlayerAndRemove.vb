' Drives the background-music player's controls and removes entries from the video, music and
' sheet-music collections. The player's PlayStateChange event sets up the UI for each state. The
' Playing state starts Timer1, which grows a progress label and a time readout from the media
' duration. It also starts Timer2, which scrolls the title/artist/album text built by _MovingText.
' Each volume button runs a stepping loop on MouseDown that the matching MouseUp ends by setting
' buttUp, and every step changes ToolStripLabel2, whose TextChanged handler sends the system
' volume command. Each remove handler deletes one index from a set of parallel lists, rewrites the
' matching XML file from those lists and rebuilds the menu panel from them.
Imports System.IO

Partial Public Class Form5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Acts only while the player is playing or paused; in any other state the click does nothing.
    ''' The Stopped branch of _PlayerF5_PlayStateChange applies much the same reset of icons,
    ''' tooltips and marquee.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click

        If _PlayerF5.playState = WMPLib.WMPPlayState.wmppsPlaying OrElse _PlayerF5.playState = WMPLib.WMPPlayState.wmppsPaused Then

            ' The URL is set back to currmusicsel before stopping, so the player keeps that track
            ' afterwards.
            _PlayerF5.URL = currmusicsel
            _PlayerF5.Ctlcontrols.stop()

            ToolStripButton7.Image = My.Resources.Stop_icon
            ToolStripButton6.Image = My.Resources.Play_icon

            ToolStripButton2.ForeColor = Color.FromArgb(136, 195, 249)
            ToolStripButton2.Text = "Stoped"
            ToolStripButton7.ToolTipText = "Stop Backgraund Music"
            ToolStripButton6.ToolTipText = "Play Backgraund Music"
            ToolStripLabel1.Text = "00:00"
            ' Turning Timer2 off freezes the marquee. Moving Label4 back to x = Label3.Width makes
            ' the next play scroll the text in again from the right edge.
            Timer2.Enabled = False
            Label4.Location = New Point(Label3.Width, 8)
            Label3.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' Runs on every player state change, but only Ready, Stopped, Playing and Paused have
    ''' branches. The RectangleShape1 lines at the end run for every state, including the unhandled
    ''' ones.
    ''' </summary>
    Private Sub _PlayerF5_PlayStateChange(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent) Handles _PlayerF5.PlayStateChange

        If _PlayerF5.playState = WMPLib.WMPPlayState.wmppsReady Then 'wmppsReady is chek if is ready to play the media

            ' bluelabel is hosted inside Label1 as the progress bar. It starts 1 pixel wide at the
            ' left edge and at Label1's full height, and Timer1_Tick widens it.
            bluelabel.BackColor = Color.DodgerBlue
            Label1.Controls.Add(bluelabel)
            bluelabel.Location = New Point(0, 0)
            bluelabel.Size = New Point(1, Label1.Height)
            Label1.Visible = True
            ToolStripButton2.ForeColor = Color.FromArgb(136, 195, 249)
            ToolStripLabel1.ForeColor = Color.FromArgb(136, 195, 249)
            Timer1.Stop()
            Timer2.Enabled = False
            ToolStripButton2.Text = "Ready"
            Timer2.Enabled = False
            Label3.Visible = False

            ' Removing each handler before adding it keeps exactly one subscription per event,
            ' even when Ready is raised many times. RemoveHandler for a delegate that isn't
            ' attached does nothing.
            RemoveHandler bluelabel.MouseEnter, AddressOf bluelabel_MouseEnter
            RemoveHandler bluelabel.MouseHover, AddressOf bluelabel_MouseHover
            RemoveHandler bluelabel.MouseLeave, AddressOf bluelabel_MouseLeave
            AddHandler bluelabel.MouseEnter, AddressOf bluelabel_MouseEnter
            AddHandler bluelabel.MouseHover, AddressOf bluelabel_MouseHover
            AddHandler bluelabel.MouseLeave, AddressOf bluelabel_MouseLeave


        ElseIf _PlayerF5.playState = WMPLib.WMPPlayState.wmppsStopped Then 'wmppsStop is chek if is stop Playing the media
            ' Stops the marquee and parks Label4 at the right edge so the next Playing state
            ' starts the scroll from there.
            Timer2.Enabled = False
            Label4.Location = New Point(Label3.Width, 8)
            Label3.Visible = False
            ToolStripButton2.ForeColor = Color.FromArgb(136, 195, 249)
            ToolStripButton2.Text = "Stopped"
            ToolStripButton7.ToolTipText = "Stop Backgraund Music"
            ToolStripButton6.ToolTipText = "Play Backgraund Music"
            ToolStripButton6.Image = My.Resources.Play_icon

        ElseIf _PlayerF5.playState = WMPLib.WMPPlayState.wmppsPlaying Then 'wmppsPlaying is chek if is playing the Media 

            ToolStripButton6.Image = My.Resources.Pause1_icon
            ToolStripButton6.ToolTipText = "Pause Backgraund Music"

            ' Timer1 refreshes the progress bar and the time every 10 ms. Its ticks run on the UI
            ' thread like this handler, so durat below is assigned before the first tick divides
            ' by it.
            Timer1.Interval = 10
            Timer1.Start()

            ' Seconds of the current item; Timer1_Tick divides Label1.Width by this value to get
            ' pixels per second.
            durat = _PlayerF5.currentMedia.duration 'get the Media Duration

            ' The text is built before Timer2 starts moving it one pixel per 20 ms tick.
            _MovingText() 'gets the Media Information's for the moving text
            Timer2.Interval = 20
            Timer2.Enabled = True
            Label3.Visible = True

        ElseIf _PlayerF5.playState = WMPLib.WMPPlayState.wmppsPaused Then 'wmppsPaused is chek if is pause playing the media  
            ToolStripButton2.ForeColor = Color.FromArgb(136, 195, 249)
            ToolStripButton2.Text = "Paused"
            ToolStripButton6.Image = My.Resources.Play_icon
            ToolStripButton6.ToolTipText = "Play Backgraund Music"
        End If

        ' Reached after every state change, whichever branch ran or none.
        RectangleShape1.Enabled = True
        RectangleShape1.Focus()
        RectangleShape1.BringToFront()
        RectangleShape1.Visible = True

    End Sub

    ''' <summary>
    ''' Reads the current item's Title, Artist and Album into shared fields and joins them with
    ''' fixed spacers into Label4's text. It is called from the Playing branch, so the marquee
    ''' reflects whichever item just started.
    ''' </summary>
    Private Sub _MovingText()

        'get the Media Information's 
        MediaTitle = _PlayerF5.currentMedia.getItemInfo("Title")
        MediaArtist = _PlayerF5.currentMedia.getItemInfo("Artist")
        MediaAlbum = _PlayerF5.currentMedia.getItemInfo("Album")

        texttodisplay = "...playing   " + MediaTitle + "       ...by   " + MediaArtist + "      ...from   " + MediaAlbum

        Label4.Text = texttodisplay
    End Sub

    ''' <summary>
    ''' Each tick moves Label4 one pixel left. x holds the position before the move, and the test
    ''' reduces to x &lt; -Label4.Width, which means the text has fully left the visible area.
    ''' Example: with Label3.Width 300 and Label4.Width 200, the tick where x is -201 puts Label4
    ''' back at 300.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        'mooving text from right maretea to left maretea...
        Dim x As Integer = Label4.Location.X()
        Label4.Location = New Point(Label4.Location.X - 1, Label4.Location.Y)


        If (Label3.Width + Label4.Width) < Label3.Width - x Then
            Label4.Location = New Point(Label3.Width, Label4.Location.Y)
        End If

    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            ' flotime is pixels per second of media. Example: Label1.Width 400 and durat 200 give
            ' 2 px/s. At position 50.4 s, CShort gives 50 and bluelabel becomes 100 px wide; at
            ' the end of the item it reaches 400.
            Dim flotime As Double = Label1.Width / durat
            bluelabel.Width = flotime * CShort(_PlayerF5.Ctlcontrols.currentPosition)
            Dim t As TimeSpan = TimeSpan.FromSeconds(_PlayerF5.Ctlcontrols.currentPosition)
            ' Minutes come from TimeSpan.Minutes, which wraps at 60, so 3725 seconds shows as
            ' 02:05.
            ToolStripLabel1.Text = String.Format("{0:00}:{1:00}", t.Minutes, t.Seconds)

        Catch


            ' Any exception here, such as CShort overflowing once the position passes 32767
            ' seconds, stops the updates until the next Playing state restarts Timer1. The handler
            ' also adds _PlayerF5 to the form's controls.
            Timer1.Stop()
            Me.Controls.Add(_PlayerF5)
        End Try
    End Sub

    'ToolStripButton8_VolumeUp_MouseUp will stop increasing the volume once released
    '(it would take long time to increase the volume using the click each time, check below) 
    Private Sub ToolStripButton8_VolumeUp_MouseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton8.MouseUp
        ' The MouseDown loop checks buttUp after each DoEvents, so setting it here ends the
        ' stepping as soon as the button is released.
        buttUp = 1

        ' Both start points take the last level reached, so the next press of either button
        ' continues from here. Example: released at i = 30 (60%), valueUp2 and valueDown2 both
        ' become 30.
        valueUp2 = valueUp
        valueDown2 = valueUp

        Application.DoEvents()
    End Sub

    'ToolStripButton8_VolumeUp_MouseDown will increase the volume step by step after you click the button (holding the pressed button):
    Private Sub ToolStripButton8_VolumeUp_MouseDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton8.MouseDown
        ' Cleared so the loop keeps stepping until MouseUp sets it back to 1.
        buttUp = 0

        ' At 50 (100%) the press does nothing.
        If valueUp2 < 50 Then

            ' From testing you can adjust the number of steps from 0 to 100. In this case it
            ' is set to 50 meaning that the incremate value i will be mutiplied by 2.

            For i As Integer = valueUp2 To 50
                ' Each step shows i * 2 percent. Setting this text raises
                ' ToolStripLabel2_TextChanged, which sends one volume-up command while this button
                ' is held. Going from 0 to 50 takes 51 steps, about 2.5 seconds at 50 ms each.
                ToolStripLabel2.Text = (i * 2) & "%"
                ' Records how far the loop got, so MouseUp can hand it on as the next start point.
                valueUp = i

                ' The ten bar labels light for each 10% threshold met. Example: i = 23 (46%)
                ' lights Label10 through Label40 and turns the rest white.
                If i * 2 >= 10 Then
                    Label10.BackColor = Color.DodgerBlue
                Else
                    Label10.BackColor = Color.White
                End If

                If i * 2 >= 20 Then
                    Label20.BackColor = Color.DodgerBlue
                Else
                    Label20.BackColor = Color.White
                End If

                If i * 2 >= 30 Then
                    Label30.BackColor = Color.DodgerBlue
                Else
                    Label30.BackColor = Color.White
                End If

                If i * 2 >= 40 Then
                    Label40.BackColor = Color.DodgerBlue
                Else
                    Label40.BackColor = Color.White
                End If

                If i * 2 >= 50 Then
                    Label50.BackColor = Color.DodgerBlue
                Else
                    Label50.BackColor = Color.White
                End If

                If i * 2 >= 60 Then
                    Label60.BackColor = Color.DodgerBlue
                Else
                    Label60.BackColor = Color.White
                End If

                If i * 2 >= 70 Then
                    Label70.BackColor = Color.DodgerBlue
                Else
                    Label70.BackColor = Color.White
                End If

                If i * 2 >= 80 Then
                    Label80.BackColor = Color.DodgerBlue
                Else
                    Label80.BackColor = Color.White
                End If

                If i * 2 >= 90 Then
                    Label90.BackColor = Color.DodgerBlue
                Else
                    Label90.BackColor = Color.White
                End If

                If i * 2 >= 100 Then
                    Label100.BackColor = Color.DodgerBlue
                Else
                    Label100.BackColor = Color.White
                End If

                ' DoEvents lets the release event and repaints run inside this loop. Sleep sets
                ' the 50 ms pace and blocks the UI between steps.
                Application.DoEvents()
                Threading.Thread.Sleep(50)

                ' Leaves as soon as the MouseUp handler has run during DoEvents.
                If buttUp = 1 Then Exit Sub
            Next
        End If
    End Sub

    'ToolStripButton9_VolumeDown_MouseUp will stop decreasing the volume once released
    '(it would take long time to decrease the volume using the click each time, so use the code below)
    Private Sub ToolStripButton9_VolumeDown_MouseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton9.MouseUp
        ' Ends the down loop at its next check, the same way the volume-up release does.
        buttUp = 1

        ' Both start points take the level the down loop reached, so a following up-press starts
        ' from the same place.
        valueDown2 = valueDown
        valueUp2 = valueDown

        Application.DoEvents()
    End Sub

    'ToolStripButton9_VolumeDown_MouseDown will decrease the volume step by step after you click the button (holding the pressed button):
    Private Sub ToolStripButton9_VolumeDown_MouseDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton9.MouseDown
        ' Cleared so the down loop runs until release.
        buttUp = 0

        ' At 0 the press does nothing; otherwise the loop counts down toward 0 one step per 50 ms.
        If valueDown2 > 0 Then

            ' From testing you can adjust the number of steps from 0 to 100. In this case it
            ' is set to 50 meaning that the incremate value i will be mutiplied by 2.

            For i As Integer = valueDown2 To 0 Step -1
                ' Each step's text change sends one volume-down command through
                ' ToolStripLabel2_TextChanged while this button is held.
                ToolStripLabel2.Text = (i * 2) & "%"
                valueDown = i

                ' Same threshold rule as the up loop. Example: i = 17 (34%) leaves Label10 to
                ' Label30 lit and the rest white.
                If i * 2 >= 10 Then
                    Label10.BackColor = Color.DodgerBlue
                Else
                    Label10.BackColor = Color.White
                End If

                If i * 2 >= 20 Then
                    Label20.BackColor = Color.DodgerBlue
                Else
                    Label20.BackColor = Color.White
                End If

                If i * 2 >= 30 Then
                    Label30.BackColor = Color.DodgerBlue
                Else
                    Label30.BackColor = Color.White
                End If

                If i * 2 >= 40 Then
                    Label40.BackColor = Color.DodgerBlue
                Else
                    Label40.BackColor = Color.White
                End If

                If i * 2 >= 50 Then
                    Label50.BackColor = Color.DodgerBlue
                Else
                    Label50.BackColor = Color.White
                End If

                If i * 2 >= 60 Then
                    Label60.BackColor = Color.DodgerBlue
                Else
                    Label60.BackColor = Color.White
                End If

                If i * 2 >= 70 Then
                    Label70.BackColor = Color.DodgerBlue
                Else
                    Label70.BackColor = Color.White
                End If

                If i * 2 >= 80 Then
                    Label80.BackColor = Color.DodgerBlue
                Else
                    Label80.BackColor = Color.White
                End If

                If i * 2 >= 90 Then
                    Label90.BackColor = Color.DodgerBlue
                Else
                    Label90.BackColor = Color.White
                End If

                If i * 2 >= 100 Then
                    Label100.BackColor = Color.DodgerBlue
                Else
                    Label100.BackColor = Color.White
                End If

                ' Lets MouseUp run during the loop and paces each step at 50 ms.
                Application.DoEvents()
                Threading.Thread.Sleep(50)

                If buttUp = 1 Then Exit Sub
            Next
        End If
    End Sub

    ''' <summary>
    ''' Fires on every percentage change, including those made by the stepping loops. A command is
    ''' sent only while one of the two volume buttons is pressed, and it goes to this form's window
    ''' handle.
    ''' </summary>
    Private Sub ToolStripLabel2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripLabel2.TextChanged

        ' Update the volume level with steps (when button pressed)
        ' 65536 is just an steps to increase the volume 
        If ToolStripButton8.Pressed Then
            ' The app-command id goes in the high word of lParam, which is why it is multiplied by
            ' &H10000.
            SendMessage(Me.Handle, WM_APPCOMMAND, 197266, APPCOMMAND_VOLUME_UP * &H10000L) ' 10 * 65536 = 655360

            ' 65536 is just an steps to decrease the volume 
        ElseIf ToolStripButton9.Pressed Then
            SendMessage(Me.Handle, WM_APPCOMMAND, 197266, APPCOMMAND_VOLUME_DOWN * &H10000L) ' 9 * 65536 = 589824
        End If
    End Sub

    ''' <summary>
    ''' Removes the video whose path equals _whatselected. Only the first match is handled, and if
    ''' no path matches nothing happens.
    ''' </summary>
    Private Sub RemoveToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RemoveToolStripMenuItem.Click

        Dim msgclick As MsgBoxResult

        For i As Integer = 0 To VD_path.Count - 1
            If _whatselected = VD_path(i) Then


                msgclick = MsgBox("       Are you sure you want to [ Remove ] the selected video file from the { Current Video Collection } ? ", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "Remove...")
                If msgclick = MsgBoxResult.No Then

                    ' Answering No only clears the selection; the lists and the file stay as they
                    ' were.
                    _whatselected = ""
                    Form3.Focus()

                ElseIf msgclick = MsgBoxResult.Yes Then

                    ' The same index comes out of all four lists so they stay aligned. Entry a is
                    ' read across all four when the file and the menu are rebuilt.
                    VD_path.RemoveAt(i)
                    VD_album.RemoveAt(i)
                    VD_artist.RemoveAt(i)
                    VD_title.RemoveAt(i)

                    ' The document is built from scratch from the remaining lists, so the file
                    ' holds exactly the current collection. An empty collection gives an empty
                    ' Videolist root. Passing vbNullString leaves the standalone attribute out of
                    ' the declaration.
                    _VideoFileXml = New XDocument(New XDeclaration("1.0", "utf-8", vbNullString))
                    _VideoFileXml.Add(<Videolist></Videolist>)

                    ' Runs on VD_album's count and indexes the other three lists with it, so all
                    ' four must have the same length.
                    For a As Integer = 0 To VD_album.Count - 1

                        ' These shared fields are also what _LoadVideo reads further down.
                        AlbumVD = VD_album(a)
                        ArtistVD = VD_artist(a)
                        TitleVD = VD_title(a)
                        VDpathtag = VD_path(a)


                        Dim docRoot As XElement = _VideoFileXml.Elements("Videolist").ElementAtOrDefault(0)

                        docRoot.Add(<Composition>
                                        <Album><%= AlbumVD %></Album>
                                        <Artist><%= ArtistVD %></Artist>
                                        <Title><%= TitleVD %></Title>
                                        <Path><%= VDpathtag %></Path>
                                    </Composition>)

                    Next

                    ' Creates the WorkShop folder under My Documents if it is missing, so Save has
                    ' a target.
                    If Not Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Mazurka\User\WorkShop\") Then
                        My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Mazurka\User\WorkShop\")
                    End If

                    ' The old file is deleted and then fully replaced by the rebuilt document.
                    If File.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Mazurka\User\WorkShop\myVideolist.xml") = True Then
                        File.Delete(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Mazurka\User\WorkShop\myVideolist.xml")
                    End If

                    _VideoFileXml.Save(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Mazurka\User\WorkShop\myVideolist.xml")

                    ' The collection is now on disk, so the selection and the pending-save flag
                    ' are cleared.
                    _whatselected = ""
                    _NeedToSave = False

                    ' Closes the dropdowns and restores AutoClose on them.
                    ToolStripButton3.DropDown.Close()
                    ToolStripButton3.DropDown.AutoClose = True

                    VideoPlayerToolStripMenuItem.DropDown.Close()
                    VideoPlayerToolStripMenuItem.DropDown.AutoClose = True

                    Form3.Focus()

                    ' The menu items are cleared and the panel recreated, then one entry is added
                    ' per remaining video. _LoadVideo reads AlbumVD, ArtistVD, TitleVD and
                    ' VDpathtag, so they must be assigned first.
                    VideoPlayerToolStripMenuItem.DropDownItems.Clear()
                    _newPanelF7()

                    For ii As Integer = 0 To VD_album.Count - 1

                        AlbumVD = VD_album(ii)
                        ArtistVD = VD_artist(ii)
                        TitleVD = VD_title(ii)
                        VDpathtag = VD_path(ii)


                        _LoadVideo()
                        tooltip1 = New ToolTip
                        tooltip1.SetToolTip(_OpenVDpbox, "Scroll Right to View Videolist")
                    Next

                End If

                ' Ends the search right after the first match. This also stops the loop, whose
                ' upper bound was fixed before RemoveAt, from indexing past the shortened list.
                Exit Sub
            End If

        Next

    End Sub

    ''' <summary>
    ''' Same steps as the video removal, applied to the PL_ lists, a Playlist root and
    ''' myPlaylist.xml, with the panel rebuilt by _newPanelF6 and _BackgroundMusic.
    ''' </summary>
    Private Sub RemoveToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RemoveToolStripMenuItem1.Click
        Dim msgclick As MsgBoxResult

        For i As Integer = 0 To PL_path.Count - 1
            If _whatselected = PL_path(i) Then


                msgclick = MsgBox("      Are you sure you want to [ Remove ] the selected audio file from the { Current Music Collection } ? ", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "Remove...")
                If msgclick = MsgBoxResult.No Then

                    ' Answering No clears the selection and leaves everything else unchanged.
                    _whatselected = ""
                    Form3.Focus()

                ElseIf msgclick = MsgBoxResult.Yes Then

                    ' All four lists lose the same index so they stay aligned by position.
                    PL_path.RemoveAt(i)
                    PL_album.RemoveAt(i)
                    PL_artist.RemoveAt(i)
                    PL_title.RemoveAt(i)

                    _MusicFileXml = New XDocument(New XDeclaration("1.0", "utf-8", vbNullString))
                    _MusicFileXml.Add(<Playlist></Playlist>)

                    ' An empty collection still writes a file with an empty Playlist root.
                    For a As Integer = 0 To PL_album.Count - 1

                        AlbumLabel = PL_album(a)
                        ArtistLabel = PL_artist(a)
                        TitleLabel = PL_title(a)
                        PLpathtag = PL_path(a)


                        Dim docRoot As XElement = _MusicFileXml.Elements("Playlist").ElementAtOrDefault(0)

                        docRoot.Add(<Composition>
                                        <Album><%= AlbumLabel %></Album>
                                        <Artist><%= ArtistLabel %></Artist>
                                        <Title><%= TitleLabel %></Title>
                                        <Path><%= PLpathtag %></Path>
                                    </Composition>)

                    Next

                    If Not Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Mazurka\User\WorkShop\") Then
                        My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Mazurka\User\WorkShop\")
                    End If

                    If File.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Mazurka\User\WorkShop\myPlaylist.xml") = True Then
                        File.Delete(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Mazurka\User\WorkShop\myPlaylist.xml")
                    End If

                    ' Written only after the folder exists and the old file has been removed.
                    _MusicFileXml.Save(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Mazurka\User\WorkShop\myPlaylist.xml")

                    _whatselected = ""
                    _NeedToSave = False

                    ToolStripButton3.DropDown.Close()
                    ToolStripButton3.DropDown.AutoClose = True

                    BackgroundAudioToolStripMenuItem.DropDown.Close()
                    BackgroundAudioToolStripMenuItem.DropDown.AutoClose = True

                    Form3.Focus()

                    ' _BackgroundMusic reads AlbumLabel, ArtistLabel, TitleLabel and PLpathtag,
                    ' which are set just before each call.
                    BackgroundAudioToolStripMenuItem.DropDownItems.Clear()
                    _newPanelF6()

                    For ii As Integer = 0 To PL_album.Count - 1

                        AlbumLabel = PL_album(ii)
                        ArtistLabel = PL_artist(ii)
                        TitleLabel = PL_title(ii)
                        PLpathtag = PL_path(ii)


                        _BackgroundMusic()
                        tooltip1 = New ToolTip
                        tooltip1.SetToolTip(_OpenMUpbox, "Scroll Right to View Playlist")
                    Next

                End If

                ' Stops after the first match, before the loop can reach an index past the
                ' shortened lists.
                Exit Sub
            End If

        Next

    End Sub

    ''' <summary>
    ''' Same steps again for sheet music, with three parallel lists. Each entry is written with a
    ''' Composer element under a WorkShop root in myWorkShop.xml.
    ''' </summary>
    Private Sub RemoveToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RemoveToolStripMenuItem2.Click
        Dim msgclick As MsgBoxResult

        For i As Integer = 0 To SM_path.Count - 1
            If _whatselected = SM_path(i) Then


                msgclick = MsgBox("      Are you sure you want to [ Remove ] the selected sheen music file from the { Current Sheet Music Collection } ? ", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "Remove...")
                If msgclick = MsgBoxResult.No Then

                    _whatselected = ""
                    Form3.Focus()

                ElseIf msgclick = MsgBoxResult.Yes Then

                    ' Composer, title and path lose the same index so entry a still lines up
                    ' across the three lists.
                    SM_composer.RemoveAt(i)
                    SM_title.RemoveAt(i)
                    SM_path.RemoveAt(i)

                    _SheetMusicXml = New XDocument(New XDeclaration("1.0", "utf-8", vbNullString))
                    _SheetMusicXml.Add(<WorkShop></WorkShop>)

                    ' Runs on SM_composer's count while the menu loop below runs on SM_path's, so
                    ' the three lists must match in length.
                    For a As Integer = 0 To SM_composer.Count - 1

                        artist = SM_composer(a)
                        title = SM_title(a)
                        pathtofile = SM_path(a)


                        Dim docRoot As XElement = _SheetMusicXml.Elements("WorkShop").ElementAtOrDefault(0)

                        docRoot.Add(<Composition>
                                        <Composer><%= artist %></Composer>
                                        <Title><%= title %></Title>
                                        <Path><%= pathtofile %></Path>
                                    </Composition>)

                    Next


                    If Not Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Mazurka\User\WorkShop\") Then
                        My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Mazurka\User\WorkShop\")
                    End If

                    If File.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Mazurka\User\WorkShop\myWorkShop.xml") = True Then
                        File.Delete(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Mazurka\User\WorkShop\myWorkShop.xml")
                    End If

                    ' Replaces the earlier file completely with the rebuilt document.
                    _SheetMusicXml.Save(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Mazurka\User\WorkShop\myWorkShop.xml")

                    _whatselected = ""
                    _NeedToSave = False

                    ToolStripButton3.DropDown.Close()
                    ToolStripButton3.DropDown.AutoClose = True

                    SheetMusicLibraryToolStripMenuItem.DropDown.Close()
                    SheetMusicLibraryToolStripMenuItem.DropDown.AutoClose = True

                    Form3.Focus()

                    SheetMusicLibraryToolStripMenuItem.DropDownItems.Clear()
                    _newPanelF5()

                    ' _LoadSheetMusic reads comppicture, lablabel and pathtag, which are set just
                    ' before each call.
                    For g As Integer = 0 To SM_path.Count - 1

                        comppicture = SM_composer(g)
                        lablabel = SM_title(g)
                        pathtag = SM_path(g)

                        _LoadSheetMusic()
                        tooltip1 = New ToolTip
                        tooltip1.SetToolTip(_OpenSMpbox, "Scroll Right to View Playlist")
                    Next

                End If

                ' Leaves after the first match; the loop bound was fixed before the removal.
                Exit Sub
            End If

        Next
    End Sub


End Class
