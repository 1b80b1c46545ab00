' Form5's toolbar and menu handlers drive the reading windows Form1 and Form3. They switch the
' page display to the fading mode, show or hide the page-pointer labels on Form3, open other
' forms, forward zoom clicks, and set Form3's tiled background. The handlers share state kept on
' Form1: the page counters imgx and imgy, the firstload flag, TabControl3 and its test pictures,
' and the tile picture and index. The tile index is also written to My.Settings. The fading switch
' changes Form3's panel before it calls Form1._FadingStyleToolStrip. The pointer handlers read the
' Tag values of the pictures that Form1 has already loaded.
Partial Public Class Form5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves from whichever display mode is checked to the fading mode. Exactly one branch runs,
    ''' picked by the first checked item in the order single tabs, auto scroll, double tabs, book.
    ''' The checked mode's item shows text only and the item being left gets its image back.
    ''' </summary>
    Private Sub FadingStyleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FadingStyleToolStripMenuItem.Click
        ' The first two branches also resize TabControl3 to two pages and re-host it in
        ' Form3.Panel1. The double-tab and book branches leave its size and parent as they are.
        If SingleTabsModeToolStripMenuItem.Checked = True Then
            SingleTabsModeToolStripMenuItem.CheckState = CheckState.Unchecked
            FadingStyleToolStripMenuItem.CheckState = CheckState.Checked
            SingleTabsModeToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            FadingStyleToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
            ' The menu items have already been swapped when this check runs. If the panel is
            ' hidden, the handler exits with Fading checked here, but Form1's menu and counters
            ' are left unchanged.
            If Form3.Panel1.Visible = True Then
                Form3.Label1.Hide()
            Else
                Exit Sub
            End If
            Form1.TabControl3.Width = 1752 '--- Use this to show 2 pages.
            ' The height always follows the primary screen, so the control spans the full screen
            ' height whatever the resolution.
            Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height
            Form1.SingleTabsStyleToolStripMenuItem1.CheckState = CheckState.Unchecked
            Form1.FadingStyleToolStripMenuItem1.Checked = True
            Form1.imgx = 0 '--- Reset page counter.
            Form1.imgy = 1 '--- Reset page counter.
            ToolStripLabel3.Text = "100%"
            ' This runs after Form1's menu check and the counters have been set, so it sees the
            ' fading state already in place.
            Form1._FadingStyleToolStrip()
            ' Centres the two-page width on screen. On a 1920-wide screen X is 960 - 876 = 84, so
            ' the panel is 1752 wide at x 84. On a 1600-wide screen X is 800 - 876 = -76, so the
            ' else-if test fails and the panel fills the screen from 0 instead.
            Dim loc As New Drawing.Point(((Screen.PrimaryScreen.Bounds.Width) / 2) - (Form1.TabControl3.Width / 2), 0)
            If loc.X <= 0 Then
                Form3.Panel1.Size = New Drawing.Point(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height)
                Form3.Panel1.Location = New Drawing.Point(0, 0)
                Form1.TabControl3.Size = Form3.Panel1.Size
            Else
                Form3.Panel1.Size = New Drawing.Point(1752, Screen.PrimaryScreen.Bounds.Height)
                Form3.Panel1.Location = New Drawing.Point(((Screen.PrimaryScreen.Bounds.Width) / 2) - (Form1.TabControl3.Width / 2), 0)
                Form1.TabControl3.Size = Form3.Panel1.Size
            End If
            ' Adding the control to the panel removes it from its previous parent, because a
            ' WinForms control has only one parent. The location must be set afterwards, relative
            ' to the panel.
            Form3.Panel1.Controls.Add(Form1.TabControl3)
            Form1.TabControl3.Location = New Drawing.Point(0, 0)
            ' This needs TabControl3 to hold at least one page, or Item(0) throws.
            Form1.TabControl3.TabPages.Item(0).BorderStyle = BorderStyle.FixedSingle
            ' Every branch that actually switches mode sets this same value.
            _DisplayIs = "double"
        ElseIf AutoScrollToolStripMenuItem.Checked = True Then
            AutoScrollToolStripMenuItem.CheckState = CheckState.Unchecked
            FadingStyleToolStripMenuItem.CheckState = CheckState.Checked
            AutoScrollToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            FadingStyleToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
            If Form3.Panel1.Visible = True Then
                Form3.Label1.Hide()
            Else
                Exit Sub
            End If
            Form1.TabControl3.Width = 1752 '--- Use this to show 2 pages.
            Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height
            Form1.AutoScrollToolStripMenuItem1.CheckState = CheckState.Unchecked
            Form1.FadingStyleToolStripMenuItem1.Checked = True
            Form1.imgx = 0 '--- Reset page counter.
            Form1.imgy = 1 '--- Reset page counter.
            ToolStripLabel3.Text = "100%"
            Form1._FadingStyleToolStrip()
            Dim loc As New Drawing.Point(((Screen.PrimaryScreen.Bounds.Width) / 2) - (Form1.TabControl3.Width / 2), 0)
            If loc.X <= 0 Then
                Form3.Panel1.Size = New Drawing.Point(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height)
                Form3.Panel1.Location = New Drawing.Point(0, 0)
                Form1.TabControl3.Size = Form3.Panel1.Size
            Else
                Form3.Panel1.Size = New Drawing.Point(1752, Screen.PrimaryScreen.Bounds.Height)
                Form3.Panel1.Location = New Drawing.Point(((Screen.PrimaryScreen.Bounds.Width) / 2) - (Form1.TabControl3.Width / 2), 0)
                Form1.TabControl3.Size = Form3.Panel1.Size
            End If
            Form3.Panel1.Controls.Add(Form1.TabControl3)
            Form1.TabControl3.Location = New Drawing.Point(0, 0)
            Form1.TabControl3.TabPages.Item(0).BorderStyle = BorderStyle.FixedSingle
            _DisplayIs = "double"
        ElseIf DoubleTabsModeToolStripMenuItem.Checked = True Then
            DoubleTabsModeToolStripMenuItem.CheckState = CheckState.Unchecked
            FadingStyleToolStripMenuItem.CheckState = CheckState.Checked
            DoubleTabsModeToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            FadingStyleToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
            If Form3.Panel1.Visible = True Then
                Form3.Label1.Hide()
            Else
                Exit Sub
            End If
            Form1.DoubleTabsStyleToolStripMenuItem1.CheckState = CheckState.Unchecked
            Form1.FadingStyleToolStripMenuItem1.Checked = True
            Form1.imgx = 0 '--- Reset page counter.
            Form1.imgy = 1 '--- Reset page counter.
            ToolStripLabel3.Text = "100%"
            Form1._FadingStyleToolStrip()
            _DisplayIs = "double"
        ElseIf BookStyleToolStripMenuItem.Checked = True Then
            BookStyleToolStripMenuItem.CheckState = CheckState.Unchecked
            FadingStyleToolStripMenuItem.CheckState = CheckState.Checked
            BookStyleToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            FadingStyleToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
            If Form3.Panel1.Visible = True Then
                Form3.Label1.Hide()
            Else
                Exit Sub
            End If
            Form1.BookStyleToolStripMenuItem1.CheckState = CheckState.Unchecked
            Form1.FadingStyleToolStripMenuItem1.Checked = True
            Form1.imgx = 0 '--- Reset page counter.
            Form1.imgy = 1 '--- Reset page counter.
            ToolStripLabel3.Text = "100%"
            Form1._FadingStyleToolStrip()
            _DisplayIs = "double"
        ElseIf FadingStyleToolStripMenuItem.Checked = True Then
            FadingStyleToolStripMenuItem.CheckState = CheckState.Checked
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Shows either Label2 or Label3 on Form3 as the page pointer, after the menu item has been
    ''' clicked. It reads the check state the item has when the handler runs.
    ''' </summary>
    Private Sub ViewPagePointerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewPagePointerToolStripMenuItem.Click
        Dim comparePages1 As Array
        Dim comparePages2 As Array
        ' The pointer only applies in fading, book or double-tab mode. In any other mode the item
        ' is forced back to unchecked.
        If FadingStyleToolStripMenuItem.Checked = True OrElse BookStyleToolStripMenuItem.Checked = True _
        OrElse DoubleTabsModeToolStripMenuItem.Checked = True Then
            If ViewPagePointerToolStripMenuItem.CheckState = CheckState.Checked Then
                ViewPagePointerToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
                ' On the first display, Label2 is shown without comparing pages. Clearing
                ' firstload makes every later call compare the two pictures' page numbers.
                If Form1.firstload = 1 Then
                    Form3.Label2.BringToFront()
                    Form3.Label2.Visible = True
                    Form3.Label3.SendToBack()
                    Form3.Label3.Visible = False
                    Form1.firstload = 0
                Else
                    ' The tab title picks which pair of pictures to compare. "and" is tested
                    ' first, so a title that contains both "and" and "Fading" uses TestPicture1
                    ' and TestPicture2. Item(1) needs at least two tab pages.
                    If Form1.TabControl3.TabPages.Item(1).Text.ToString().Contains("and") Then
                        comparePages1 = Split(CStr(Form1.TestPicture1.Tag), "g")
                        comparePages2 = Split(CStr(Form1.TestPicture2.Tag), "g")
                    ElseIf Form1.TabControl3.TabPages.Item(1).Text.ToString().Contains("Fading") Then
                        comparePages1 = Split(CStr(Form1.TestPicture3.Tag), "g")
                        comparePages2 = Split(CStr(Form1.TestPicture4.Tag), "g")
                    ElseIf Form1.TabControl3.TabPages.Item(1).Text.ToString().Contains("PageFlip") Then
                        comparePages1 = Split(CStr(Form1.TestPicture1.Tag), "g")
                        comparePages2 = Split(CStr(Form1.TestPicture2.Tag), "g")
                    End If
                    ' Each Tag string is split at every "g", and the piece after the first "g"
                    ' (index 1) is passed to Form1._PageNumber. A Tag with no "g" gives a
                    ' one-element array, and GetValue(1) then throws.
                    Dim num1 As Object = Form1._PageNumber(comparePages1.GetValue(1))
                    Dim num2 As Object = Form1._PageNumber(comparePages2.GetValue(1))
                    ' num1 and num2 are Objects, so the comparison is late-bound at run time. When
                    ' the page numbers are equal, neither branch runs and both labels keep their
                    ' current visibility.
                    If num1 > num2 _
                    AndAlso ViewPagePointerToolStripMenuItem.CheckState = CheckState.Checked Then
                        Form3.Label3.BringToFront()
                        Form3.Label3.Visible = True
                        Form3.Label2.Visible = False
                        Form3.Label2.SendToBack()
                    ElseIf num2 > num1 _
                    AndAlso ViewPagePointerToolStripMenuItem.CheckState = CheckState.Checked Then
                        Form3.Label3.Visible = False
                        Form3.Label3.SendToBack()
                        Form3.Label2.BringToFront()
                        Form3.Label2.Visible = True
                    End If
                End If
                ToolStripButton12.ToolTipText = "Hide Page Pointer"
            Else
                ' Unchecking hides both labels and restores the item's image. Their z-order is
                ' left as it was.
                ViewPagePointerToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                Form3.Label2.Visible = False
                Form3.Label3.Visible = False
                ToolStripButton12.ToolTipText = "Show Page Pointer"
            End If
        Else
            ' Outside the three page modes the pointer cannot be turned on.
            ViewPagePointerToolStripMenuItem.CheckState = CheckState.Unchecked
        End If
    End Sub

    ''' <summary>
    ''' Toolbar twin of the menu handler. It flips the menu item's check state itself and then runs
    ''' the same show-or-hide logic, so the menu and the button stay in step.
    ''' </summary>
    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        Dim comparePages1 As Array
        Dim comparePages2 As Array
        If FadingStyleToolStripMenuItem.Checked = True OrElse BookStyleToolStripMenuItem.Checked = True _
        OrElse DoubleTabsModeToolStripMenuItem.Checked = True Then
            ' The state is read before it is flipped. Checked means this click hides the pointer,
            ' and unchecked means it shows it.
            If ViewPagePointerToolStripMenuItem.CheckState = CheckState.Checked Then
                ViewPagePointerToolStripMenuItem.CheckState = CheckState.Unchecked
                ViewPagePointerToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                Form3.Label2.Visible = False
                Form3.Label3.Visible = False
                ToolStripButton12.ToolTipText = "Show Page Pointer"
            Else
                ViewPagePointerToolStripMenuItem.CheckState = CheckState.Checked
                ViewPagePointerToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
                If Form1.firstload = 1 Then
                    Form3.Label2.BringToFront()
                    Form3.Label2.Visible = True
                    Form3.Label3.SendToBack()
                    Form3.Label3.Visible = False
                    Form1.firstload = 0
                Else
                    If Form1.TabControl3.TabPages.Item(1).Text.ToString().Contains("and") Then
                        comparePages1 = Split(CStr(Form1.TestPicture1.Tag), "g")
                        comparePages2 = Split(CStr(Form1.TestPicture2.Tag), "g")
                    ElseIf Form1.TabControl3.TabPages.Item(1).Text.ToString().Contains("Fading") Then
                        comparePages1 = Split(CStr(Form1.TestPicture3.Tag), "g")
                        comparePages2 = Split(CStr(Form1.TestPicture4.Tag), "g")
                    ElseIf Form1.TabControl3.TabPages.Item(1).Text.ToString().Contains("PageFlip") Then
                        comparePages1 = Split(CStr(Form1.TestPicture1.Tag), "g")
                        comparePages2 = Split(CStr(Form1.TestPicture2.Tag), "g")
                    End If
                    Dim num1 As Object = Form1._PageNumber(comparePages1.GetValue(1))
                    Dim num2 As Object = Form1._PageNumber(comparePages2.GetValue(1))
                    If num1 > num2 _
                    AndAlso ViewPagePointerToolStripMenuItem.CheckState = CheckState.Checked Then
                        Form3.Label3.BringToFront()
                        Form3.Label3.Visible = True
                        Form3.Label2.Visible = False
                        Form3.Label2.SendToBack()
                    ElseIf num2 > num1 _
                    AndAlso ViewPagePointerToolStripMenuItem.CheckState = CheckState.Checked Then
                        Form3.Label3.Visible = False
                        Form3.Label3.SendToBack()
                        Form3.Label2.BringToFront()
                        Form3.Label2.Visible = True
                    End If
                End If
                ToolStripButton12.ToolTipText = "Hide Page Pointer"
            End If
        Else
            ' In other modes both labels are hidden and sent back, but the menu item's check state
            ' is not touched.
            Form3.Label2.Visible = False
            Form3.Label2.SendToBack()
            Form3.Label3.Visible = False
            Form3.Label3.SendToBack()
        End If
    End Sub

    Private Sub PrologueScreenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrologueScreenToolStripMenuItem.Click
        Form1.SelectPrologScreen()
    End Sub

    Private Sub ToolStripButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton14.Click
        ' The flag is set on Form1 before the modal dialog opens. ShowDialog blocks here until the
        ' dialog closes.
        Form1._iconclick = 1
        Dialog1.StartPosition = FormStartPosition.CenterScreen
        Dialog1.ShowDialog()
    End Sub

    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click
        ' Closing and then pumping messages lets the old Form2 finish closing. Referring to Form2
        ' afterwards yields a fresh default instance, which is then configured and shown.
        If Form2 IsNot Nothing Then
            Form2.Close()
            Application.DoEvents()
        End If
        ' Form3 stops being topmost so that Form2 can appear over it.
        Form3.TopMost = False
        ' As an owned form, Form2 stays above Form5 and minimizes and closes along with it.
        Me.AddOwnedForm(Form2)
        Form2.TopMost = False
        Form2.MinimizeBox = False
        Form2.Show()
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        ' Closes Form5 first, then Form3, then Form1, in that order.
        Me.Close()
        Form3.Close()
        Form1.Close()
    End Sub

    Private Sub ToolStripButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton16.Click
        ' Zoom is handled entirely by Form1, and this button only forwards the click.
        Form1._ZoomPlusClick()
    End Sub

    Private Sub ToolStripButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton17.Click
        Form1._ZoomMinusClick()
    End Sub

    Private Sub RestoreToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Index 0 means no tile. The picture and background are cleared and 0 is stored both on
        ' Form1 and in My.Settings, so the same value can be read back later.
        Form1.Form5_tile_picture = Nothing
        Form3.BackgroundImageLayout = ImageLayout.None
        Form3.BackgroundImage = Nothing
        Form1.Form5_tile_index = 0
        My.Settings.Form5_tile_index = 0
        Form3.Refresh()
    End Sub

    Private Sub PianoCheloToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PianoCheloToolStripMenuItem.Click
        ' Each tile item follows the same pattern. It keeps the resource on Form1, tiles it across
        ' Form3's background, and records a fixed index (1 here) in Form1 and My.Settings. Refresh
        ' repaints Form3 at once.
        Form1.Form5_tile_picture = My.Resources.Tile_PianoChelo
        Form3.BackgroundImageLayout = ImageLayout.Tile
        Form3.BackgroundImage = Form1.Form5_tile_picture
        Form1.Form5_tile_index = 1
        My.Settings.Form5_tile_index = 1
        Form3.Refresh()
    End Sub

    Private Sub PianoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PianoToolStripMenuItem.Click
        Form1.Form5_tile_picture = My.Resources.Tile_Piano
        Form3.BackgroundImageLayout = ImageLayout.Tile
        Form3.BackgroundImage = Form1.Form5_tile_picture
        Form1.Form5_tile_index = 2
        My.Settings.Form5_tile_index = 2
        Form3.Refresh()
    End Sub

    Private Sub ViolaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViolaToolStripMenuItem.Click
        Form1.Form5_tile_picture = My.Resources.Tile_Vilola
        Form3.BackgroundImageLayout = ImageLayout.Tile
        Form3.BackgroundImage = Form1.Form5_tile_picture
        Form1.Form5_tile_index = 3
        My.Settings.Form5_tile_index = 3
        Form3.Refresh()
    End Sub

    Private Sub ViolaLightToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViolaLightToolStripMenuItem.Click
        Form1.Form5_tile_picture = My.Resources.Tile_ViolaSmall
        Form3.BackgroundImageLayout = ImageLayout.Tile
        Form3.BackgroundImage = Form1.Form5_tile_picture
        Form1.Form5_tile_index = 4
        My.Settings.Form5_tile_index = 4
        Form3.Refresh()
    End Sub

    Private Sub GitarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GitarToolStripMenuItem.Click
        Form1.Form5_tile_picture = My.Resources.Tile_Guitar
        Form3.BackgroundImageLayout = ImageLayout.Tile
        Form3.BackgroundImage = Form1.Form5_tile_picture
        Form1.Form5_tile_index = 5
        My.Settings.Form5_tile_index = 5
        Form3.Refresh()
    End Sub

    ''' <summary>
    ''' Gray uses index 6, the highest index assigned among these tile items.
    ''' </summary>
    Private Sub GrayToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrayToolStripMenuItem.Click
        Form1.Form5_tile_picture = My.Resources.Tile_Gray
        Form3.BackgroundImageLayout = ImageLayout.Tile
        Form3.BackgroundImage = Form1.Form5_tile_picture
        Form1.Form5_tile_index = 6
        My.Settings.Form5_tile_index = 6
        Form3.Refresh()
    End Sub

End Class
