' Two menu handlers make the view-mode items on this form behave as one exclusive group, for
' single-tab mode and auto-scroll mode. Each click tests the other mode items in a fixed order,
' and the first checked one wins: that item is unchecked, the clicked item is checked, and their
' DisplayStyle values are swapped so the active item shows text only. The rest of the work happens
' only while Form3.Panel1 is visible. Then the handler hides Form3.Label1, resets Form1.imgx and
' Form1.imgy to 0 and 1, sets the zoom label to "100%", calls the matching layout routine on
' Form1, and sets _DisplayIs to "single". When the previous mode was double, book or fading, the
' handler also sizes Form1.TabControl3, moves it into Form3.Panel1 and centers the panel on Form3.
Partial Public Class Form5
    Inherits System.Windows.Forms.Form


    Private Sub SingleTabsModeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SingleTabsModeToolStripMenuItem.Click
        ' If single-tab mode is already active, the check state is set again and nothing is laid
        ' out, so a repeat click does nothing visible.
        If SingleTabsModeToolStripMenuItem.Checked = True Then
            SingleTabsModeToolStripMenuItem.CheckState = CheckState.Checked

            Exit Sub
        End If
        If AutoScrollToolStripMenuItem.Checked = True Then
            AutoScrollToolStripMenuItem.CheckState = CheckState.Unchecked
            SingleTabsModeToolStripMenuItem.CheckState = CheckState.Checked

            SingleTabsModeToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
            AutoScrollToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            ' When Form3's panel is hidden, only the menu check marks and display styles change;
            ' Form1, the zoom label and _DisplayIs keep their old values.
            If Form3.Panel1.Visible = True Then
                Form3.Label1.Hide()

            Else
                Exit Sub

            End If
            ' Coming from auto-scroll, this branch neither resizes nor moves TabControl3. It only
            ' switches Form1's mode item and runs the single-tab layout routine.
            Form1.SingleTabsStyleToolStripMenuItem1.CheckState = CheckState.Checked
            Form1.imgx = 0
            Form1.imgy = 1
            ToolStripLabel3.Text = "100%"
            Form1._SingleTabsStyleToolStrip()
            _DisplayIs = "single"
            Exit Sub
        End If
        If DoubleTabsModeToolStripMenuItem.Checked = True Then
            DoubleTabsModeToolStripMenuItem.CheckState = CheckState.Unchecked
            SingleTabsModeToolStripMenuItem.CheckState = CheckState.Checked

            SingleTabsModeToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
            DoubleTabsModeToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            If Form3.Panel1.Visible = True Then
                Form3.Label1.Hide()

            Else
                Exit Sub

            End If
            ' The height is set here and set again after _SingleTabsStyleToolStrip returns, so the
            ' final height is the full primary-screen height whatever that routine does to it.
            Form1.TabControl3.Width = 1040
            Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height
            Form1.SingleTabsStyleToolStripMenuItem1.CheckState = CheckState.Checked
            Form1.imgx = 0
            Form1.imgy = 1
            ToolStripLabel3.Text = "100%"
            Form1._SingleTabsStyleToolStrip()
            Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height
            Form3.Panel1.Controls.Add(Form1.TabControl3)
            Form1.TabControl3.Location = New System.Drawing.Point(0, 0)
            ' The "/" operator divides as floating point, and the result is converted back to an
            ' integer coordinate. For example, a Form3 width of 1920 and a tab width of 1040 give
            ' 960 - 520 = 440. A Form3 narrower than 1040 gives a negative X, so the panel starts
            ' off the left edge.
            Form3.Panel1.Location = New System.Drawing.Point((Form3.Width / 2) - (Form1.TabControl3.Width / 2), 0)
            ' The X and Y of this point become the panel's width and height: 1042 wide, which
            ' leaves 2 pixels beyond the tab control, and the full screen height.
            Form3.Panel1.Size = New Point(Form1.TabControl3.Width + 2, Screen.PrimaryScreen.Bounds.Height)
            Form1.TabControl3.TabPages(0).BorderStyle = BorderStyle.FixedSingle
            ' The label is centered in the panel and then shifted 24 pixels left, and it is
            ' centered vertically on the screen height. For example, a 1042-wide panel and a
            ' 100-wide label give X = 521 - 50 - 24 = 447.
            Form3.Label1.Location = New System.Drawing.Point((Form3.Panel1.Width / 2 - Form3.Label1.Width / 2) - 24, Screen.PrimaryScreen.Bounds.Height / 2 - Form3.Label1.Height / 2)
            ' Adding the label to the first tab page makes that page its parent, so the location
            ' computed above is measured from the page. Only the branch coming from double-tabs
            ' mode moves the label here.
            Form1.TabControl3.TabPages(0).Controls.Add(Form3.Label1)
            _DisplayIs = "single"

            Exit Sub
        End If
        If BookStyleToolStripMenuItem.Checked = True Then
            BookStyleToolStripMenuItem.CheckState = CheckState.Unchecked
            SingleTabsModeToolStripMenuItem.CheckState = CheckState.Checked

            SingleTabsModeToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
            BookStyleToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            If Form3.Panel1.Visible = True Then
                Form3.Label1.Hide()

            Else
                Exit Sub

            End If
            ' The book-style branch repeats the double-tabs relayout but leaves Form3.Label1 where
            ' it is.
            Form1.TabControl3.Width = 1040
            Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height
            Form1.SingleTabsStyleToolStripMenuItem1.CheckState = CheckState.Checked
            Form1.imgx = 0
            Form1.imgy = 1
            ToolStripLabel3.Text = "100%"
            Form1._SingleTabsStyleToolStrip()
            Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height
            Form3.Panel1.Controls.Add(Form1.TabControl3)
            Form1.TabControl3.Location = New System.Drawing.Point(0, 0)
            Form3.Panel1.Location = New System.Drawing.Point((Form3.Width / 2) - (Form1.TabControl3.Width / 2), 0)
            Form3.Panel1.Size = New Point(Form1.TabControl3.Width + 2, Screen.PrimaryScreen.Bounds.Height)
            Form1.TabControl3.TabPages(0).BorderStyle = BorderStyle.FixedSingle
            _DisplayIs = "single"
            Exit Sub
        End If
        ' The fading-style branch does exactly the same work as the book-style branch.
        If FadingStyleToolStripMenuItem.Checked = True Then
            FadingStyleToolStripMenuItem.CheckState = CheckState.Unchecked
            SingleTabsModeToolStripMenuItem.CheckState = CheckState.Checked

            SingleTabsModeToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
            FadingStyleToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            If Form3.Panel1.Visible = True Then
                Form3.Label1.Hide()

            Else
                Exit Sub

            End If
            Form1.TabControl3.Width = 1040
            Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height
            Form1.SingleTabsStyleToolStripMenuItem1.CheckState = CheckState.Checked
            Form1.imgx = 0
            Form1.imgy = 1
            ToolStripLabel3.Text = "100%"
            Form1._SingleTabsStyleToolStrip()
            Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height
            Form3.Panel1.Controls.Add(Form1.TabControl3)
            Form1.TabControl3.Location = New System.Drawing.Point(0, 0)
            Form3.Panel1.Location = New System.Drawing.Point((Form3.Width / 2) - (Form1.TabControl3.Width / 2), 0)
            Form3.Panel1.Size = New Point(Form1.TabControl3.Width + 2, Screen.PrimaryScreen.Bounds.Height)
            Form1.TabControl3.TabPages(0).BorderStyle = BorderStyle.FixedSingle
            _DisplayIs = "single"
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' This handler mirrors the single-tab handler, but it checks the single-tab item before its
    ''' own item. It sets Form1's auto-scroll item and calls _AutoScrollToolStrip instead of the
    ''' single-tab routine.
    ''' </summary>
    Private Sub AutoScrollToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AutoScrollToolStripMenuItem.Click
        If SingleTabsModeToolStripMenuItem.Checked = True Then
            SingleTabsModeToolStripMenuItem.CheckState = CheckState.Unchecked
            AutoScrollToolStripMenuItem.CheckState = CheckState.Checked

            SingleTabsModeToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            AutoScrollToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
            If Form3.Panel1.Visible = True Then
                Form3.Label1.Hide()

            Else
                Exit Sub

            End If
            ' Like the single-tab case coming from auto-scroll, switching between these two modes
            ' leaves TabControl3's size and parent alone.
            Form1.AutoScrollToolStripMenuItem1.CheckState = CheckState.Checked
            Form1.imgx = 0
            Form1.imgy = 1
            ToolStripLabel3.Text = "100%"
            Form1._AutoScrollToolStrip()
            ' _DisplayIs is set to "single" here as well, so this field has the same value in
            ' single-tab mode and in auto-scroll mode.
            _DisplayIs = "single"
            Exit Sub
        End If
        ' Clicking auto-scroll while it is already active only re-asserts its check state.
        If AutoScrollToolStripMenuItem.Checked = True Then
            AutoScrollToolStripMenuItem.CheckState = CheckState.Checked
            Exit Sub
        End If
        ' This branch does the same relayout as the double-tabs branch of the single-tab handler,
        ' except that Form3.Label1 is not moved into the tab page.
        If DoubleTabsModeToolStripMenuItem.Checked = True Then
            DoubleTabsModeToolStripMenuItem.CheckState = CheckState.Unchecked
            AutoScrollToolStripMenuItem.CheckState = CheckState.Checked

            DoubleTabsModeToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            AutoScrollToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
            If Form3.Panel1.Visible = True Then
                Form3.Label1.Hide()

            Else
                Exit Sub

            End If
            Form1.TabControl3.Width = 1040
            Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height
            Form1.AutoScrollToolStripMenuItem1.CheckState = CheckState.Checked
            Form1.imgx = 0
            Form1.imgy = 1
            ToolStripLabel3.Text = "100%"
            Form1._AutoScrollToolStrip()
            ' The height is re-applied after _AutoScrollToolStrip runs, so the control keeps the
            ' full screen height.
            Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height
            Form3.Panel1.Controls.Add(Form1.TabControl3)
            Form1.TabControl3.Location = New System.Drawing.Point(0, 0)
            ' The centering arithmetic matches the single-tab handler. With Form3 1366 wide, the
            ' panel's left edge is 683 - 520 = 163.
            Form3.Panel1.Location = New System.Drawing.Point((Form3.Width / 2) - (Form1.TabControl3.Width / 2), 0)
            Form3.Panel1.Size = New Point(Form1.TabControl3.Width + 2, Screen.PrimaryScreen.Bounds.Height)
            Form1.TabControl3.TabPages(0).BorderStyle = BorderStyle.FixedSingle
            _DisplayIs = "single"
            Exit Sub
        End If
        ' The book-style branch is identical to the double-tabs branch above it, apart from which
        ' item gets unchecked.
        If BookStyleToolStripMenuItem.Checked = True Then
            BookStyleToolStripMenuItem.CheckState = CheckState.Unchecked
            AutoScrollToolStripMenuItem.CheckState = CheckState.Checked

            BookStyleToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            AutoScrollToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
            If Form3.Panel1.Visible = True Then
                Form3.Label1.Hide()

            Else
                Exit Sub

            End If
            Form1.TabControl3.Width = 1040
            Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height
            Form1.AutoScrollToolStripMenuItem1.CheckState = CheckState.Checked
            Form1.imgx = 0
            Form1.imgy = 1
            ToolStripLabel3.Text = "100%"
            Form1._AutoScrollToolStrip()
            Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height
            Form3.Panel1.Controls.Add(Form1.TabControl3)
            Form1.TabControl3.Location = New System.Drawing.Point(0, 0)
            Form3.Panel1.Location = New System.Drawing.Point((Form3.Width / 2) - (Form1.TabControl3.Width / 2), 0)
            Form3.Panel1.Size = New Point(Form1.TabControl3.Width + 2, Screen.PrimaryScreen.Bounds.Height)
            Form1.TabControl3.TabPages(0).BorderStyle = BorderStyle.FixedSingle
            _DisplayIs = "single"
            Exit Sub
        End If
        ' The fading-style branch repeats the same steps. If none of the tested items is checked,
        ' the handler falls through and changes nothing.
        If FadingStyleToolStripMenuItem.Checked = True Then
            FadingStyleToolStripMenuItem.CheckState = CheckState.Unchecked
            AutoScrollToolStripMenuItem.CheckState = CheckState.Checked

            FadingStyleToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            AutoScrollToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
            If Form3.Panel1.Visible = True Then
                Form3.Label1.Hide()

            Else
                Exit Sub

            End If
            Form1.TabControl3.Width = 1040
            Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height
            Form1.AutoScrollToolStripMenuItem1.CheckState = CheckState.Checked
            Form1.imgx = 0
            Form1.imgy = 1
            ToolStripLabel3.Text = "100%"
            Form1._AutoScrollToolStrip()
            Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height
            Form3.Panel1.Controls.Add(Form1.TabControl3)
            Form1.TabControl3.Location = New System.Drawing.Point(0, 0)
            Form3.Panel1.Location = New System.Drawing.Point((Form3.Width / 2) - (Form1.TabControl3.Width / 2), 0)
            Form3.Panel1.Size = New Point(Form1.TabControl3.Width + 2, Screen.PrimaryScreen.Bounds.Height)
            Form1.TabControl3.TabPages(0).BorderStyle = BorderStyle.FixedSingle
            _DisplayIs = "single"
            Exit Sub
        End If

    End Sub

End Class
