' Switches the page display to the double-tabs or fading style from this form's menu, and keeps
' Form1's own style menu in step with it. Each handler acts on the first checked style item in a
' fixed order. It moves the check and the text-only display style to the clicked item, mirrors
' that change on Form1's matching items, and resets Form1.imgx, Form1.imgy and the zoom label.
' Where a resize is needed, Form1.TabControl3 is then sized and placed before Form1's setup and
' zoom routines run. A width of 1752 pixels is compared with the primary screen width to choose
' between centring the control and filling the screen, and the branches that switch style record
' "double" in Form5._DisplayIs.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The ElseIf chain acts on the first checked item in the order single, auto-scroll, double,
    ''' book, fading, so only that one is cleared; if none is checked, nothing happens at all.
    ''' </summary>
    Private Sub DoubleTabsToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DoubleTabsToolStripMenuItem4.Click

        If SingleTabsToolStripMenuItem4.Checked = True Then
            SingleTabsToolStripMenuItem4.CheckState = System.Windows.Forms.CheckState.Unchecked
            DoubleTabsToolStripMenuItem4.CheckState = System.Windows.Forms.CheckState.Checked

            ' The style being left gets its image back and the double-tabs item shows text only,
            ' which is how this menu marks the active style.
            SingleTabsToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            DoubleTabsToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.Text
            If Form3.Visible = True Then

            Else

            End If

            ' Layout stays suspended and the control stays hidden until the end of the branch,
            ' after Form1's double-tabs setup and zoom have run, so those calls work on a hidden
            ' control whose size and location are already final.
            Form1.TabControl3.SuspendLayout()
            Form1.TabControl3.Visible = False
            ' Width must be 1752 before centredLocation is computed, because the centring test reads this
            ' width.
            Form1.TabControl3.Width = 1752
            ' The Size set below also uses the primary screen height, so the final height is the
            ' same whichever branch of the centring test runs.
            Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height
            ' Form1's style menu is kept in step with this one: its single-tabs item is cleared
            ' and its double-tabs item is checked.
            Form1.SingleTabsStyleToolStripMenuItem1.CheckState = System.Windows.Forms.CheckState.Unchecked
            Form1.DoubleTabsStyleToolStripMenuItem1.CheckState = System.Windows.Forms.CheckState.Checked

            ' Form1.imgx and Form1.imgy are reset to 0 and 1 and the zoom label to 100% before the
            ' double-page zoom runs, so the label matches the starting state.
            Form1.imgx = 0
            Form1.imgy = 1
            ToolStripLabel1.Text = 100 & "%"
            ' Left edge that centres a 1752-pixel control: half the screen width minus half the
            ' control width, with the Double that / yields converted to the Integer the Point
            ' takes. A 1920-pixel screen gives 960 - 876 = 84, and a 1600-pixel screen gives 800 -
            ' 876 = -76.
            Dim centredLocation = New System.Drawing.Point(Screen.PrimaryScreen.Bounds.Width / 2 - Form1.TabControl3.Width / 2, 0)
            ' Zero or less means the screen is no wider than 1752 pixels, so the control is
            ' stretched to the whole screen at the origin instead. A 1752-pixel screen gives
            ' exactly 0 and lands here.
            If centredLocation.X <= 0 Then
                Form1.TabControl3.Size = New System.Drawing.Point(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height)
                Form1.TabControl3.Location = New System.Drawing.Point(0, 0)
                ' In both branches the double-tabs setup runs before the double-page zoom, and
                ' both run only after the size and location are set.
                Form1._DoubleTabsToolStrip_Click()
                Form1._TabDoublePageZoom()
            Else
                ' Wider screens keep the 1752 width and get the same centred x as above,
                ' recomputed from the width that was just set.
                Form1.TabControl3.Size = New System.Drawing.Point(1752, Screen.PrimaryScreen.Bounds.Height)
                Form1.TabControl3.Location = New System.Drawing.Point(Screen.PrimaryScreen.Bounds.Width / 2 - Form1.TabControl3.Width / 2, 0)
                Form1._DoubleTabsToolStrip_Click()
                Form1._TabDoublePageZoom()
            End If

            Form1.TabControl3.ResumeLayout()
            Form1.TabControl3.Visible = True
            ' Records the new display mode for Form5; only the branches that actually switch style
            ' do this.
            Form5._DisplayIs = "double"


        ElseIf AutoScrollToolStripMenuItem4.Checked = True Then
            ' Leaving auto-scroll takes the same steps as leaving single-tabs, except that Form1's
            ' auto-scroll item is the one cleared.
            AutoScrollToolStripMenuItem4.CheckState = System.Windows.Forms.CheckState.Unchecked
            DoubleTabsToolStripMenuItem4.CheckState = System.Windows.Forms.CheckState.Checked

            AutoScrollToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            DoubleTabsToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.Text
            If Form3.Visible = True Then

            Else

            End If

            Form1.TabControl3.SuspendLayout()
            Form1.TabControl3.Visible = False
            Form1.TabControl3.Width = 1752
            Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height
            Form1.AutoScrollToolStripMenuItem1.CheckState = System.Windows.Forms.CheckState.Unchecked
            Form1.DoubleTabsStyleToolStripMenuItem1.CheckState = System.Windows.Forms.CheckState.Checked

            Form1.imgx = 0
            Form1.imgy = 1
            ToolStripLabel1.Text = 100 & "%"
            Dim centredLocation = New System.Drawing.Point(Screen.PrimaryScreen.Bounds.Width / 2 - Form1.TabControl3.Width / 2, 0)
            If centredLocation.X <= 0 Then
                Form1.TabControl3.Size = New System.Drawing.Point(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height)
                Form1.TabControl3.Location = New System.Drawing.Point(0, 0)
                Form1._DoubleTabsToolStrip_Click()
                Form1._TabDoublePageZoom()
            Else
                Form1.TabControl3.Size = New System.Drawing.Point(1752, Screen.PrimaryScreen.Bounds.Height)
                Form1.TabControl3.Location = New System.Drawing.Point(Screen.PrimaryScreen.Bounds.Width / 2 - Form1.TabControl3.Width / 2, 0)
                Form1._DoubleTabsToolStrip_Click()
                Form1._TabDoublePageZoom()
            End If

            Form1.TabControl3.ResumeLayout()
            Form1.TabControl3.Visible = True
            Form5._DisplayIs = "double"

        ElseIf DoubleTabsToolStripMenuItem4.Checked = True Then
            ' Already in double-tabs: the check is set again and the handler returns. No resize,
            ' reset or zoom happens, and Form5._DisplayIs is left unchanged.
            DoubleTabsToolStripMenuItem4.CheckState = System.Windows.Forms.CheckState.Checked
            Exit Sub
        ElseIf BookToolStripMenuItem4.Checked = True Then
            ' Leaving book style takes the same steps, but TabControl3.Height is not preset here;
            ' the Size assignment below still gives the control the screen height.
            BookToolStripMenuItem4.CheckState = System.Windows.Forms.CheckState.Unchecked
            DoubleTabsToolStripMenuItem4.CheckState = System.Windows.Forms.CheckState.Checked

            BookToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            DoubleTabsToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.Text
            If Form3.Visible = True Then

            Else

            End If


            Form1.TabControl3.SuspendLayout()
            Form1.TabControl3.Visible = False
            Form1.TabControl3.Width = 1752
            Form1.BookStyleToolStripMenuItem1.CheckState = System.Windows.Forms.CheckState.Unchecked
            Form1.DoubleTabsStyleToolStripMenuItem1.CheckState = System.Windows.Forms.CheckState.Checked
            Form1.imgx = 0
            Form1.imgy = 1
            ToolStripLabel1.Text = 100 & "%"
            Dim centredLocation = New System.Drawing.Point(Screen.PrimaryScreen.Bounds.Width / 2 - Form1.TabControl3.Width / 2, 0)
            If centredLocation.X <= 0 Then
                Form1.TabControl3.Size = New System.Drawing.Point(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height)
                Form1.TabControl3.Location = New System.Drawing.Point(0, 0)
                Form1._DoubleTabsToolStrip_Click()
                Form1._TabDoublePageZoom()
            Else
                Form1.TabControl3.Size = New System.Drawing.Point(1752, Screen.PrimaryScreen.Bounds.Height)
                Form1.TabControl3.Location = New System.Drawing.Point(Screen.PrimaryScreen.Bounds.Width / 2 - Form1.TabControl3.Width / 2, 0)
                Form1._DoubleTabsToolStrip_Click()
                Form1._TabDoublePageZoom()
            End If
            Form1.TabControl3.ResumeLayout()
            Form1.TabControl3.Visible = True
            Form5._DisplayIs = "double"

        ElseIf FadingToolStripMenuItem4.Checked = True Then
            ' Leaving fading: as in the book branch, only the width is preset, and Form1's fading
            ' item is cleared in favour of its double-tabs item.
            FadingToolStripMenuItem4.CheckState = System.Windows.Forms.CheckState.Unchecked
            DoubleTabsToolStripMenuItem4.CheckState = System.Windows.Forms.CheckState.Checked

            FadingToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            DoubleTabsToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.Text
            If Form3.Visible = True Then

            Else

            End If

            Form1.TabControl3.SuspendLayout()
            Form1.TabControl3.Visible = False
            Form1.TabControl3.Width = 1752
            Form1.FadingStyleToolStripMenuItem1.CheckState = System.Windows.Forms.CheckState.Unchecked
            Form1.DoubleTabsStyleToolStripMenuItem1.CheckState = System.Windows.Forms.CheckState.Checked
            Form1.imgx = 0
            Form1.imgy = 1
            ToolStripLabel1.Text = 100 & "%"
            Dim centredLocation = New System.Drawing.Point(Screen.PrimaryScreen.Bounds.Width / 2 - Form1.TabControl3.Width / 2, 0)
            If centredLocation.X <= 0 Then
                Form1.TabControl3.Size = New System.Drawing.Point(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height)
                Form1.TabControl3.Location = New System.Drawing.Point(0, 0)
                Form1._DoubleTabsToolStrip_Click()
                Form1._TabDoublePageZoom()
            Else
                Form1.TabControl3.Size = New System.Drawing.Point(1752, Screen.PrimaryScreen.Bounds.Height)
                Form1.TabControl3.Location = New System.Drawing.Point(Screen.PrimaryScreen.Bounds.Width / 2 - Form1.TabControl3.Width / 2, 0)
                Form1._DoubleTabsToolStrip_Click()
                Form1._TabDoublePageZoom()
            End If

            Form1.TabControl3.ResumeLayout()
            Form1.TabControl3.Visible = True
            Form5._DisplayIs = "double"

        End If

    End Sub

    ''' <summary>
    ''' Uses the same first-checked order as the double-tabs handler, but it neither suspends layout
    ''' nor hides TabControl3. When Form3 is not visible it returns right after updating this form's
    ''' menu, so Form1's menu, the control and Form5._DisplayIs stay as they were.
    ''' </summary>
    Private Sub FadingToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FadingToolStripMenuItem4.Click
        If SingleTabsToolStripMenuItem4.Checked = True Then
            SingleTabsToolStripMenuItem4.CheckState = System.Windows.Forms.CheckState.Unchecked
            FadingToolStripMenuItem4.CheckState = System.Windows.Forms.CheckState.Checked
            SingleTabsToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            FadingToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.Text
            ' Form3 must be visible for the switch to go on; the check and display-style changes
            ' above have already been made when this returns.
            If Form3.Visible = True Then
            Else
                Exit Sub
            End If

            ' Set before centredLocation is computed, so the centring test uses 1752. For example, a
            ' 1920-pixel screen gives x = 84.
            Form1.TabControl3.Width = 1752
            Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height
            Form1.SingleTabsStyleToolStripMenuItem1.CheckState = System.Windows.Forms.CheckState.Unchecked
            ' Form1's fading item is set through Checked rather than CheckState; setting Checked
            ' to True also sets its CheckState to Checked.
            Form1.FadingStyleToolStripMenuItem1.Checked = True

            Form1.imgx = 0
            Form1.imgy = 1
            ToolStripLabel1.Text = 100 & "%"
            Dim centredLocation = New System.Drawing.Point(Screen.PrimaryScreen.Bounds.Width / 2 - Form1.TabControl3.Width / 2, 0)
            ' Same rule as the double-tabs handler: a screen no wider than 1752 pixels is filled,
            ' and a wider one gets a centred 1752-pixel control.
            If centredLocation.X <= 0 Then
                Form1.TabControl3.Size = New System.Drawing.Point(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height)
                Form1.TabControl3.Location = New System.Drawing.Point(0, 0)
                ' In the full-screen branch DoEvents runs before the fading calls, so pending
                ' window messages, such as those raised by the resize, are handled first. In the
                ' centred branch it runs after those calls.
                Application.DoEvents()
                Form1._FadingStyleToolStrip()
                Form1._FadingStyleZoomPlus()

            Else
                Form1.TabControl3.Size = New System.Drawing.Point(1752, Screen.PrimaryScreen.Bounds.Height)
                Form1.TabControl3.Location = New System.Drawing.Point(Screen.PrimaryScreen.Bounds.Width / 2 - Form1.TabControl3.Width / 2, 0)
                Form1._FadingStyleToolStrip()
                Form1._FadingStyleZoomPlus()
                Application.DoEvents()

            End If


            ' Fading also records "double" for Form5, the same value the double-tabs handler
            ' stores.
            Form5._DisplayIs = "double"

        ElseIf AutoScrollToolStripMenuItem4.Checked = True Then
            ' Leaving auto-scroll for fading follows the single-tabs branch, except that Form1's
            ' auto-scroll item is the one cleared.
            AutoScrollToolStripMenuItem4.CheckState = System.Windows.Forms.CheckState.Unchecked
            FadingToolStripMenuItem4.CheckState = System.Windows.Forms.CheckState.Checked
            AutoScrollToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            FadingToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.Text
            If Form3.Visible = True Then
            Else
                Exit Sub
            End If
            Form1.TabControl3.Width = 1752
            Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height
            Form1.AutoScrollToolStripMenuItem1.CheckState = System.Windows.Forms.CheckState.Unchecked
            Form1.FadingStyleToolStripMenuItem1.Checked = True

            Form1.imgx = 0
            Form1.imgy = 1
            ToolStripLabel1.Text = 100 & "%"
            Dim centredLocation = New System.Drawing.Point(Screen.PrimaryScreen.Bounds.Width / 2 - Form1.TabControl3.Width / 2, 0)
            If centredLocation.X <= 0 Then
                Form1.TabControl3.Size = New System.Drawing.Point(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height)
                Form1.TabControl3.Location = New System.Drawing.Point(0, 0)
                Application.DoEvents()
                Form1._FadingStyleToolStrip()
                Form1._FadingStyleZoomPlus()

            Else
                Form1.TabControl3.Size = New System.Drawing.Point(1752, Screen.PrimaryScreen.Bounds.Height)
                Form1.TabControl3.Location = New System.Drawing.Point(Screen.PrimaryScreen.Bounds.Width / 2 - Form1.TabControl3.Width / 2, 0)
                Form1._FadingStyleToolStrip()
                Form1._FadingStyleZoomPlus()
                Application.DoEvents()

            End If


            Form5._DisplayIs = "double"

        ElseIf DoubleTabsToolStripMenuItem4.Checked = True Then
            ' This branch does not resize or move TabControl3, so the fading setup and zoom run on
            ' whatever size and location the control already has.
            DoubleTabsToolStripMenuItem4.CheckState = System.Windows.Forms.CheckState.Unchecked
            FadingToolStripMenuItem4.CheckState = System.Windows.Forms.CheckState.Checked

            DoubleTabsToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            FadingToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.Text

            If Form3.Visible = True Then
            Else
                Exit Sub
            End If
            ' Form1's double-tabs item is cleared and its fading item is checked, so both menus
            ' show the same style.
            Form1.DoubleTabsStyleToolStripMenuItem1.CheckState = System.Windows.Forms.CheckState.Unchecked
            Form1.FadingStyleToolStripMenuItem1.Checked = True

            Form1.imgx = 0
            Form1.imgy = 1
            ToolStripLabel1.Text = 100 & "%"
            ' The fading setup runs before the fading zoom, the same order used in the resizing
            ' branches.
            Form1._FadingStyleToolStrip()
            Form1._FadingStyleZoomPlus()
            Form5._DisplayIs = "double"
        ElseIf BookToolStripMenuItem4.Checked = True Then
            ' From book style the steps match the double-tabs branch: no resize, only the menu
            ' mirroring, the reset and the fading calls.
            BookToolStripMenuItem4.CheckState = System.Windows.Forms.CheckState.Unchecked
            FadingToolStripMenuItem4.CheckState = System.Windows.Forms.CheckState.Checked

            BookToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            FadingToolStripMenuItem4.DisplayStyle = ToolStripItemDisplayStyle.Text
            If Form3.Visible = True Then
            Else
                Exit Sub
            End If

            Form1.BookStyleToolStripMenuItem1.CheckState = System.Windows.Forms.CheckState.Unchecked
            Form1.FadingStyleToolStripMenuItem1.Checked = True

            Form1.imgx = 0
            Form1.imgy = 1
            ToolStripLabel1.Text = 100 & "%"
            Form1._FadingStyleToolStrip()
            Form1._FadingStyleZoomPlus()
            Form5._DisplayIs = "double"

        ElseIf FadingToolStripMenuItem4.Checked = True Then
            ' Already fading: the check is set again and nothing else runs; there is no Exit Sub,
            ' but no code follows the If.
            FadingToolStripMenuItem4.CheckState = System.Windows.Forms.CheckState.Checked

        End If
    End Sub
End Class
