' Keeps Form4's view-mode menu and Form1's matching menu in sync when the user picks single-tab or
' auto-scroll display. Each handler first finds which mode item on Form4 is currently checked,
' unchecks it, checks the chosen item and swaps the two display styles. It then mirrors the change
' on Form1's menu, resets Form1.imgx/imgy and the zoom label, calls Form1's rebuild routines, and
' writes Form5._DisplayIs. The Double, Book and Fading branches also resize Form1.TabControl3 and
' centre it using Form3's width, so Form1, Form3 and Form5 are read and written through their
' default instances.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Switches to single-tab mode only from one of the four other modes; if none of them is
    ''' checked and single isn't either, the click changes nothing.
    ''' </summary>
    Private Sub SingleTabsToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SingleTabsToolStripMenuItem4.Click
        ' Clicking the mode that is already active just re-asserts its checked state and rebuilds
        ' nothing.
        If SingleTabsToolStripMenuItem4.Checked = True Then
            SingleTabsToolStripMenuItem4.CheckState = CheckState.Checked
        Else
            If AutoScrollToolStripMenuItem4.Checked = True Then
                AutoScrollToolStripMenuItem4.CheckState = CheckState.Unchecked
                SingleTabsToolStripMenuItem4.CheckState = CheckState.Checked
                ' The active mode is shown as text only, while an inactive mode gets image and
                ' text, so the two styles are swapped along with the check marks.
                SingleTabsToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.Text
                AutoScrollToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                ' Both arms are empty, so in this branch the Form1 update runs whether or not
                ' Form3 is shown.
                If Form3.Visible = True Then
                Else
                End If

                Form1.SingleTabsStyleToolStripMenuItem1.CheckState = CheckState.Checked
                Form1.AutoScrollToolStripMenuItem1.CheckState = CheckState.Unchecked
                ' Every branch resets Form1.imgx to 0 and imgy to 1 and the label to 100%, so each
                ' switch starts from the same position and zoom.
                Form1.imgx = 0
                Form1.imgy = 1
                ToolStripLabel1.Text = "100%"

                ' The menu state and the reset values are set before these two calls run.
                Form1._SingleTabsStyleToolStrip()
                Form1._SingleTabZoom()
                ' Form5 reads the current layout from this shared string, written after Form1 has
                ' rebuilt its view.
                Form5._DisplayIs = "single"

            ElseIf DoubleTabsToolStripMenuItem4.Checked = True Then
                DoubleTabsToolStripMenuItem4.CheckState = CheckState.Unchecked
                SingleTabsToolStripMenuItem4.CheckState = CheckState.Checked
                SingleTabsToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.Text
                DoubleTabsToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                If Form3.Visible = True Then
                Else
                End If
                ' The tab control is given the primary screen's full height and a fixed width of
                ' 1040 before the single-tab routines run.
                Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height
                Form1.SingleTabsStyleToolStripMenuItem1.CheckState = CheckState.Checked
                Form1.DoubleTabsStyleToolStripMenuItem1.CheckState = CheckState.Unchecked
                Form1.imgx = 0
                Form1.imgy = 1
                ToolStripLabel1.Text = "100%"
                Form1.TabControl3.Width = 1040
                Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height
                ' Centres horizontally on Form3. For example, Form3.Width 1920 gives 960 - 520 =
                ' 440; an odd width such as 1041 gives 0.5, which CInt rounds to 0 (to even).
                Form1.TabControl3.Location = New Point(CInt(Form3.Width / 2 - Form1.TabControl3.Width / 2), 0)
                Form1._SingleTabsStyleToolStrip()
                Form1._SingleTabZoom()
                Form5._DisplayIs = "single"
                ' Only this branch makes the tab control visible again after the rebuild.
                Form1.TabControl3.Visible = True
            ElseIf BookToolStripMenuItem4.Checked = True Then
                BookToolStripMenuItem4.CheckState = CheckState.Unchecked
                SingleTabsToolStripMenuItem4.CheckState = CheckState.Checked
                SingleTabsToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.Text
                BookToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                If Form3.Visible = True Then
                Else
                    ' When Form3 is hidden the handler returns here, after Form4's items have
                    ' already switched but before Form1's menu, layout or Form5 are touched.
                    Exit Sub
                End If
                Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height
                Form1.SingleTabsStyleToolStripMenuItem1.CheckState = CheckState.Checked
                Form1.BookStyleToolStripMenuItem1.CheckState = CheckState.Unchecked
                Form1.imgx = 0
                Form1.imgy = 1
                ToolStripLabel1.Text = "100%"
                Form1.TabControl3.Width = 1040
                Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height
                ' Same centring as in the double-tab branch: half of Form3's width minus half of
                ' 1040.
                Form1.TabControl3.Location = New Point(CInt(Form3.Width / 2 - Form1.TabControl3.Width / 2), 0)
                Form1._SingleTabsStyleToolStrip()
                Form1._SingleTabZoom()
                Form5._DisplayIs = "single"
            ElseIf FadingToolStripMenuItem4.Checked = True Then
                FadingToolStripMenuItem4.CheckState = CheckState.Unchecked
                SingleTabsToolStripMenuItem4.CheckState = CheckState.Checked
                SingleTabsToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.Text
                FadingToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                If Form3.Visible = True Then
                Else
                    ' As in the Book branch, a hidden Form3 ends the handler with only Form4's
                    ' menu changed.
                    Exit Sub
                End If
                Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height
                Form1.SingleTabsStyleToolStripMenuItem1.CheckState = CheckState.Checked
                Form1.FadingStyleToolStripMenuItem1.CheckState = CheckState.Unchecked
                Form1.imgx = 0
                Form1.imgy = 1
                ToolStripLabel1.Text = "100%"
                Form1.TabControl3.Width = 1040
                Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height
                Form1.TabControl3.Location = New Point(CInt(Form3.Width / 2 - Form1.TabControl3.Width / 2), 0)
                Form1._SingleTabsStyleToolStrip()
                Form1._SingleTabZoom()
                Form5._DisplayIs = "single"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the single-tab handler for auto-scroll mode. Here the already-active check comes
    ''' second, so leaving single-tab mode is tested first.
    ''' </summary>
    Private Sub AutoScrollToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoScrollToolStripMenuItem4.Click
        If SingleTabsToolStripMenuItem4.Checked = True Then
            SingleTabsToolStripMenuItem4.CheckState = CheckState.Unchecked
            AutoScrollToolStripMenuItem4.CheckState = CheckState.Checked
            SingleTabsToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            ' Auto-scroll becomes the text-only active item and single-tab goes back to image and
            ' text.
            AutoScrollToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.Text
            If Form3.Visible = True Then

            Else
            End If
            ' Form1's menu is kept in step with Form4's, checking its auto-scroll item and
            ' clearing the mode being left.
            Form1.AutoScrollToolStripMenuItem1.CheckState = CheckState.Checked
            Form1.SingleTabsStyleToolStripMenuItem1.CheckState = CheckState.Unchecked
            Form1.imgx = 0
            Form1.imgy = 1
            ToolStripLabel1.Text = "100%"

            ' The auto-scroll tool strip is set up before the image-to-image scroll routine is
            ' started.
            Form1._AutoScrollToolStrip()
            Form1._AutoScroll_ImageToImage()
            ' Every branch of this handler also writes "single" to Form5._DisplayIs, the same
            ' value the single-tab handler writes.
            Form5._DisplayIs = "single"
        ElseIf AutoScrollToolStripMenuItem4.Checked = True Then
            ' Clicking auto-scroll while it is already active only re-checks it.
            AutoScrollToolStripMenuItem4.CheckState = CheckState.Checked
        ElseIf DoubleTabsToolStripMenuItem4.Checked = True Then
            DoubleTabsToolStripMenuItem4.CheckState = CheckState.Unchecked
            AutoScrollToolStripMenuItem4.CheckState = CheckState.Checked
            DoubleTabsToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            AutoScrollToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.Text
            If Form3.Visible = True Then
            Else
            End If
            ' Leaving double-tab mode restores the tab control to full screen height and width
            ' 1040, as the single-tab handler does.
            Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height
            Form1.AutoScrollToolStripMenuItem1.CheckState = CheckState.Checked
            Form1.DoubleTabsStyleToolStripMenuItem1.CheckState = CheckState.Unchecked
            Form1.imgx = 0
            Form1.imgy = 1
            ToolStripLabel1.Text = "100%"
            Form1.TabControl3.Width = 1040
            Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height
            Form1.TabControl3.Location = New Point(CInt(Form3.Width / 2 - Form1.TabControl3.Width / 2), 0)
            Form1._AutoScrollToolStrip()
            Form1._AutoScroll_ImageToImage()
            Form5._DisplayIs = "single"
        ElseIf BookToolStripMenuItem4.Checked = True Then
            BookToolStripMenuItem4.CheckState = CheckState.Unchecked
            AutoScrollToolStripMenuItem4.CheckState = CheckState.Checked
            BookToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            AutoScrollToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.Text
            If Form3.Visible = True Then
            Else
                ' A hidden Form3 stops the switch here, leaving Form1 on book style while Form4
                ' shows auto-scroll.
                Exit Sub
            End If
            Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height
            Form1.AutoScrollToolStripMenuItem1.CheckState = CheckState.Checked
            Form1.BookStyleToolStripMenuItem1.CheckState = CheckState.Unchecked
            Form1.imgx = 0
            Form1.imgy = 1
            ToolStripLabel1.Text = "100%"
            Form1.TabControl3.Width = 1040
            Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height
            ' Centred on Form3 before auto-scroll starts, so the scroll routines work with the
            ' resized, repositioned control.
            Form1.TabControl3.Location = New Point(CInt(Form3.Width / 2 - Form1.TabControl3.Width / 2), 0)
            Form1._AutoScrollToolStrip()
            Form1._AutoScroll_ImageToImage()
            Form5._DisplayIs = "single"
        ElseIf FadingToolStripMenuItem4.Checked = True Then
            FadingToolStripMenuItem4.CheckState = CheckState.Unchecked
            AutoScrollToolStripMenuItem4.CheckState = CheckState.Checked
            FadingToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            AutoScrollToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.Text
            If Form3.Visible = True Then
            Else
                ' Same early return as the Book branch: Form4's items are already switched, Form1
                ' is not.
                Exit Sub
            End If
            Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height
            Form1.AutoScrollToolStripMenuItem1.CheckState = CheckState.Checked
            Form1.FadingStyleToolStripMenuItem1.CheckState = CheckState.Unchecked
            Form1.imgx = 0
            Form1.imgy = 1
            ToolStripLabel1.Text = "100%"
            Form1.TabControl3.Width = 1040
            Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height

            ' Same centring on Form3: for example, Form3.Width 1280 gives 640 - 520 = 120.
            Form1.TabControl3.Location = New Point(CInt(Form3.Width / 2 - Form1.TabControl3.Width / 2), 0)
            Form1._AutoScrollToolStrip()
            Form1._AutoScroll_ImageToImage()
            Form5._DisplayIs = "single"
        End If
    End Sub
End Class
