' Two menu handlers switch the display to a two-page layout, double tabs or book style, based on
' which mode item is currently checked. Each switching branch swaps the check marks and display
' styles, mirrors the new mode onto Form1's matching menu item, resets zoom and Form1's imgx and
' imgy, and calls a Form1 layout routine. Coming from single tabs or auto scroll, it also sizes
' Form1.TabControl3, moves it into Form3.Panel1 and centres it on the primary screen. Every
' switching branch stops early when Form3.Panel1 is hidden, and both handlers record the result in
' _DisplayIs as "double".
Partial Public Class Form5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The ElseIf chain is tested in a fixed order: single tabs, auto scroll, double tabs, book,
    ''' fading. If more than one item is checked, only the first one in that order decides the
    ''' branch.
    ''' </summary>
    Private Sub DoubleTabsModeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DoubleTabsModeToolStripMenuItem.Click
        If SingleTabsModeToolStripMenuItem.Checked = True Then
            SingleTabsModeToolStripMenuItem.CheckState = CheckState.Unchecked
            DoubleTabsModeToolStripMenuItem.CheckState = CheckState.Checked
            SingleTabsModeToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            DoubleTabsModeToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
            ' The check marks above are already swapped before this test, so they stay swapped
            ' even when the sub exits here because Form3.Panel1 is hidden and no layout work is
            ' done.
            If Form3.Panel1.Visible = True Then
                Form3.Label1.Hide()

            Else
                Exit Sub

            End If

            ' The fixed width of 1752 is the value the centring below relies on; the height
            ' follows the primary screen so the control spans it top to bottom.
            Form1.TabControl3.Width = (1752)
            Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height
            Form1.SingleTabsStyleToolStripMenuItem1.CheckState = CheckState.Unchecked
            Form1.DoubleTabsStyleToolStripMenuItem1.Checked = True
            ' Resets Form1's imgx and imgy to 0 and 1 before the Form1 routine below runs.
            Form1.imgx = 0
            Form1.imgy = 1
            ' A mode change always returns the zoom readout to 100%.
            ToolStripLabel3.Text = "100%"

            Form1._DoubleTabsToolStrip_Click()
            ' The left offset is half the screen width minus half the control width. On a
            ' 1920-wide screen it is 960 - 876 = 84, so the control is centred. On a 1600-wide
            ' screen it is 800 - 876 = -76, which takes the full-screen branch instead.
            Dim newLocation As New Point((Screen.PrimaryScreen.Bounds.Width / 2) - (Form1.TabControl3.Width / 2), 0)
            If newLocation.X <= 0 Then

                ' A screen narrower than the control gets a panel covering the whole primary
                ' screen at its origin, so nothing is placed off the left edge.
                Form3.Panel1.Size = New Point(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height)
                Form3.Panel1.Location = New Point(0, 0)


                ' Matching the panel's size makes the tab control fill the panel exactly in either
                ' branch.
                Form1.TabControl3.Size = Form3.Panel1.Size
            Else

                ' A wide enough screen gets a panel exactly 1752 wide, placed at the same centred
                ' offset computed above.
                Form3.Panel1.Size = New Point(1752, Screen.PrimaryScreen.Bounds.Height)
                Form3.Panel1.Location = New Point((Screen.PrimaryScreen.Bounds.Width / 2) - (Form1.TabControl3.Width / 2), 0)

                Form1.TabControl3.Size = Form3.Panel1.Size


            End If
            ' Adding the tab control to Panel1's collection takes it out of its previous parent,
            ' because a WinForms control has one parent at a time. The location then becomes
            ' relative to the panel, which is why it is reset to the origin.
            Form3.Panel1.Controls.Add(Form1.TabControl3)
            Form1.TabControl3.Location = New Point(0, 0)

            ' This needs at least one tab page; an empty TabPages collection would throw here.
            Form1.TabControl3.TabPages(0).BorderStyle = BorderStyle.FixedSingle
            _DisplayIs = "double"

        ElseIf AutoScrollToolStripMenuItem.Checked = True Then
            AutoScrollToolStripMenuItem.CheckState = CheckState.Unchecked
            DoubleTabsModeToolStripMenuItem.CheckState = CheckState.Checked
            AutoScrollToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            DoubleTabsModeToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
            If Form3.Panel1.Visible = True Then
                Form3.Label1.Hide()

            Else
                Exit Sub

            End If
            Form1.TabControl3.Width = (1752)
            Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height
            Form1.AutoScrollToolStripMenuItem1.CheckState = CheckState.Unchecked
            Form1.DoubleTabsStyleToolStripMenuItem1.Checked = True
            Form1.imgx = 0
            Form1.imgy = 1
            ToolStripLabel3.Text = "100%"

            Form1._DoubleTabsToolStrip_Click()
            Dim newLocation As New Point((Screen.PrimaryScreen.Bounds.Width / 2) - (Form1.TabControl3.Width / 2), 0)
            If newLocation.X <= 0 Then

                Form3.Panel1.Size = New Point(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height)
                Form3.Panel1.Location = New Point(0, 0)


                Form1.TabControl3.Size = Form3.Panel1.Size
            Else

                Form3.Panel1.Size = New Point(1752, Screen.PrimaryScreen.Bounds.Height)
                Form3.Panel1.Location = New Point((Screen.PrimaryScreen.Bounds.Width / 2) - (Form1.TabControl3.Width / 2), 0)

                Form1.TabControl3.Size = Form3.Panel1.Size


            End If
            Form3.Panel1.Controls.Add(Form1.TabControl3)
            Form1.TabControl3.Location = New Point(0, 0)

            Form1.TabControl3.TabPages(0).BorderStyle = BorderStyle.FixedSingle
            _DisplayIs = "double"

        ElseIf DoubleTabsModeToolStripMenuItem.Checked = True Then
            DoubleTabsModeToolStripMenuItem.CheckState = CheckState.Checked
            Exit Sub

        ElseIf BookStyleToolStripMenuItem.Checked = True Then
            BookStyleToolStripMenuItem.CheckState = CheckState.Unchecked
            DoubleTabsModeToolStripMenuItem.CheckState = CheckState.Checked
            BookStyleToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            DoubleTabsModeToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
            If Form3.Panel1.Visible = True Then
                Form3.Label1.Hide()

            Else
                Exit Sub

            End If
            Form1.BookStyleToolStripMenuItem1.CheckState = CheckState.Unchecked
            Form1.DoubleTabsStyleToolStripMenuItem1.Checked = True
            ToolStripLabel3.Text = "100%"
            Form1.imgx = 0
            Form1.imgy = 1


            Form1._DoubleTabsToolStrip_Click()
            _DisplayIs = "double"

        ElseIf FadingStyleToolStripMenuItem.Checked = True Then
            FadingStyleToolStripMenuItem.CheckState = CheckState.Unchecked
            DoubleTabsModeToolStripMenuItem.CheckState = CheckState.Checked
            FadingStyleToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            DoubleTabsModeToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
            If Form3.Panel1.Visible = True Then
                Form3.Label1.Hide()

            Else
                Exit Sub

            End If
            Form1.FadingStyleToolStripMenuItem1.CheckState = CheckState.Unchecked
            Form1.DoubleTabsStyleToolStripMenuItem1.Checked = True
            ToolStripLabel3.Text = "100%"
            Form1.imgx = 0
            Form1.imgy = 1


            Form1._DoubleTabsToolStrip_Click()
            _DisplayIs = "double"
        End If
    End Sub

    ''' <summary>
    ''' This handler mirrors the double-tabs handler but calls Form1._BookFormToolStrip and checks
    ''' Form1's book item. It also stores "double" in _DisplayIs, so that field does not tell book
    ''' style apart from double tabs.
    ''' </summary>
    Private Sub BookStyleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BookStyleToolStripMenuItem.Click
        If SingleTabsModeToolStripMenuItem.Checked = True Then
            SingleTabsModeToolStripMenuItem.CheckState = CheckState.Unchecked
            BookStyleToolStripMenuItem.CheckState = CheckState.Checked
            SingleTabsModeToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            BookStyleToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
            If Form3.Panel1.Visible = True Then
                Form3.Label1.Hide()

            Else
                Exit Sub

            End If
            Form1.TabControl3.Width = (1752)
            Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height
            Form1.SingleTabsStyleToolStripMenuItem1.CheckState = CheckState.Unchecked
            Form1.BookStyleToolStripMenuItem1.Checked = True
            Form1.imgx = 0
            Form1.imgy = 1
            ToolStripLabel3.Text = "100%"

            ' The book routine runs before the centring below, which reads TabControl3.Width after
            ' the call returns.
            Form1._BookFormToolStrip()
            Dim newLocation As New Point((Screen.PrimaryScreen.Bounds.Width / 2) - (Form1.TabControl3.Width / 2), 0)
            If newLocation.X <= 0 Then

                Form3.Panel1.Size = New Point(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height)
                Form3.Panel1.Location = New Point(0, 0)


                Form1.TabControl3.Size = Form3.Panel1.Size
            Else

                Form3.Panel1.Size = New Point(1752, Screen.PrimaryScreen.Bounds.Height)
                Form3.Panel1.Location = New Point((Screen.PrimaryScreen.Bounds.Width / 2) - (Form1.TabControl3.Width / 2), 0)

                Form1.TabControl3.Size = Form3.Panel1.Size


            End If
            Form3.Panel1.Controls.Add(Form1.TabControl3)
            Form1.TabControl3.Location = New Point(0, 0)

            Form1.TabControl3.TabPages(0).BorderStyle = BorderStyle.FixedSingle
            ' Book mode records the same "double" value as double tabs.
            _DisplayIs = "double"

        ElseIf AutoScrollToolStripMenuItem.Checked = True Then
            AutoScrollToolStripMenuItem.CheckState = CheckState.Unchecked
            BookStyleToolStripMenuItem.CheckState = CheckState.Checked
            AutoScrollToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            BookStyleToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
            If Form3.Panel1.Visible = True Then
                Form3.Label1.Hide()

            Else
                Exit Sub

            End If
            Form1.TabControl3.Width = (1752)
            Form1.TabControl3.Height = Screen.PrimaryScreen.Bounds.Height
            Form1.AutoScrollToolStripMenuItem1.CheckState = CheckState.Unchecked
            Form1.BookStyleToolStripMenuItem1.Checked = True
            Form1.imgx = 0
            Form1.imgy = 1
            ToolStripLabel3.Text = "100%"

            Form1._BookFormToolStrip()
            Dim newLocation As New Point((Screen.PrimaryScreen.Bounds.Width / 2) - (Form1.TabControl3.Width / 2), 0)
            If newLocation.X <= 0 Then

                Form3.Panel1.Size = New Point(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height)
                Form3.Panel1.Location = New Point(0, 0)


                Form1.TabControl3.Size = Form3.Panel1.Size
            Else

                Form3.Panel1.Size = New Point(1752, Screen.PrimaryScreen.Bounds.Height)
                Form3.Panel1.Location = New Point((Screen.PrimaryScreen.Bounds.Width / 2) - (Form1.TabControl3.Width / 2), 0)

                Form1.TabControl3.Size = Form3.Panel1.Size


            End If
            Form3.Panel1.Controls.Add(Form1.TabControl3)
            Form1.TabControl3.Location = New Point(0, 0)

            Form1.TabControl3.TabPages(0).BorderStyle = BorderStyle.FixedSingle
            _DisplayIs = "double"

        ElseIf DoubleTabsModeToolStripMenuItem.Checked = True Then
            DoubleTabsModeToolStripMenuItem.CheckState = CheckState.Unchecked
            BookStyleToolStripMenuItem.CheckState = CheckState.Checked
            DoubleTabsModeToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            BookStyleToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
            If Form3.Panel1.Visible = True Then
                Form3.Label1.Hide()

            Else
                Exit Sub

            End If
            Form1.DoubleTabsStyleToolStripMenuItem1.CheckState = CheckState.Unchecked
            Form1.BookStyleToolStripMenuItem1.Checked = True
            Form1.imgx = 0
            Form1.imgy = 1
            ToolStripLabel3.Text = "100%"

            Form1._BookFormToolStrip()
            _DisplayIs = "double"

        ElseIf BookStyleToolStripMenuItem.Checked = True Then
            BookStyleToolStripMenuItem.CheckState = CheckState.Checked
            Exit Sub

        ElseIf FadingStyleToolStripMenuItem.Checked = True Then
            FadingStyleToolStripMenuItem.CheckState = CheckState.Unchecked
            BookStyleToolStripMenuItem.CheckState = CheckState.Checked
            FadingStyleToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            BookStyleToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
            If Form3.Panel1.Visible = True Then
                Form3.Label1.Hide()

            Else
                Exit Sub

            End If
            Form1.FadingStyleToolStripMenuItem1.CheckState = CheckState.Unchecked
            Form1.BookStyleToolStripMenuItem1.Checked = True
            Form1.imgx = 0
            Form1.imgy = 1
            ToolStripLabel3.Text = "100%"

            Form1._BookFormToolStrip()
            _DisplayIs = "double"
        End If
    End Sub


End Class
