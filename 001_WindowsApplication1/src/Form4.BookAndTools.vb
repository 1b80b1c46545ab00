' Handles the toolbar window's commands, mostly by writing straight into the default instances of
' Form1 and Form5. The book-style menu command unchecks whichever style item was active, checks
' Book, and then reshapes Form1's TabControl3 before calling Form1's book routines; all the layout
' work is skipped while Form3 is hidden. The zoom buttons clear four Form1 counters and then
' delegate to Form1's zoom routines. The tempo editor is mirrored into Form1 and also picks the
' metronome sound's resource, and a last button brings an external recorder forward, starts it, or
' offers to install it.
Imports System.IO

Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the first checked style item in this order is handled: Single Tabs, Auto Scroll, Double
    ''' Tabs, Book, Fading. If none is checked, nothing happens.
    ''' </summary>
    Private Sub BookToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BookToolStripMenuItem4.Click
        If SingleTabsToolStripMenuItem4.Checked = True Then

            SingleTabsToolStripMenuItem4.CheckState = CheckState.Unchecked
            BookToolStripMenuItem4.CheckState = CheckState.Checked

            SingleTabsToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            BookToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.Text

            ' The menu check states above are already switched when this exits, so the menu shows
            ' Book even though Form1's layout, zoom label and Form5._DisplayIs are left unchanged
            ' while Form3 is hidden.
            If Form3.Visible = True Then Else Exit Sub
            Form1.TabControl3.Width = 1752
            Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height

            Form1.SingleTabsStyleToolStripMenuItem1.CheckState = CheckState.Unchecked
            Form1.BookStyleToolStripMenuItem1.Checked = True

            ' imgx and imgy are set to 0 and 1 in every branch that switches style, before the
            ' book routines run.
            Form1.imgx = 0
            Form1.imgy = 1

            ToolStripLabel1.Text = "100%"

            ' Decides between centring and filling the screen. On a 1920-wide screen X is 960 -
            ' 876 = 84, so the control is centred at 1752 wide; on a 1600-wide screen X is 800 -
            ' 876 = -76, so it fills the whole screen from the origin.
            Dim centredLocation As New Point(Screen.PrimaryScreen.Bounds.Width / 2 - Form1.TabControl3.Width / 2, 0)
            If centredLocation.X <= 0 Then
                Form1.TabControl3.Size = New Point(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height)
                Form1.TabControl3.Location = New Point(0, 0)
                ' DoEvents lets queued window messages, such as the resize just made, be processed
                ' before the book routines run; the centred branch instead runs them first.
                Application.DoEvents()
                Form1._BookFormToolStrip()
                Form1._BookStyle_ImageToImage()
            Else
                Form1.TabControl3.Size = New Point(1752, Screen.PrimaryScreen.Bounds.Height)
                Form1.TabControl3.Location = New Point(Screen.PrimaryScreen.Bounds.Width / 2 - Form1.TabControl3.Width / 2, 0)
                Form1._BookFormToolStrip()
                Form1._BookStyle_ImageToImage()
                Application.DoEvents()
            End If

            ' Set last, so it is only reached when Form3 is visible and the layout has been
            ' rebuilt.
            Form5._DisplayIs = "double"

        ElseIf AutoScrollToolStripMenuItem4.Checked = True Then

            AutoScrollToolStripMenuItem4.CheckState = CheckState.Unchecked
            BookToolStripMenuItem4.CheckState = CheckState.Checked

            AutoScrollToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            BookToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.Text

            ' Same flow as the Single Tabs branch, only unchecking Form1's Auto Scroll item
            ' instead.
            If Form3.Visible = True Then Else Exit Sub
            Form1.TabControl3.Width = 1752
            Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height

            Form1.AutoScrollToolStripMenuItem1.CheckState = CheckState.Unchecked
            Form1.BookStyleToolStripMenuItem1.Checked = True

            Form1.imgx = 0
            Form1.imgy = 1

            ToolStripLabel1.Text = "100%"

            Dim centredLocation As New Point(Screen.PrimaryScreen.Bounds.Width / 2 - Form1.TabControl3.Width / 2, 0)
            If centredLocation.X <= 0 Then
                Form1.TabControl3.Size = New Point(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height)
                Form1.TabControl3.Location = New Point(0, 0)
                Application.DoEvents()
                Form1._BookFormToolStrip()
                Form1._BookStyle_ImageToImage()
            Else
                Form1.TabControl3.Size = New Point(1752, Screen.PrimaryScreen.Bounds.Height)
                Form1.TabControl3.Location = New Point(Screen.PrimaryScreen.Bounds.Width / 2 - Form1.TabControl3.Width / 2, 0)
                Form1._BookFormToolStrip()
                Form1._BookStyle_ImageToImage()
                Application.DoEvents()
            End If

            Form5._DisplayIs = "double"

        ElseIf DoubleTabsToolStripMenuItem4.Checked = True Then

            DoubleTabsToolStripMenuItem4.CheckState = CheckState.Unchecked
            BookToolStripMenuItem4.CheckState = CheckState.Checked

            DoubleTabsToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            BookToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.Text

            ' Unlike the two branches above, this one and the Fading branch keep TabControl3's
            ' current size and location and only run the book routines.
            If Form3.Visible = True Then Else Exit Sub

            Form1.DoubleTabsStyleToolStripMenuItem1.CheckState = CheckState.Unchecked
            Form1.BookStyleToolStripMenuItem1.Checked = True

            Form1.imgx = 0
            Form1.imgy = 1

            ToolStripLabel1.Text = "100%"

            Form1._BookFormToolStrip()
            Form1._BookStyle_ImageToImage()

            Form5._DisplayIs = "double"

        ElseIf BookToolStripMenuItem4.Checked = True Then

            ' Book is already active, so only its check state is reasserted and no layout work
            ' runs.
            BookToolStripMenuItem4.CheckState = CheckState.Checked

        ElseIf FadingToolStripMenuItem4.Checked = True Then

            FadingToolStripMenuItem4.CheckState = CheckState.Unchecked
            BookToolStripMenuItem4.CheckState = CheckState.Checked

            FadingToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            BookToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.Text

            If Form3.Visible = True Then Else Exit Sub

            Form1.FadingStyleToolStripMenuItem1.CheckState = CheckState.Unchecked
            Form1.BookStyleToolStripMenuItem1.Checked = True

            Form1.imgx = 0
            Form1.imgy = 1

            ToolStripLabel1.Text = "100%"

            Form1._BookFormToolStrip()
            Form1._BookStyle_ImageToImage()

            Form5._DisplayIs = "double"

        End If
    End Sub
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click

        ' All four Form1 counters are cleared before every zoom step, the same for zoom in and
        ' zoom out.
        Form1.FadeEnded33_F4 = 0
        Form1.FadeEnded44_F4 = 0
        Form1.BookEnded11_F4 = 0
        Form1.BookEnded22_F4 = 0

        Form1._ZoomPlusClick()

    End Sub
    ''' <summary>
    ''' Mirrors ToolStripButton5, calling Form1's zoom-out routine instead.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click

        Form1.FadeEnded33_F4 = 0
        Form1.FadeEnded44_F4 = 0
        Form1.BookEnded11_F4 = 0
        Form1.BookEnded22_F4 = 0

        Form1._ZoomMinusClick()

    End Sub
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        ' Changes made while this window is hidden are not copied to Form1.
        If Me.Visible = True Then
            ' The tooltip text is used as the state flag: it reads "Stop Position Marker" while
            ' the marker runs, so the button is clicked to stop it first; DoEvents and a 20 ms
            ' pause give the stop time to take effect before the tempo changes.
            If ToolStripButton2.ToolTipText = "Stop Position Marker" Then
                ToolStripButton2.PerformClick()
                Application.DoEvents()
                System.Threading.Thread.Sleep(20)
            End If

            ' The split button shows the new tempo as text, so both Form1 controls match this
            ' editor.
            Form1.NumericUpDown1.Value = NumericUpDown1.Value
            Form1.ToolStripSplitButton1.Text = NumericUpDown1.Value

        End If
    End Sub

    ''' <summary>
    ''' The virtual metronome: its beat for each tempo is a sound of part 002 (MetroBeet40 to
    ''' MetroBeet208), played over and over until it is stopped.
    ''' </summary>
    Private metronome As New System.Media.SoundPlayer

    ''' <summary>
    ''' Starts the metronome at the tempo of the BPM editor (40 to 208), or stops it when it is
    ''' running. The pressed look of the button shows that it runs.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        If ToolStripButton8.Checked = False Then
            ' The resource name is built from the tempo, for example 120 becomes "MetroBeet120".
            ' The tempo is read only when starting, so editing it while the loop plays has no
            ' effect until the metronome is stopped and started again.
            metronome.Stream = Global.My.Resources.Resources.ResourceManager.GetStream("MetroBeet" & CInt(NumericUpDown1.Value), Global.My.Resources.Resources.Culture)
            metronome.PlayLooping()
            ToolStripButton8.Checked = True
        Else
            ' The button's Checked state is the only record of whether the loop is playing, so it
            ' is cleared together with the sound.
            metronome.Stop()
            ToolStripButton8.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' The metronome does not outlast the toolbar (Return or Close Application).
    ''' </summary>
    Private Sub Form4_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        metronome.Stop()
    End Sub
    Private Sub ToolStripButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton14.Click

        ' Dropped so that the recorder window can come in front of this toolbar.
        Me.TopMost = False

        ' An already running recorder is only brought forward: Form1's recorder menu, button image
        ' and tooltip are switched to it unconditionally.
        If Process.GetProcessesByName("audacity").Length >= 1 = True Then

            Form1.AudacitySoundRecorderToolStripMenuItem.CheckState = CheckState.Checked
            Form1.WindowsSoundRecorderToolStripMenuItem.CheckState = CheckState.Unchecked
            Form1.ToolStripButton24.Image = My.Resources.Audacity_icon
            Form1.ToolStripButton24.ToolTipText = "Audacity Sound Recorder"

            Dim procslist() As Process = Process.GetProcesses()

            Dim i As Integer = 0
            ' Looks for the first process whose name contains the text, a case-sensitive match
            ' unlike the lookup above, and stops after activating it.
            While i < procslist.Length
                Dim p As Process = procslist(i) ' the current process

                If p.ProcessName.ToString().Contains("audacity") Then

                    Dim procid As Integer = p.Id
                    Dim MSHandle As Integer = API.GetFirstWindowHandle("audacity")
                    AppActivate(procid)

                    ' A minimized window is not shown by AppActivate alone, so it is restored
                    ' through the handle.
                    If API.IsMinimized(MSHandle) Then
                        API.ShowWindow(MSHandle)
                    End If

                    Exit While
                End If
                i += 1
            End While

        Else

            Try

                ' The double negative reduces to "either install folder exists". With neither
                ' folder present the inner test is True, the comparison with False fails, and
                ' control goes to the install branch.
                If (Not My.Computer.FileSystem.DirectoryExists("C:\Program Files\Audacity\") AndAlso Not My.Computer.FileSystem.DirectoryExists("C:\Program Files (x86)\Audacity\")) = False Then

                    Dim PSI As New ProcessStartInfo
                    ' The 64-bit Program Files folder wins when both exist.
                    If My.Computer.FileSystem.DirectoryExists("C:\Program Files\Audacity\") Then
                        PSI.FileName = "C:\Program Files\Audacity\Audacity"
                    ElseIf My.Computer.FileSystem.DirectoryExists("C:\Program Files (x86)\Audacity\") Then
                        PSI.FileName = "C:\Program Files (x86)\Audacity\Audacity"
                    End If
                    PSI.CreateNoWindow = True
                    PSI.WindowStyle = ProcessWindowStyle.Normal
                    Dim PR2 As Process = Process.Start(PSI)
                    Form1.AudacitySoundRecorderToolStripMenuItem.CheckState = CheckState.Checked

                    ' Form1's button image and tooltip change only when the Windows recorder was
                    ' the selected one.
                    If Form1.WindowsSoundRecorderToolStripMenuItem.CheckState = CheckState.Checked Then
                        Form1.WindowsSoundRecorderToolStripMenuItem.CheckState = CheckState.Unchecked
                        Form1.ToolStripButton24.Image = My.Resources.Audacity_icon
                        Form1.ToolStripButton24.ToolTipText = "Audacity Sound Recorder"
                    End If

                    Exit Sub

                Else

                    ' Without the bundled installer nothing can be offered, so the user is told
                    ' and nothing starts.
                    If Not File.Exists("C:\Users\Public\Mazurka Public\Programs\Audacity\Audacity-win-2.0.2.exe") Then
                        MsgBox("   The application cannot install Audacity Audio Recorder. File could be corrupted or missing from the 'C:\Public\Mazurka Public\' folder. Confirm that file exists and try again. ", MsgBoxStyle.Exclamation, "Install Application")
                        Exit Sub
                    End If

                    ' Only Yes launches the installer. The menu state is not changed here, so the
                    ' next click checks the folders again.
                    Dim Msg As MsgBoxResult = MsgBox("   The Audacity Audio Recorder has not been properly install on your computer yet. Would you like to start the process now ?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Install Application")

                    If Msg = MsgBoxResult.No Then
                        Exit Sub
                    ElseIf Msg = MsgBoxResult.Yes Then
                        Dim PSI As New ProcessStartInfo
                        PSI.FileName = "C:\Users\Public\Mazurka Public\Programs\Audacity\Audacity-win-2.0.2.exe"
                        Dim PR2 As Process = Process.Start(PSI)
                    End If
                End If
            Catch ex As Exception
                ' Any failure to start the recorder or the installer ends here with the
                ' exception's message.
                MsgBox("   The Audacity Audio Recorder cannot be started. " & ex.Message, MsgBoxStyle.Exclamation, "Audacity Audio Recorder")
            End Try
        End If
    End Sub

End Class
