' Form4 lets the user show Form3's page pointer, pick how pages turn, and map PageUp/PageDown to
' mouse clicks. The pointer handlers read the tags of two of Form1's test pictures and show
' Form3's Label3 or Label2 according to which page number is larger. ToolStripButton4's Text ("M",
' "U" or "A") records the page-turn option. Choosing User or Auto puts the cursor on that button
' and starts Timer1, which dims the form one second later. Leaving the button resumes Form1's
' paused timers, sets Previous/Next, restores opacity, resets the option to Mouse and may start
' auto mode. ProcessCmdKey turns the two page keys into synthesized clicks through user32's
' mouse_event.
Imports System.Threading
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds only the result of the latest ProcessCmdKey call; no other method in this file reads
    ''' it.
    ''' </summary>
    Dim bHandled As Boolean

    ''' <summary>
    ''' Win32 mouse_event with Integer flags; the click helpers pass zero offsets and no move flag,
    ''' so each event happens at the current cursor position.
    ''' </summary>
    Public Declare Sub mouse_event Lib "user32.dll" Alias "mouse_event" (ByVal dwFlags As Integer, ByVal dx As Integer, ByVal dy As Integer, ByVal cButtons As Integer, ByVal dwExtraInfo As IntPtr)


    Private Sub ToolStripButton13_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton13.Click


        ' The pointer can only change in Fading, Book or DoubleTabs mode; in any other mode the
        ' button does nothing.
        If FadingToolStripMenuItem4.Checked = True Or BookToolStripMenuItem4.Checked = True Or DoubleTabsToolStripMenuItem4.Checked = True Then

            ' A checked item means the pointer is shown, so this branch hides it.
            If ViewPagePointerToolStripMenuItem.CheckState = CheckState.Checked Then
                ViewPagePointerToolStripMenuItem.CheckState = CheckState.Unchecked
                ViewPagePointerToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                Form3.Label2.Visible = False
                Form3.Label3.Visible = False
                ToolStripButton13.ToolTipText = ("Show Page Pointer")
            Else
                ViewPagePointerToolStripMenuItem.CheckState = CheckState.Checked
                ViewPagePointerToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
                Dim firstPage, secondPage
                Dim firstTagParts, secondTagParts As Array
                ' The title of Form1.TabControl3's second tab picks the picture pair: "and" or
                ' "PageFlip" reads TestPicture1/2, "Fading" reads TestPicture3/4. "and" is tested
                ' first, so a title that contains both "and" and "Fading" uses pictures 1 and 2.
                If Form1.TabControl3.TabPages.Item(1).Text.ToString.Contains("and") Then
                    firstTagParts = Split(Form1.TestPicture1.Tag, "g")
                    secondTagParts = Split(Form1.TestPicture2.Tag, "g")
                Else
                    If Form1.TabControl3.TabPages.Item(1).Text.ToString.Contains("Fading") Then
                        firstTagParts = Split(Form1.TestPicture3.Tag, "g")
                        secondTagParts = Split(Form1.TestPicture4.Tag, "g")
                    Else
                        If Form1.TabControl3.TabPages.Item(1).Text.ToString.Contains("PageFlip") Then
                            firstTagParts = Split(Form1.TestPicture1.Tag, "g")
                            secondTagParts = Split(Form1.TestPicture2.Tag, "g")
                        End If
                    End If
                End If
                ' Tags have the form "pg<n>". Splitting on "g" gives {"p", "<n>"}, so index 1 is
                ' the page part; for example, "pg3" gives 3. "pglast" ranks above every number.
                firstPage = Form1._PageNumber(firstTagParts.GetValue(1))
                secondPage = Form1._PageNumber(secondTagParts.GetValue(1))

                ' For example, if the first tag is "pg5" and the second is "pg4", Label3 is
                ' brought forward and Label2 hidden. If the numbers are equal, neither branch runs
                ' and both labels stay hidden from the earlier state.
                If firstPage > secondPage And ViewPagePointerToolStripMenuItem.CheckState = CheckState.Checked Then
                    Form3.Label3.BringToFront()
                    Form3.Label3.Visible = True
                    Form3.Label2.Visible = False
                    Form3.Label2.SendToBack()
                Else
                    If secondPage > firstPage And ViewPagePointerToolStripMenuItem.CheckState = CheckState.Checked Then
                        Form3.Label3.Visible = False
                        Form3.Label3.SendToBack()
                        Form3.Label2.BringToFront()
                        Form3.Label2.Visible = True
                    End If
                End If
                ' The tooltip always names the opposite action to the pointer's current state.
                ToolStripButton13.ToolTipText = ("Hide Page Pointer")
            End If
        End If


    End Sub

    ''' <summary>
    ''' Syncs the labels and the toolbar tooltip with whatever check state the menu item has on
    ''' entry, using the same tag comparison as ToolStripButton13_Click.
    ''' </summary>
    Private Sub ViewPagePointerToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ViewPagePointerToolStripMenuItem.Click


        If FadingToolStripMenuItem4.Checked = True Or BookToolStripMenuItem4.Checked = True Or DoubleTabsToolStripMenuItem4.Checked = True Then
            If ViewPagePointerToolStripMenuItem.CheckState = CheckState.Checked Then
                ViewPagePointerToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
                ' On first load no tag comparison runs: Label2 is shown by default, and clearing
                ' firstload makes every later click compare the pages.
                If Form1.firstload = 1 Then
                    Form3.Label2.BringToFront()
                    Form3.Label2.Visible = True
                    Form3.Label3.SendToBack()
                    Form3.Label3.Visible = False
                    Form1.firstload = 0
                Else
                    Dim firstPage, secondPage
                    Dim firstTagParts, secondTagParts As Array
                    If Form1.TabControl3.TabPages.Item(1).Text.ToString.Contains("and") Then
                        firstTagParts = Split(Form1.TestPicture1.Tag, "g")
                        secondTagParts = Split(Form1.TestPicture2.Tag, "g")
                    Else
                        If Form1.TabControl3.TabPages.Item(1).Text.ToString.Contains("Fading") Then
                            firstTagParts = Split(Form1.TestPicture3.Tag, "g")
                            secondTagParts = Split(Form1.TestPicture4.Tag, "g")
                        Else
                            If Form1.TabControl3.TabPages.Item(1).Text.ToString.Contains("PageFlip") Then
                                firstTagParts = Split(Form1.TestPicture1.Tag, "g")
                                secondTagParts = Split(Form1.TestPicture2.Tag, "g")
                            End If
                        End If
                    End If
                    firstPage = Form1._PageNumber(firstTagParts.GetValue(1))
                    secondPage = Form1._PageNumber(secondTagParts.GetValue(1))

                    If firstPage > secondPage And ViewPagePointerToolStripMenuItem.CheckState = CheckState.Checked Then
                        Form3.Label3.BringToFront()
                        Form3.Label3.Visible = True
                        Form3.Label2.Visible = False
                        Form3.Label2.SendToBack()
                    Else
                        If secondPage > firstPage And ViewPagePointerToolStripMenuItem.CheckState = CheckState.Checked Then
                            Form3.Label3.Visible = False
                            Form3.Label3.SendToBack()
                            Form3.Label2.BringToFront()
                            Form3.Label2.Visible = True
                        End If
                    End If
                End If
                ToolStripButton13.ToolTipText = ("Hide Page Pointer")
            Else
                ViewPagePointerToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                Form3.Label2.Visible = False
                Form3.Label3.Visible = False

                ToolStripButton13.ToolTipText = ("Show Page Pointer")
            End If
        Else
            ' Outside Fading, Book and DoubleTabs mode the item is forced back to unchecked, so
            ' the pointer cannot be switched on there.
            ViewPagePointerToolStripMenuItem.CheckState = CheckState.Unchecked
        End If

    End Sub

    ''' <summary>
    ''' Reselecting Mouse when the button already shows "M" only restores the check mark and changes
    ''' nothing else.
    ''' </summary>
    Private Sub MouseToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MouseToolStripMenuItem.Click
        If ToolStripButton4.Text = "M" Then
            MouseToolStripMenuItem.Checked = True
            Return
        End If
        MouseToolStripMenuItem.Checked = True
        ToolStripButton4.Text = ("M")
        ToolStripButton4.Image = My.Resources.Resources.Mouse_icon
        ToolStripButton4.ToolTipText = ("Mouse Option Selected")
        UserToolStripMenuItem.Checked = False
        AutoToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Selecting User does nothing if it is already active. It is refused with a message in
    ''' AutoScroll, Book or Fading mode when Next is disabled, which these checks treat as the last
    ''' page.
    ''' </summary>
    Private Sub UserToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UserToolStripMenuItem.Click
        If ToolStripButton4.Text = "U" Then
            Return
        End If

        If AutoScrollToolStripMenuItem4.Checked = True And ToolStripButtonNext.Enabled = False Then
            MsgBox("   Auto Scroll Mode cannot be activated, because you are on the last page of the current composition. Select any of the previous pages and try again.", MsgBoxStyle.Exclamation, "Page Change Option...")
            Return
        End If


        If BookToolStripMenuItem4.Checked = True And ToolStripButtonNext.Enabled = False Then
            MsgBox("   Book Style Mode cannot be activated, because you are on the last page of the current composition. Select any of the previous pages and try again.", MsgBoxStyle.Exclamation, "Page Change Option...")
            Return
        End If


        If FadingToolStripMenuItem4.Checked = True And ToolStripButtonNext.Enabled = False Then
            MsgBox("   Fading Style Mode cannot be activated, because you are on the last page of the current composition. Select any of the previous pages and try again.", MsgBoxStyle.Exclamation, "Page Change Option...")
            Return
        End If

        ' Previous and Next stay as they are in Single or Double tabs mode; in every other mode
        ' both are disabled while the User option is being set.
        If SingleTabsToolStripMenuItem4.CheckState = CheckState.Checked Or DoubleTabsToolStripMenuItem4.CheckState = CheckState.Checked Then
        Else
            ToolStripButtonPrevious.Enabled = False
            ToolStripButtonNext.Enabled = False
        End If

        MouseToolStripMenuItem.CheckState = CheckState.Unchecked
        UserToolStripMenuItem.CheckState = CheckState.Checked
        AutoToolStripMenuItem.CheckState = CheckState.Unchecked
        ToolStripButton4.Text = ("U")
        ToolStripButton4.Image = My.Resources.Resources.User_Musician_icon
        ToolStripButton4.ToolTipText = ("User Option Selected")
        ' Moves the cursor onto ToolStripButton4: 25 px right and 10 px down from its bounds
        ' origin, converted to screen coordinates through this form. Because the cursor is then on
        ' the button, the next move away raises ToolStripButton4_MouseLeave, which resumes
        ' playback.
        System.Windows.Forms.Cursor.Position = Me.PointToScreen(New Point(ToolStripButton4.Bounds.X + 25, ToolStripButton4.Bounds.Y + 10))
        ' Starts a one-shot, one-second delay; Timer1_Tick then dims the form.
        Timer1.Interval = 1000
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Same steps as the User option but with none of its last-page checks, and Previous/Next are
    ''' left untouched.
    ''' </summary>
    Private Sub AutoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AutoToolStripMenuItem.Click
        If ToolStripButton4.Text = "A" Then
            Return
        End If
        MouseToolStripMenuItem.Checked = False
        UserToolStripMenuItem.Checked = False
        AutoToolStripMenuItem.Checked = True
        ToolStripButton4.Text = ("A")
        ToolStripButton4.Image = My.Resources.Resources.AutoMode_icon
        ToolStripButton4.ToolTipText = ("AutoMode Option Selected")
        System.Windows.Forms.Cursor.Position = Me.PointToScreen(New Point(ToolStripButton4.Bounds.X + 25, ToolStripButton4.Bounds.Y + 10))
        Timer1.Interval = 1000
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Fades the form to 5% opacity and stops Timer1, so it fires only once per start. MouseLeave
    ''' restores the opacity.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        Me.Opacity = 0.05
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Leaving the button resumes the mode selected in the Tabs menu, refreshes Previous/Next, and
    ''' then always resets the page-turn option to Mouse.
    ''' </summary>
    Private Sub ToolStripButton4_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ToolStripButton4.MouseLeave
        ' AutoScroll with User: if Timer5 was running or paused, it restarts with T5tickI set to
        ' TestPicture2D's height minus 4 and the pause cleared. Then Previous is disabled on
        ' "pg0", and Next is disabled once T5tickJ reaches totalPages1.
        If AutoScrollToolStripMenuItem4.Checked = True And ToolStripButton4.Text = "U" Then

            If Form1.Timer5.Enabled = True Or Form1.pause = True Then
                Form1.Timer5.Enabled = True
                Form1.T5tickI = Form1.TestPicture2D.Height - 4
                Form1.pause = False
                If Form1.TestPictureD.Tag = "pg0" Then
                    ToolStripButtonPrevious.Enabled = False
                    ToolStripButtonNext.Enabled = True
                Else
                    If Form1.T5tickJ >= Form1.totalPages1 Then
                        ToolStripButtonNext.Enabled = False
                        ToolStripButtonPrevious.Enabled = True
                    Else
                        ToolStripButtonPrevious.Enabled = True
                        ToolStripButtonNext.Enabled = True
                    End If
                End If
            Else
                ' Reached when Timer5 was neither running nor paused; only the Previous/Next
                ' states are refreshed, by the same rules.
                If AutoScrollToolStripMenuItem4.Checked = True Then
                    If Form1.TestPictureD.Tag = "pg0" Then
                        ToolStripButtonPrevious.Enabled = False
                        ToolStripButtonNext.Enabled = True
                    Else

                        If Form1.T5tickJ >= Form1.totalPages1 Then
                            ToolStripButtonNext.Enabled = False
                            ToolStripButtonPrevious.Enabled = True
                        Else
                            ToolStripButtonNext.Enabled = True
                            ToolStripButtonPrevious.Enabled = True
                        End If
                    End If
                End If
            End If
        Else

            ' DoubleTabs with User needs no resume step here, so this case falls straight through
            ' to the common reset below.
            If DoubleTabsToolStripMenuItem4.Checked = True And ToolStripButton4.Text = "U" Then
            Else
                If BookToolStripMenuItem4.Checked = True And ToolStripButton4.Text = "U" Then
                    ' Book with User: restarts Timer6 if it was running or paused. Depending on
                    ' which of book_parzysty or book_nieparzysty is 1, it sets either Book2X to
                    ' the combined width of TestPicture11 and TestPicture22, or Book1X to 5.
                    If Form1.Timer6.Enabled = True Or Form1.pause = True Then
                        Form1.Timer6.Enabled = True
                        Form1.pause = False
                        If Form1.book_parzysty = 1 Then
                            Form1.Book2X = Form1.TestPicture11.Width + Form1.TestPicture22.Width
                        Else
                            If Form1.book_nieparzysty = 1 Then
                                Form1.Book1X = 5
                            End If
                        End If

                        ' "pglast" on either visible page disables Next. It is tested before
                        ' "pg0", so the last page wins if both conditions hold.
                        If Form1.TestPicture1.Tag = "pglast" Or Form1.TestPicture2.Tag = "pglast" Then
                            ToolStripButtonPrevious.Enabled = True
                            ToolStripButtonNext.Enabled = False

                        Else
                            ToolStripButtonPrevious.Enabled = True
                            ToolStripButtonNext.Enabled = True

                        End If
                    Else
                        ' Without a resume, the same tag rules apply, plus Previous is disabled
                        ' when TestPicture1 is on "pg0".
                        If Form1.TestPicture1.Tag = "pglast" Or Form1.TestPicture2.Tag = "pglast" Then
                            ToolStripButtonPrevious.Enabled = True
                            ToolStripButtonNext.Enabled = False

                        Else
                            If Form1.TestPicture1.Tag = "pg0" Then
                                ToolStripButtonPrevious.Enabled = False
                                ToolStripButtonNext.Enabled = True


                            Else
                                ToolStripButtonPrevious.Enabled = True
                                ToolStripButtonNext.Enabled = True

                            End If
                        End If
                    End If
                Else
                    If FadingToolStripMenuItem4.Checked = True And ToolStripButton4.Text = "U" Then
                        ' And binds tighter than Or, so this reads Timer3.Enabled Or (pause And
                        ' _WhichTimer = 3). A running Timer3 resumes even when _WhichTimer is 4.
                        ' Resuming sets _fadeOpacity to 0.91 and _endfading to True.
                        If Form1.Timer3.Enabled = True Or Form1.pause = True And Form1._WhichTimer = 3 Then
                            Form1.Timer3.Enabled = True
                            Form1.pause = False
                            Form5._endfading = True
                            Form1._fadeOpacity = 0.91

                        Else
                            ' Same precedence: Timer4.Enabled Or (pause And _WhichTimer = 4);
                            ' resuming here starts the fade from opacity 0.09.
                            If Form1.Timer4.Enabled = True Or Form1.pause = True And Form1._WhichTimer = 4 Then
                                Form1.Timer4.Enabled = True
                                Form1.pause = False
                                Form1._fadeOpacity = 0.09
                            End If

                        End If
                        ' Pumps pending window messages, then blocks the UI thread for 100 ms
                        ' before the picture tags are read for Previous/Next.
                        Application.DoEvents()
                        Thread.Sleep(100)

                        ' Fading mode reads TestPicture3/4. "pglast" on either picture disables
                        ' Next, and "pg0" on TestPicture3 disables Previous.
                        If Form1.TestPicture3.Tag = "pglast" Or Form1.TestPicture4.Tag = "pglast" Then
                            ToolStripButtonPrevious.Enabled = True
                            ToolStripButtonNext.Enabled = False

                        Else
                            If Form1.TestPicture3.Tag = "pg0" Then
                                ToolStripButtonPrevious.Enabled = False
                                ToolStripButtonNext.Enabled = True

                            Else
                                ToolStripButtonPrevious.Enabled = True
                                ToolStripButtonNext.Enabled = True
                            End If
                        End If


                    Else
                    End If
                End If
            End If
        End If

        ' Undoes Timer1's 5% dim: 95% opacity while Form3.Panel1 is visible, otherwise fully
        ' opaque.
        If Form3.Panel1.Visible = True Then
            Me.Opacity = 0.95
        Else
            Me.Opacity = 1
        End If

        ' Stops a pending Timer1 tick; without this, leaving within one second would let the tick
        ' dim the form after it was restored.
        Timer1.Enabled = False

        ' Every leave resets the option to Mouse, whichever option was active, so User and Auto
        ' last only while the cursor is on the button.
        MouseToolStripMenuItem.Checked = True
        UserToolStripMenuItem.Checked = False
        AutoToolStripMenuItem.Checked = False
        If ToolStripButton4.Text = "M" Then
        Else
            ToolStripButton4.Text = ("M")
            ToolStripButton4.Image = My.Resources.Resources.Mouse_icon
            ToolStripButton4.ToolTipText = ("Mouse Option Selected")
        End If
        ToolStripButton5.Enabled = True
        ToolStripButton7.Enabled = True
        Form1.ToolStripButton4.Enabled = True
        Form1.ToolStripButton5.Enabled = True

        ' _autoStart is a one-shot flag and is cleared first. Auto mode is started with sound and
        ' the position marker turned on, and ToolStripButton4 and Form1.ToolStripButton1 are
        ' disabled. markerOffset is set to 35 only after Start_Stop_AutoMode returns, so that call
        ' still sees the previous value.
        If Form1._autoStart = 1 Then
            Form1._autoStart = 0
            Form1.ToolStripButton6.Enabled = True
            Form1.ToolStripButton17.Enabled = True
            Me.Cursor = Cursors.Arrow
            ToolStripButton4.Enabled = False
            Form1.ToolStripButton1.Enabled = False
            PositionMarkerWithSoundToolStripMenuItem.CheckState = CheckState.Checked
            Form1.SoundToolStripMenuItem.CheckState = CheckState.Checked
            Form1.Start_Stop_AutoMode()
            Form1.markerOffset = 35
        End If

    End Sub

    ''' <summary>
    ''' Sends a right-button down (&amp;H8) then up (&amp;H10), a full right click at the cursor.
    ''' </summary>
    Public Sub Do_RMouseClick()
        mouse_event(&H8, 0, 0, 0, 0)
        mouse_event(&H10, 0, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' Sends a left-button down (2) then up (4), a full left click at the cursor.
    ''' </summary>
    Public Sub Do_LMouseClick()
        mouse_event(2, 0, 0, 0, 0)
        mouse_event(4, 0, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' PageUp becomes a right click and PageDown a left click at wherever the cursor is. Returning
    ''' True stops either key from reaching controls; every other key goes to the base handling and
    ''' returns its result.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean

        Select Case keyData

            Case Keys.PageUp
                Do_RMouseClick()
                bHandled = True
            Case Keys.PageDown
                Do_LMouseClick()
                bHandled = True
            Case Else
                bHandled = MyBase.ProcessCmdKey(msg, keyData)

        End Select
        Return bHandled
    End Function

End Class
