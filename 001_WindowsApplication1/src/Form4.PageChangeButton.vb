' Turns presses on one toolbar button into page turns, pause and resume, an auto mode start, or a
' change of input mode for the score shown on Form1. The handler first works out the page style
' from five menu items and whether Form1 has a loaded path. It then picks an action from the mouse
' button, the button's one-letter text and whether Timer1 is running. The letter "M", "U" or "A"
' is the shared state: "U" lets plain presses page, "A" lets a right press start auto mode, and
' left presses while Timer1 runs cycle the letter. Paging goes through Form1's methods, and the
' book and fading styles also switch two labels on Form3.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles MouseDown rather than Click so that left and right presses can be told apart. With
    ''' Form1.pathload empty it returns before touching any state. Each style case repeats the same
    ''' layout: paging with "U" and Timer1 off, auto start with "A", and the left-press letter
    ''' cycle.
    ''' </summary>
    Private Sub ToolStripButton4_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton4.MouseDown
        ' pageStyle is 0 for single or double tabs, 1 for auto scroll, 2 for book and 3 for fading.
        Dim pageStyle As Integer
        ' Tests run in this order and the first checked item wins. If no style item is checked, or
        ' no path is loaded, the handler exits.
        If SingleTabsToolStripMenuItem4.Checked = True AndAlso Form1.pathload <> "" Then
            pageStyle = 0
        ElseIf DoubleTabsToolStripMenuItem4.Checked = True AndAlso Form1.pathload <> "" Then
            ' Double tabs shares style 0 with single tabs, so both page through _PreviousPage and
            ' _NextPage.
            pageStyle = 0
        ElseIf AutoScrollToolStripMenuItem4.Checked = True AndAlso Form1.pathload <> "" Then
            pageStyle = 1
        ElseIf BookToolStripMenuItem4.Checked = True AndAlso Form1.pathload <> "" Then
            pageStyle = 2
        ElseIf FadingToolStripMenuItem4.Checked = True AndAlso Form1.pathload <> "" Then
            pageStyle = 3
        Else : Exit Sub
        End If

        Select Case pageStyle
            Case 0
                ' Paging needs Timer1 off. While the timer runs after a letter change, left
                ' presses fall through to the cycle below instead of turning a page.
                If e.Button = Windows.Forms.MouseButtons.Left AndAlso ToolStripButton4.Text = "U" AndAlso Timer1.Enabled = False Then
                    ' In the tab styles a left press steps back one page and a right press steps
                    ' forward one.
                    Form1._PreviousPage()
                ElseIf e.Button = Windows.Forms.MouseButtons.Right AndAlso ToolStripButton4.Text = "U" AndAlso Timer1.Enabled = False Then
                    Form1._NextPage()
                ElseIf e.Button = Windows.Forms.MouseButtons.Right AndAlso ToolStripButton4.Text = "A" AndAlso Timer1.Enabled = False Then
                    ' With TabControl3's first tab selected, the right press is ignored and auto
                    ' mode is not started.
                    If Form1.TabControl3.SelectedIndex = 0 Then Exit Sub
                    ' The start flag and both sound items are set before Start_Stop_AutoMode, so
                    ' the call runs with _autoStart at 1 and sound cleared on Form1 and on this
                    ' form.
                    Form1._autoStart = 1
                    Form1.SoundToolStripMenuItem.CheckState = CheckState.Unchecked
                    PositionMarkerWithSoundToolStripMenuItem.CheckState = CheckState.Unchecked
                    Form1.Start_Stop_AutoMode()
                ElseIf e.Button = Windows.Forms.MouseButtons.Left Then

                    ' Reached for any left press not taken above: "M" in any timer state, or "U"
                    ' or "A" with Timer1 running. With "A" and Timer1 off, none of the inner tests
                    ' match, so the press does nothing.
                    If ToolStripButton4.Text = "M" Then
                        ' Each letter change leaves exactly one of the Mouse, User and Auto menu
                        ' items checked, matching the letter shown.
                        Timer1.Enabled = False
                        MouseToolStripMenuItem.CheckState = CheckState.Unchecked
                        UserToolStripMenuItem.CheckState = CheckState.Checked
                        AutoToolStripMenuItem.CheckState = CheckState.Unchecked

                        ToolStripButton4.Text = "U"
                        ToolStripButton4.Image = My.Resources.User_Musician_icon
                        ToolStripButton4.ToolTipText = "User Option Selected"
                        ' Places the cursor at the button's Bounds origin plus 25,10, taken as
                        ' form client coordinates and converted to screen. For example, Bounds at
                        ' 100,0 gives client point 125,10.
                        Windows.Forms.Cursor.Position = Me.PointToScreen(New Point((ToolStripButton4.Bounds.X + 25), ToolStripButton4.Bounds.Y + 10))
                        ' Restarting Timer1 opens the window in which the next left press advances
                        ' the letter. The first tick comes after 1000 ms.
                        Timer1.Interval = 1000
                        Timer1.Enabled = True
                    ElseIf ToolStripButton4.Text = "U" AndAlso Timer1.Enabled = True Then
                        Timer1.Enabled = False
                        MouseToolStripMenuItem.CheckState = CheckState.Unchecked
                        UserToolStripMenuItem.CheckState = CheckState.Unchecked
                        AutoToolStripMenuItem.CheckState = CheckState.Checked

                        ToolStripButton4.Text = "A"
                        ToolStripButton4.Image = My.Resources.AutoMode_icon
                        ToolStripButton4.ToolTipText = "AutoMode Option Selected"
                        Windows.Forms.Cursor.Position = Me.PointToScreen(New Point((ToolStripButton4.Bounds.X + 25), ToolStripButton4.Bounds.Y + 10))
                        Timer1.Interval = 1000
                        Timer1.Enabled = True
                    ElseIf ToolStripButton4.Text = "A" AndAlso Timer1.Enabled = True Then
                        Timer1.Enabled = False
                        MouseToolStripMenuItem.CheckState = CheckState.Checked
                        UserToolStripMenuItem.CheckState = CheckState.Unchecked
                        AutoToolStripMenuItem.CheckState = CheckState.Unchecked

                        ToolStripButton4.Text = "M"
                        ToolStripButton4.Image = My.Resources.Mouse_icon
                        ToolStripButton4.ToolTipText = "Mouse Option Selected"
                        Windows.Forms.Cursor.Position = Me.PointToScreen(New Point((ToolStripButton4.Bounds.X + 25), ToolStripButton4.Bounds.Y + 10))
                    End If
                End If

            Case 1
                ' In auto scroll a left press on "U" pauses or resumes instead of stepping back.
                If e.Button = Windows.Forms.MouseButtons.Left AndAlso ToolStripButton4.Text = "U" AndAlso Timer1.Enabled = False Then
                    Form1._PauseResume()
                ElseIf e.Button = Windows.Forms.MouseButtons.Right AndAlso ToolStripButton4.Text = "U" AndAlso Timer1.Enabled = False Then
                    ' A page change starts only while T5tickJ has not passed totalPages1. With 10
                    ' pages, T5tickJ of 10 proceeds and 11 returns.
                    If Form1.T5tickJ > Form1.totalPages1 Then Exit Sub
                    Form1._BeginPageChange()
                ElseIf e.Button = Windows.Forms.MouseButtons.Right AndAlso ToolStripButton4.Text = "A" AndAlso Timer1.Enabled = False Then
                    ' Same auto start as the tab styles: ignored on TabControl3's first tab,
                    ' otherwise started with both sound items cleared.
                    If Form1.TabControl3.SelectedIndex = 0 Then Exit Sub
                    Form1._autoStart = 1
                    Form1.SoundToolStripMenuItem.CheckState = CheckState.Unchecked
                    PositionMarkerWithSoundToolStripMenuItem.CheckState = CheckState.Unchecked
                    Form1.Start_Stop_AutoMode()
                ElseIf e.Button = Windows.Forms.MouseButtons.Left Then

                    ' Same letter cycle as the tab styles, "M" to "U" to "A" and back, driven by
                    ' Timer1.
                    If ToolStripButton4.Text = "M" Then
                        Timer1.Enabled = False
                        MouseToolStripMenuItem.CheckState = CheckState.Unchecked
                        UserToolStripMenuItem.CheckState = CheckState.Checked
                        AutoToolStripMenuItem.CheckState = CheckState.Unchecked

                        ToolStripButton4.Text = "U"
                        ToolStripButton4.Image = My.Resources.User_Musician_icon
                        ToolStripButton4.ToolTipText = "User Option Selected"
                        Windows.Forms.Cursor.Position = Me.PointToScreen(New Point((ToolStripButton4.Bounds.X + 25), ToolStripButton4.Bounds.Y + 10))
                        Timer1.Interval = 1000
                        Timer1.Enabled = True
                    ElseIf ToolStripButton4.Text = "U" AndAlso Timer1.Enabled = True Then
                        Timer1.Enabled = False
                        MouseToolStripMenuItem.CheckState = CheckState.Unchecked
                        UserToolStripMenuItem.CheckState = CheckState.Unchecked
                        AutoToolStripMenuItem.CheckState = CheckState.Checked

                        ToolStripButton4.Text = "A"
                        ToolStripButton4.Image = My.Resources.AutoMode_icon
                        ToolStripButton4.ToolTipText = "AutoMode Option Selected"
                        Windows.Forms.Cursor.Position = Me.PointToScreen(New Point((ToolStripButton4.Bounds.X + 25), ToolStripButton4.Bounds.Y + 10))
                        Timer1.Interval = 1000
                        Timer1.Enabled = True
                    ElseIf ToolStripButton4.Text = "A" AndAlso Timer1.Enabled = True Then
                        Timer1.Enabled = False
                        MouseToolStripMenuItem.CheckState = CheckState.Checked
                        UserToolStripMenuItem.CheckState = CheckState.Unchecked
                        AutoToolStripMenuItem.CheckState = CheckState.Unchecked

                        ToolStripButton4.Text = "M"
                        ToolStripButton4.Image = My.Resources.Mouse_icon
                        ToolStripButton4.ToolTipText = "Mouse Option Selected"
                        Windows.Forms.Cursor.Position = Me.PointToScreen(New Point((ToolStripButton4.Bounds.X + 25), ToolStripButton4.Bounds.Y + 10))
                    End If
                End If

            Case 2
                ' Both book pictures must hold a tag other than "pglast". If either shows it, a
                ' press on "U" with Timer1 off matches no branch here or below and does nothing.
                If e.Button = Windows.Forms.MouseButtons.Left AndAlso ToolStripButton4.Text = "U" AndAlso Timer1.Enabled = False AndAlso Form1.TestPicture1.Tag <> "pglast" AndAlso Form1.TestPicture2.Tag <> "pglast" Then
                    Form1._PauseResume()
                ElseIf e.Button = Windows.Forms.MouseButtons.Right AndAlso ToolStripButton4.Text = "U" AndAlso Timer1.Enabled = False AndAlso Form1.TestPicture1.Tag <> "pglast" AndAlso Form1.TestPicture2.Tag <> "pglast" Then
                    ' The page change starts before the tags are read, so the comparison sees the
                    ' tags as they stand once _BeginPageChange returns.
                    Form1._BeginPageChange()
                    ' Tags are split on "g": "pg7" gives "p" and "7", and element 1, the text
                    ' after the first "g", is passed to _PageNumber. A tag with no "g" yields only
                    ' element 0, so GetValue(1) would throw IndexOutOfRangeException.
                    Dim tagParts1 As Array = Split(Form1.TestPicture1.Tag, "g")
                    Dim tagParts2 As Array = Split(Form1.TestPicture2.Tag, "g")
                    ' Results are held as Object, so the comparisons below are resolved at run
                    ' time on whatever _PageNumber returns.
                    Dim pageTurn1 As Object = Form1._PageNumber(tagParts1.GetValue(1))
                    Dim pageTurn2 As Object = Form1._PageNumber(tagParts2.GetValue(1))
                    ' Label3 is shown when TestPicture2 holds the higher value, and Label2 when
                    ' TestPicture1 does. With equal values both labels keep their current state.
                    ' The values are compared as numbers; "pglast" ranks above every page.
                    If pageTurn2 > pageTurn1 Then
                        Form3.Label3.BringToFront()
                        Form3.Label3.Visible = True
                        Form3.Label2.Visible = False
                        Form3.Label2.SendToBack()
                    ElseIf pageTurn1 > pageTurn2 Then
                        Form3.Label3.Visible = False
                        Form3.Label3.SendToBack()
                        Form3.Label2.Visible = True
                        Form3.Label2.BringToFront()
                    End If

                    Exit Sub
                ElseIf e.Button = Windows.Forms.MouseButtons.Right AndAlso ToolStripButton4.Text = "A" AndAlso Timer1.Enabled = False Then
                    If Form1.TabControl3.SelectedIndex = 0 Then Exit Sub
                    Form1._autoStart = 1
                    Form1.SoundToolStripMenuItem.CheckState = CheckState.Unchecked
                    PositionMarkerWithSoundToolStripMenuItem.CheckState = CheckState.Unchecked
                    Form1.Start_Stop_AutoMode()
                    Exit Sub
                ElseIf e.Button = Windows.Forms.MouseButtons.Left Then

                    ' The book style's letter cycle is the same as in the other styles and is not
                    ' guarded by the "pglast" tags.
                    If ToolStripButton4.Text = "M" Then
                        Timer1.Enabled = False
                        MouseToolStripMenuItem.CheckState = CheckState.Unchecked
                        UserToolStripMenuItem.CheckState = CheckState.Checked
                        AutoToolStripMenuItem.CheckState = CheckState.Unchecked

                        ToolStripButton4.Text = "U"
                        ToolStripButton4.Image = My.Resources.User_Musician_icon
                        ToolStripButton4.ToolTipText = "User Option Selected"
                        Windows.Forms.Cursor.Position = Me.PointToScreen(New Point((ToolStripButton4.Bounds.X + 25), ToolStripButton4.Bounds.Y + 10))
                        Timer1.Interval = 1000
                        Timer1.Enabled = True
                    ElseIf ToolStripButton4.Text = "U" AndAlso Timer1.Enabled = True Then
                        Timer1.Enabled = False
                        MouseToolStripMenuItem.CheckState = CheckState.Unchecked
                        UserToolStripMenuItem.CheckState = CheckState.Unchecked
                        AutoToolStripMenuItem.CheckState = CheckState.Checked

                        ToolStripButton4.Text = "A"
                        ToolStripButton4.Image = My.Resources.AutoMode_icon
                        ToolStripButton4.ToolTipText = "AutoMode Option Selected"
                        Windows.Forms.Cursor.Position = Me.PointToScreen(New Point((ToolStripButton4.Bounds.X + 25), ToolStripButton4.Bounds.Y + 10))
                        Timer1.Interval = 1000
                        Timer1.Enabled = True
                    ElseIf ToolStripButton4.Text = "A" AndAlso Timer1.Enabled = True Then
                        Timer1.Enabled = False
                        MouseToolStripMenuItem.CheckState = CheckState.Checked
                        UserToolStripMenuItem.CheckState = CheckState.Unchecked
                        AutoToolStripMenuItem.CheckState = CheckState.Unchecked

                        ToolStripButton4.Text = "M"
                        ToolStripButton4.Image = My.Resources.Mouse_icon
                        ToolStripButton4.ToolTipText = "Mouse Option Selected"
                        Windows.Forms.Cursor.Position = Me.PointToScreen(New Point((ToolStripButton4.Bounds.X + 25), ToolStripButton4.Bounds.Y + 10))
                    End If

                End If

            Case 3

                ' In fading style a left press on "U" pauses or resumes, with no last-page check.
                If e.Button = Windows.Forms.MouseButtons.Left AndAlso ToolStripButton4.Text = "U" AndAlso Timer1.Enabled = False Then
                    Form1._PauseResume()
                ElseIf e.Button = Windows.Forms.MouseButtons.Right AndAlso ToolStripButton4.Text = "U" AndAlso Timer1.Enabled = False Then

                    ' Unlike the book style, the fading branch reads TestPicture3 and TestPicture4
                    ' and checks neither tag for "pglast" before starting the change.
                    Form1._BeginPageChange()
                    ' The same "g" split as the book style: for "pg12", element 1 is "12".
                    Dim tagParts3 As Array = Split(Form1.TestPicture3.Tag, "g")
                    Dim tagParts4 As Array = Split(Form1.TestPicture4.Tag, "g")
                    Dim pageTurn3 As Object = Form1._PageNumber(tagParts3.GetValue(1))
                    Dim pageTurn4 As Object = Form1._PageNumber(tagParts4.GetValue(1))
                    ' Label3 is shown when TestPicture4's value is higher, and Label2 when
                    ' TestPicture3's is. Equal values change neither label. Here the hidden label
                    ' is only hidden and is not sent to the back.
                    If pageTurn3 < pageTurn4 Then
                        Form3.Label3.BringToFront()
                        Form3.Label3.Visible = True
                        Form3.Label2.Visible = False
                    ElseIf pageTurn4 < pageTurn3 Then
                        Form3.Label3.Visible = False
                        Form3.Label2.BringToFront()
                        Form3.Label2.Visible = True
                    End If

                Exit Sub
                ElseIf e.Button = Windows.Forms.MouseButtons.Right AndAlso ToolStripButton4.Text = "A" AndAlso Timer1.Enabled = False Then
                    ' Auto start is skipped on TabControl3's first tab, and otherwise runs with
                    ' both sound items cleared.
                    If Form1.TabControl3.SelectedIndex = 0 Then Exit Sub
                    Form1._autoStart = 1
                    Form1.SoundToolStripMenuItem.CheckState = CheckState.Unchecked
                    PositionMarkerWithSoundToolStripMenuItem.CheckState = CheckState.Unchecked
                    Form1.Start_Stop_AutoMode()
                    Exit Sub
                ElseIf e.Button = Windows.Forms.MouseButtons.Left Then

                    ' Fading uses the same three-letter cycle. From "M" a left press always moves
                    ' to "U" and starts the 1000 ms timer.
                    If ToolStripButton4.Text = "M" Then
                        Timer1.Enabled = False
                        MouseToolStripMenuItem.CheckState = CheckState.Unchecked
                        UserToolStripMenuItem.CheckState = CheckState.Checked
                        AutoToolStripMenuItem.CheckState = CheckState.Unchecked

                        ToolStripButton4.Text = "U"
                        ToolStripButton4.Image = My.Resources.User_Musician_icon
                        ToolStripButton4.ToolTipText = "User Option Selected"
                        Windows.Forms.Cursor.Position = Me.PointToScreen(New Point((ToolStripButton4.Bounds.X + 25), ToolStripButton4.Bounds.Y + 10))
                        Timer1.Interval = 1000
                        Timer1.Enabled = True
                    ElseIf ToolStripButton4.Text = "U" AndAlso Timer1.Enabled = True Then
                        Timer1.Enabled = False
                        MouseToolStripMenuItem.CheckState = CheckState.Unchecked
                        UserToolStripMenuItem.CheckState = CheckState.Unchecked
                        AutoToolStripMenuItem.CheckState = CheckState.Checked

                        ToolStripButton4.Text = "A"
                        ToolStripButton4.Image = My.Resources.AutoMode_icon
                        ToolStripButton4.ToolTipText = "AutoMode Option Selected"
                        Windows.Forms.Cursor.Position = Me.PointToScreen(New Point((ToolStripButton4.Bounds.X + 25), ToolStripButton4.Bounds.Y + 10))
                        Timer1.Interval = 1000
                        Timer1.Enabled = True
                    ElseIf ToolStripButton4.Text = "A" AndAlso Timer1.Enabled = True Then
                        Timer1.Enabled = False
                        MouseToolStripMenuItem.CheckState = CheckState.Checked
                        UserToolStripMenuItem.CheckState = CheckState.Unchecked
                        AutoToolStripMenuItem.CheckState = CheckState.Unchecked

                        ToolStripButton4.Text = "M"
                        ToolStripButton4.Image = My.Resources.Mouse_icon
                        ToolStripButton4.ToolTipText = "Mouse Option Selected"
                        ' The cursor is moved to the same offset from the button as in every other
                        ' letter change.
                        Windows.Forms.Cursor.Position = Me.PointToScreen(New Point((ToolStripButton4.Bounds.X + 25), ToolStripButton4.Bounds.Y + 10))
                    End If
                End If

        End Select


    End Sub

End Class
