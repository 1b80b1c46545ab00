' Turns mouse presses on ToolStripButton10 into either page actions on Form1 or a change of the
' button's own mode, but only while Form3.Panel1 is shown. The button's Text ("M", "U" or "A")
' holds the mode, and whether Timer3 is enabled decides if a left press steps that mode or acts on
' pages. The layout ticked in the menu picks the page actions. Tab modes step pages back and
' forward, while the other layouts pause or resume and begin a page change through Form1. Book and
' fading layouts then read page numbers from two pictures' Tags and show Label2 or Label3 on Form3
' to match.
Partial Public Class Form5
    Inherits System.Windows.Forms.Form

#Region "Controling"
    ''' <summary>
    ''' Runs on MouseDown, so the action fires on press rather than on click. e.Button picks between
    ''' left and right, and any other button falls through every branch without effect.
    ''' </summary>
    Private Sub ToolStripButton10_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton10.MouseDown
        ' With Panel1 hidden on Form3 (reached through its default form instance), no branch runs,
        ' so a press changes neither mode nor page.
        If Form3.Panel1.Visible = True Then
            Dim tabsMode As Integer
            ' tabsMode is 1 when either tab mode is ticked. Otherwise the auto-scroll, book and fading
            ' layouts are tried in that order, and if none is ticked the press does nothing.
            If SingleTabsModeToolStripMenuItem.Checked = False And DoubleTabsModeToolStripMenuItem.Checked = False Then
                tabsMode = 0
            Else
                tabsMode = 1
            End If
            ' ret/ret1 and page3/page4 hold whatever _PageNumber returns as Object, so the
            ' comparisons further down are late-bound on those values.
            Dim ret, ret1 As Object
            Dim arr1, arr2 As Array
            Dim page3, page4 As Object
            Dim arr3, arr4 As Array
            Dim recta, rect As Rectangle
            Dim pos As Point
            ' Tab modes take priority: when either is ticked, the auto-scroll, book and fading
            ' items are not looked at even if one of them is also ticked.
            If tabsMode = 1 Then
                ' A "U" press with Timer3 stopped is a page action: left goes to the previous
                ' page, right to the next. Both checks come before the left-press mode step, so a
                ' left press on "U" only steps the mode while Timer3 is running.
                If e.Button = MouseButtons.Left And ToolStripButton10.Text = "U" And Timer3.Enabled = False Then
                    Form1._PreviousPage()
                ElseIf e.Button = MouseButtons.Right And ToolStripButton10.Text = "U" And Timer3.Enabled = False Then
                    Form1._NextPage()
                ElseIf e.Button = MouseButtons.Left Then
                    If ToolStripButton10.Text = "M" Then
                        ' Stopping and then restarting Timer3 starts its 1000 ms interval afresh
                        ' from this press. While it stays enabled, a further left press moves on
                        ' to "A" instead of calling _PreviousPage.
                        Timer3.Enabled = False
                        ' After each step exactly one of the three menu items is checked, and it
                        ' matches the Text, Image and ToolTipText set on the button with it.
                        MouseToolStripMenuItem.CheckState = CheckState.Unchecked
                        UserToolStripMenuItem.CheckState = CheckState.Checked
                        AutomaticToolStripMenuItem.CheckState = CheckState.Unchecked
                        ToolStripButton10.Text = "U"
                        ToolStripButton10.Image = My.Resources.User_Musician_icon
                        ToolStripButton10.ToolTipText = "User Option Selected"
                        ' Puts the pointer 25 px right of and 10 px below the button's Bounds
                        ' origin, taken as form client coordinates and converted to screen. With
                        ' Bounds at (100, 2) the pointer goes to client point (125, 12).
                        Cursor.Position = Me.PointToScreen(New Point(ToolStripButton10.Bounds.X + 25, ToolStripButton10.Bounds.Y + 10))
                        Timer3.Interval = 1000
                        Timer3.Enabled = True
                    ElseIf ToolStripButton10.Text = "U" And Timer3.Enabled = True Then
                        Timer3.Enabled = False
                        MouseToolStripMenuItem.CheckState = CheckState.Unchecked
                        UserToolStripMenuItem.CheckState = CheckState.Unchecked
                        AutomaticToolStripMenuItem.CheckState = CheckState.Checked
                        ToolStripButton10.Text = "A"
                        ToolStripButton10.Image = My.Resources.AutoMode_icon
                        ToolStripButton10.ToolTipText = "AutoMode Option Selected"
                        Cursor.Position = Me.PointToScreen(New Point(ToolStripButton10.Bounds.X + 25, ToolStripButton10.Bounds.Y + 10))
                        Timer3.Interval = 1000
                        Timer3.Enabled = True
                    ElseIf ToolStripButton10.Text = "A" And Timer3.Enabled = True Then
                        ' Going to "M" stops Timer3 without restarting it, so the next left press,
                        ' which always takes the "M" branch, starts the cycle again at "U".
                        Timer3.Enabled = False
                        MouseToolStripMenuItem.CheckState = CheckState.Checked
                        UserToolStripMenuItem.CheckState = CheckState.Unchecked
                        AutomaticToolStripMenuItem.CheckState = CheckState.Unchecked
                        ToolStripButton10.Text = "M"
                        ToolStripButton10.Image = My.Resources.Mouse_icon
                        ToolStripButton10.ToolTipText = "Mouse Option Selected"
                        Cursor.Position = Me.PointToScreen(New Point(ToolStripButton10.Bounds.X + 25, ToolStripButton10.Bounds.Y + 10))
                    End If
                End If
            ElseIf AutoScrollToolStripMenuItem.Checked = True Then
                If e.Button = MouseButtons.Left And ToolStripButton10.Text = "U" And Timer3.Enabled = False Then
                    Form1._PauseResume()
                ElseIf e.Button = MouseButtons.Right And ToolStripButton10.Text = "U" And Timer3.Enabled = False Then
                    ' When T5tickJ is already past totalPages1, Exit Sub leaves the whole handler
                    ' and _BeginPageChange is not called. For example, T5tickJ 11 with totalPages1
                    ' 10 stops here, while 10 and 10 goes on.
                    If Form1.T5tickJ > Form1.totalPages1 Then Exit Sub
                    Form1._BeginPageChange()
                ElseIf e.Button = MouseButtons.Left Then
                    If ToolStripButton10.Text = "M" Then
                        Timer3.Enabled = False
                        MouseToolStripMenuItem.CheckState = CheckState.Unchecked
                        UserToolStripMenuItem.CheckState = CheckState.Checked
                        AutomaticToolStripMenuItem.CheckState = CheckState.Unchecked
                        ToolStripButton10.Text = "U"
                        ToolStripButton10.Image = My.Resources.User_Musician_icon
                        ToolStripButton10.ToolTipText = "User Option Selected"
                        Cursor.Position = Me.PointToScreen(New Point(ToolStripButton10.Bounds.X + 25, ToolStripButton10.Bounds.Y + 10))
                        Timer3.Interval = 1000
                        Timer3.Enabled = True
                    ElseIf ToolStripButton10.Text = "U" And Timer3.Enabled = True Then
                        Timer3.Enabled = False
                        MouseToolStripMenuItem.CheckState = CheckState.Unchecked
                        UserToolStripMenuItem.CheckState = CheckState.Unchecked
                        AutomaticToolStripMenuItem.CheckState = CheckState.Checked
                        ToolStripButton10.Text = "A"
                        ToolStripButton10.Image = My.Resources.AutoMode_icon
                        ToolStripButton10.ToolTipText = "AutoMode Option Selected"
                        Cursor.Position = Me.PointToScreen(New Point(ToolStripButton10.Bounds.X + 25, ToolStripButton10.Bounds.Y + 10))
                        Timer3.Interval = 1000
                        Timer3.Enabled = True
                    ElseIf ToolStripButton10.Text = "A" And Timer3.Enabled = True Then
                        Timer3.Enabled = False
                        MouseToolStripMenuItem.CheckState = CheckState.Checked
                        UserToolStripMenuItem.CheckState = CheckState.Unchecked
                        AutomaticToolStripMenuItem.CheckState = CheckState.Unchecked
                        ToolStripButton10.Text = "M"
                        ToolStripButton10.Image = My.Resources.Mouse_icon
                        ToolStripButton10.ToolTipText = "Mouse Option Selected"
                        Cursor.Position = Me.PointToScreen(New Point(ToolStripButton10.Bounds.X + 25, ToolStripButton10.Bounds.Y + 10))
                    End If
                End If

            ElseIf BookStyleToolStripMenuItem.Checked = True Then
                ' Book layout requires that neither TestPicture1 nor TestPicture2 carries the Tag
                ' "pglast" before either page action runs. With one of them tagged so, a right
                ' press does nothing, and a left press on "U" with Timer3 stopped drops to the
                ' mode step, where no case matches.
                If e.Button = MouseButtons.Left And ToolStripButton10.Text = "U" And Timer3.Enabled = False And _
                    Not Form1.TestPicture1.Tag = "pglast" And Not Form1.TestPicture2.Tag = "pglast" Then
                    Form1._PauseResume()
                ElseIf e.Button = MouseButtons.Right And ToolStripButton10.Text = "U" And Timer3.Enabled = False And _
                    Not Form1.TestPicture1.Tag = "pglast" And Not Form1.TestPicture2.Tag = "pglast" Then
                    ' The Tags are read only after _BeginPageChange returns, so the label choice
                    ' follows the Tags as they stand after that call.
                    Form1._BeginPageChange()
                    ' Split on "g" puts the text after the first "g" at index 1, so a Tag of
                    ' "pg12" gives "12" to _PageNumber. Both Tags must contain a "g" for
                    ' GetValue(1) to have an element to read.
                    arr1 = Split(Form1.TestPicture1.Tag, "g")
                    arr2 = Split(Form1.TestPicture2.Tag, "g")
                    ret = Form1._PageNumber(arr1.GetValue(1))
                    ret1 = Form1._PageNumber(arr2.GetValue(1))
                    ' The picture with the higher number decides the label: TestPicture2 higher
                    ' shows Label3, TestPicture1 higher shows Label2. The values are compared as
                    ' numbers, "last" above every page. When they are equal, neither label changes.
                    If ret1 > ret Then
                        ' BringToFront and SendToBack change z-order among Form3's controls, so
                        ' the label made visible also sits above its siblings while the hidden one
                        ' goes beneath them.
                        Form3.Label3.BringToFront()
                        Form3.Label3.Visible = True
                        Form3.Label2.Visible = False
                        Form3.Label2.SendToBack()
                    ElseIf ret > ret1 Then
                        Form3.Label3.Visible = False
                        Form3.Label3.SendToBack()
                        Form3.Label2.Visible = True
                        Form3.Label2.BringToFront()
                    End If

                ElseIf e.Button = MouseButtons.Left Then
                    ' Same three-step mode cycle as in the tab-mode branch, reached only after
                    ' both page-action checks above have failed.
                    If ToolStripButton10.Text = "M" Then
                        Timer3.Enabled = False
                        MouseToolStripMenuItem.CheckState = CheckState.Unchecked
                        UserToolStripMenuItem.CheckState = CheckState.Checked
                        AutomaticToolStripMenuItem.CheckState = CheckState.Unchecked
                        ToolStripButton10.Text = "U"
                        ToolStripButton10.Image = My.Resources.User_Musician_icon
                        ToolStripButton10.ToolTipText = "User Option Selected"
                        Cursor.Position = Me.PointToScreen(New Point(ToolStripButton10.Bounds.X + 25, ToolStripButton10.Bounds.Y + 10))
                        Timer3.Interval = 1000
                        Timer3.Enabled = True
                    ElseIf ToolStripButton10.Text = "U" And Timer3.Enabled = True Then
                        Timer3.Enabled = False
                        MouseToolStripMenuItem.CheckState = CheckState.Unchecked
                        UserToolStripMenuItem.CheckState = CheckState.Unchecked
                        AutomaticToolStripMenuItem.CheckState = CheckState.Checked
                        ToolStripButton10.Text = "A"
                        ToolStripButton10.Image = My.Resources.AutoMode_icon
                        ToolStripButton10.ToolTipText = "AutoMode Option Selected"
                        Cursor.Position = Me.PointToScreen(New Point(ToolStripButton10.Bounds.X + 25, ToolStripButton10.Bounds.Y + 10))
                        Timer3.Interval = 1000
                        Timer3.Enabled = True

                    ElseIf ToolStripButton10.Text = "A" And Timer3.Enabled = True Then
                        Timer3.Enabled = False
                        MouseToolStripMenuItem.CheckState = CheckState.Checked
                        UserToolStripMenuItem.CheckState = CheckState.Unchecked
                        AutomaticToolStripMenuItem.CheckState = CheckState.Unchecked
                        ToolStripButton10.Text = "M"
                        ToolStripButton10.Image = My.Resources.Mouse_icon
                        ToolStripButton10.ToolTipText = "Mouse Option Selected"
                        Cursor.Position = Me.PointToScreen(New Point(ToolStripButton10.Bounds.X + 25, ToolStripButton10.Bounds.Y + 10))
                    End If
                End If
            ElseIf FadingStyleToolStripMenuItem.Checked = True Then
                ' Fading layout uses the same pause/resume and page-change calls as auto-scroll,
                ' but without the "pglast" gate or the T5tickJ page-count check.
                If e.Button = MouseButtons.Left And ToolStripButton10.Text = "U" And Timer3.Enabled = False Then
                    Form1._PauseResume()
                ElseIf e.Button = MouseButtons.Right And ToolStripButton10.Text = "U" And Timer3.Enabled = False Then
                    Form1._BeginPageChange()
                    ' TestPicture3 and TestPicture4 take the place of the book layout's pair.
                    ' Their Tags are split on "g" the same way after _BeginPageChange, so each
                    ' must also contain a "g".
                    arr3 = Split(Form1.TestPicture3.Tag, "g")
                    arr4 = Split(Form1.TestPicture4.Tag, "g")
                    page3 = Form1._PageNumber(arr3.GetValue(1))
                    page4 = Form1._PageNumber(arr4.GetValue(1))
                    ' The rule matches the book layout, with the second picture of the pair being
                    ' higher showing Label3. For example, page3 4 with page4 5 shows Label3.
                    ' Unlike the book layout, the hidden label here is not sent to back.
                    If page3 < page4 Then
                        Form3.Label3.BringToFront()
                        Form3.Label3.Visible = True
                        Form3.Label2.Visible = False
                    ElseIf page4 < page3 Then
                        Form3.Label3.Visible = False
                        Form3.Label2.BringToFront()
                        Form3.Label2.Visible = True
                    End If
                ElseIf e.Button = MouseButtons.Left Then
                    ' This is the fourth copy of the mode cycle. Changes to its icons, tooltips,
                    ' pointer offset or the 1000 ms interval have to be repeated in all four, or
                    ' the button will behave differently per layout.
                    If ToolStripButton10.Text = "M" Then
                        Timer3.Enabled = False
                        MouseToolStripMenuItem.CheckState = CheckState.Unchecked
                        UserToolStripMenuItem.CheckState = CheckState.Checked
                        AutomaticToolStripMenuItem.CheckState = CheckState.Unchecked
                        ToolStripButton10.Text = "U"
                        ToolStripButton10.Image = My.Resources.User_Musician_icon
                        ToolStripButton10.ToolTipText = "User Option Selected"
                        Cursor.Position = Me.PointToScreen(New Point(ToolStripButton10.Bounds.X + 25, ToolStripButton10.Bounds.Y + 10))
                        Timer3.Interval = 1000
                        Timer3.Enabled = True
                    ElseIf ToolStripButton10.Text = "U" And Timer3.Enabled = True Then
                        Timer3.Enabled = False
                        MouseToolStripMenuItem.CheckState = CheckState.Unchecked
                        UserToolStripMenuItem.CheckState = CheckState.Unchecked
                        AutomaticToolStripMenuItem.CheckState = CheckState.Checked
                        ToolStripButton10.Text = "A"
                        ToolStripButton10.Image = My.Resources.AutoMode_icon
                        ToolStripButton10.ToolTipText = "AutoMode Option Selected"
                        Cursor.Position = Me.PointToScreen(New Point(ToolStripButton10.Bounds.X + 25, ToolStripButton10.Bounds.Y + 10))
                        Timer3.Interval = 1000
                        Timer3.Enabled = True

                    ElseIf ToolStripButton10.Text = "A" And Timer3.Enabled = True Then
                        Timer3.Enabled = False
                        MouseToolStripMenuItem.CheckState = CheckState.Checked
                        UserToolStripMenuItem.CheckState = CheckState.Unchecked
                        AutomaticToolStripMenuItem.CheckState = CheckState.Unchecked
                        ToolStripButton10.Text = "M"
                        ToolStripButton10.Image = My.Resources.Mouse_icon
                        ToolStripButton10.ToolTipText = "Mouse Option Selected"
                        Cursor.Position = Me.PointToScreen(New Point(ToolStripButton10.Bounds.X + 25, ToolStripButton10.Bounds.Y + 10))
                    End If
                End If
            End If
        End If
    End Sub
#End Region
End Class
