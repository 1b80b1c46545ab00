' Form4 is a full-screen toolbar that drives pages hosted in Form1's TabControl3, forwarding most
' actions to Form1 and mirroring its menu check states onto Form1's matching items. The exit
' button restores the layout for whichever view style is checked on Form1, moves TabControl3 back
' into Form1, and cross-fades Form1 in while Form3 fades out. It then clears the Fade and Book
' flags that Next and Previous also reset before Form1 turns a page. The volume buttons share the
' buttUp, valueUp and valueDown fields: each MouseDown loop steps a 0 to 50 level until MouseUp
' sets buttUp and writes the level back to Form1.TrackBar1.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' srcBmp and fs1 are used only in the auto-scroll branch of the exit handler, which opens and
    ''' releases both within that branch.
    ''' </summary>
    Private srcBmp As Bitmap
    Private fs1 As System.IO.FileStream

    ''' <summary>
    ''' The Windows WM_APPCOMMAND message id, sent to this form's own handle whenever the volume
    ''' label changes.
    ''' </summary>
    Private Const WM_APPCOMMAND As UInt32 = &H319
    ''' <summary>
    ''' Set to 0 on a volume button's MouseDown and to 1 on its MouseUp; the MouseDown loop checks
    ''' it after each DoEvents to know when to stop.
    ''' </summary>
    Private buttUp As Integer
    ''' <summary>
    ''' valueUp and valueDown hold the last level reached by the up and down loops, on a 0 to 50
    ''' scale where the label shows twice the level as a percentage.
    ''' </summary>
    Private valueUp As Integer
    Private valueUp2 As Integer
    Private valueDown As Integer
    Private valueDown2 As Integer
    Private Declare Auto Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As UInt32, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr

    ''' <summary>
    ''' Leaves full screen: restores pages for the checked view style, hands TabControl3 back to
    ''' Form1, cross-fades the windows and resets the transition flags.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Form1.tofullScreen = 0
        ' The button's tooltip text doubles as state: it reads "Stop Position Marker" while the
        ' marker runs, so clicking it stops the marker, and DoEvents plus a short sleep let that
        ' finish before the layout changes.
        If Me.ToolStripButton2.ToolTipText = "Stop Position Marker" Then
            Me.ToolStripButton2.PerformClick()
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End If
        Me.SuspendLayout()
        Me.Cursor = Cursors.AppStarting
        ' Scroll offsets go back to the origin so the Locations set below are not shifted by a
        ' scrolled page.
        For Each TP As TabPage In Form1.TabControl3.TabPages
            TP.AutoScrollPosition = New Point(0, 0)
        Next

        ' Only one style branch runs, tested in this order: single tabs, auto scroll, double tabs,
        ' book, fading.
        If Form1.SingleTabsStyleToolStripMenuItem1.CheckState = CheckState.Checked Then
            Dim posCenter As Integer = 0
            ' When imgy is 0 or 1, PicView5 is raised and shown; for any other value the branch
            ' below raises PicViewA5 instead, and in both cases the other picture is only
            ' centered.
            If Form1.imgy = 1 Or Form1.imgy = 0 Then
                ' GetNextControl with forward False walks backward through the tab order of every
                ' descendant of TabControl3, so it reaches pictures on all pages, and it returns
                ' Nothing when the walk ends.
                Dim fitbox3 As Control = Form1.TabControl3.GetNextControl(Form1.TabControl3, False)
                While fitbox3 IsNot Nothing
                    If fitbox3.Name.Contains("PicViewA5") Then
                        ' Centers the picture horizontally with a 20 pixel left bias; e.g. tab
                        ' width 1000 and picture width 600 give 500 - 300 - 20 = 180, and the
                        ' Double result is rounded into the Integer.
                        posCenter = (Form1.tab3size.X / 2) - (CType(fitbox3, PictureBox).Width / 2) - 20
                        ' A picture wider than the tab would give a negative X; clamping to 0
                        ' keeps its left edge visible.
                        If posCenter < 0 Then posCenter = 0
                        CType(fitbox3, PictureBox).SizeMode = PictureBoxSizeMode.AutoSize
                        CType(fitbox3, PictureBox).Location = New Point(posCenter, 0)
                    End If
                    If fitbox3.Name.Contains("PicView5") Then
                        posCenter = (Form1.tab3size.X / 2) - (CType(fitbox3, PictureBox).Width / 2) - 20
                        If posCenter < 0 Then posCenter = 0
                        CType(fitbox3, PictureBox).SizeMode = PictureBoxSizeMode.AutoSize
                        CType(fitbox3, PictureBox).Location = New Point(posCenter, 0)
                        CType(fitbox3, PictureBox).BringToFront()
                        CType(fitbox3, PictureBox).Visible = True
                    End If
                    fitbox3 = Form1.TabControl3.GetNextControl(fitbox3, False)

                End While
            ElseIf Form1.imgy > 1 Or Form1.imgy < 1 Then
                Dim fitboxa3 As Control = Form1.TabControl3.GetNextControl(Form1.TabControl3, False)
                While fitboxa3 IsNot Nothing
                    If fitboxa3.Name.Contains("PicView5") Then
                        posCenter = (Form1.tab3size.X / 2) - (CType(fitboxa3, PictureBox).Width / 2) - 20
                        If posCenter < 0 Then posCenter = 0
                        CType(fitboxa3, PictureBox).SizeMode = PictureBoxSizeMode.AutoSize
                        CType(fitboxa3, PictureBox).Location = New Point(posCenter, 0)
                    End If
                    If fitboxa3.Name.Contains("PicViewA5") Then
                        posCenter = (Form1.tab3size.X / 2) - (CType(fitboxa3, PictureBox).Width / 2) - 20
                        If posCenter < 0 Then posCenter = 0
                        CType(fitboxa3, PictureBox).SizeMode = PictureBoxSizeMode.AutoSize
                        CType(fitboxa3, PictureBox).Location = New Point(posCenter, 0)
                        CType(fitboxa3, PictureBox).BringToFront()
                        CType(fitboxa3, PictureBox).Visible = True
                    End If
                    fitboxa3 = Form1.TabControl3.GetNextControl(fitboxa3, False)
                End While
            End If
        ElseIf Form1.AutoScrollToolStripMenuItem1.CheckState = CheckState.Checked Then
            ' The page number is the text after the first "g" in TestPictureD's Tag; a Tag with no
            ' "g" fails on GetValue(1), and non-numeric text fails in CInt.
            Dim tagParts As Array = Split(Form1.TestPictureD.Tag, "g")
            Dim pageIndex As Integer = CInt(tagParts.GetValue(1))
            Dim posCenter As Integer
            ' The same centering as above, but with a 14 pixel bias.
            posCenter = (Form1.tab3size.X / 2) - (Form1.TestPictureD.Width / 2) - 14
            If posCenter < 0 Then posCenter = 0
            ' The page is shown as a copy, so the image and its stream are released at once.
            fs1 = System.IO.File.OpenRead(Form1.pathload)
            srcBmp = System.Drawing.Image.FromStream(fs1)
            ' Selects the zero-based page of a multi-page image before the copy is made, so the
            ' copy holds that page.
            srcBmp.SelectActiveFrame(Imaging.FrameDimension.Page, pageIndex)
            Form1.TestPictureD.Image = New Bitmap(srcBmp)
            srcBmp.Dispose()
            fs1.Close()
            ' Child pictures are overlays, and only those whose Tag matches the page's Tag stay
            ' visible.
            For Each boxes As PictureBox In Form1.TestPictureD.Controls
                If boxes.Tag = Form1.TestPictureD.Tag Then
                    boxes.Show()
                Else
                    boxes.Hide()
                End If
            Next
            Form1.TestPictureD.Location = New Point(posCenter, 0)
            ' At a zoom text of exactly "100%", TestPictureD is shown; any other zoom shows
            ' TestPicture2D instead.
            If Form1.ToolStripTextBox1.Text = "100%" Then
                Form1.TestPicture2D.Visible = False
                Form1.TestPictureD.Visible = True
            Else
                Form1.TestPicture2D.Visible = True
                Form1.TestPictureD.Visible = False
            End If
        ElseIf Form1.DoubleTabsStyleToolStripMenuItem1.CheckState = CheckState.Checked Then
            ' Only imgy = 1 is handled here; for other values the double-tabs branch does nothing.
            If Form1.imgy = 1 Then
                ' On every page, each PicView1_ or PicView2_ picture is raised and shown, and
                ' matching overlays are moved into it.
                For j As Integer = 0 To Form1.TabControl3.TabCount - 1
                    For Each ctl As Control In Form1.TabControl3.TabPages(j).Controls
                        If ctl.Name.Contains("PicView1_") Then
                            CType(ctl, PictureBox).BringToFront()
                            CType(ctl, PictureBox).Visible = True
                            Dim overlay As Control = Form1.TabControl3.GetNextControl(Form1.TabControl3, False)
                            While overlay IsNot Nothing
                                ' AndAlso binds tighter than OrElse, so this reads as
                                ' (formpicture_ with the same Tag) or (notepicture_ with the same
                                ' Tag); Controls.Add then moves the overlay from its current
                                ' parent into the picture.
                                If overlay.Name.Contains("formpicture_") AndAlso overlay.Tag = ctl.Tag OrElse overlay.Name.Contains("notepicture_") AndAlso overlay.Tag = ctl.Tag Then
                                    ctl.Controls.Add(overlay)
                                End If
                                overlay = Form1.TabControl3.GetNextControl(overlay, False)
                            End While
                        ElseIf ctl.Name.Contains("PicView2_") Then
                            CType(ctl, PictureBox).BringToFront()
                            CType(ctl, PictureBox).Visible = True
                            Dim overlay As Control = Form1.TabControl3.GetNextControl(Form1.TabControl3, False)
                            While overlay IsNot Nothing
                                If overlay.Name.Contains("formpicture_") AndAlso overlay.Tag = ctl.Tag OrElse overlay.Name.Contains("notepicture_") AndAlso overlay.Tag = ctl.Tag Then
                                    ctl.Controls.Add(overlay)
                                End If
                                overlay = Form1.TabControl3.GetNextControl(overlay, False)
                            End While
                        End If
                    Next
                Next
                ' After all pages are done, the same raising and overlay moves are repeated for
                ' the selected page.
                For Each ctl As Control In Form1.TabControl3.SelectedTab.Controls
                    If ctl.Name.Contains("PicView1_") Then
                        CType(ctl, PictureBox).BringToFront()
                        CType(ctl, PictureBox).Visible = True
                        Dim overlay As Control = Form1.TabControl3.GetNextControl(Form1.TabControl3, False)
                        While overlay IsNot Nothing
                            If overlay.Name.Contains("formpicture_") AndAlso overlay.Tag = ctl.Tag OrElse overlay.Name.Contains("notepicture_") AndAlso overlay.Tag = ctl.Tag Then
                                ctl.Controls.Add(overlay)
                            End If
                            overlay = Form1.TabControl3.GetNextControl(overlay, False)
                        End While
                    ElseIf ctl.Name.Contains("PicView2_") Then
                        CType(ctl, PictureBox).BringToFront()
                        CType(ctl, PictureBox).Visible = True
                        Dim overlay As Control = Form1.TabControl3.GetNextControl(Form1.TabControl3, False)
                        While overlay IsNot Nothing
                            If overlay.Name.Contains("formpicture_") AndAlso overlay.Tag = ctl.Tag OrElse overlay.Name.Contains("notepicture_") AndAlso overlay.Tag = ctl.Tag Then
                                ctl.Controls.Add(overlay)
                            End If
                            overlay = Form1.TabControl3.GetNextControl(overlay, False)
                        End While
                    End If
                Next
            End If
        ElseIf Form1.BookStyleToolStripMenuItem1.CheckState = CheckState.Checked Then
            ' Only the end flag matching the active book flag is set, with BookOnF4_11 checked
            ' first; all four book flags are cleared at the end of this method.
            If Form1.BookOnF4_11 = 1 Then
                Form1.BookEnded11_F4 = 1
            ElseIf Form1.BookOnF4_22 = 1 Then
                Form1.BookEnded22_F4 = 1
            End If
        ElseIf Form1.FadingStyleToolStripMenuItem1.CheckState = CheckState.Checked Then
            ' With imgy = 1, Form1 restores the fading view itself; otherwise the Form4 end flags
            ' are copied onto their Form1 counterparts, or both Form1 flags are cleared when
            ' neither is set.
            If Form1.imgy = 1 Then
                Form1._FadingStyleRestore1()
            ElseIf Form1.FadeEnded33_F4 = 1 Then
                Form1.FadeEnded33_F1 = 1
            ElseIf Form1.FadeEnded44_F4 = 1 Then
                Form1.FadeEnded44_F1 = 1
            Else
                Form1.FadeEnded33_F1 = 0
                Form1.FadeEnded44_F1 = 0
            End If

        End If
        ' While Form3 is up, Form1's previous and next buttons take on the enabled states of this
        ' toolbar's buttons.
        If Form3.Visible = True Then
            Form1.ToolStripButton11.Enabled = Me.ToolStripButtonPrevious.Enabled
            Form1.ToolStripButton10.Enabled = Me.ToolStripButtonNext.Enabled
        End If
        Application.DoEvents()
        Form1.SplitContainer1.Visible = True
        ' Form1 starts almost transparent so that the loop below can fade it in.
        Form1.Opacity = 0.01
        ' Close does not end this handler; the code below still runs and touches only Form1 and
        ' Form3.
        Me.Close()
        Form1.SplitContainer1.SplitterDistance = Form1.Splitter1Distance
        ' Controls.Add takes TabControl3 from its current parent back into Form1, and the saved
        ' tab3location and tab3size restore its bounds.
        Form1.Controls.Add(Form1.TabControl3)
        Form1.TabControl3.Location = Form1.tab3location
        Form1.TabControl3.Size = Form1.tab3size
        Form1.TabControl3.BringToFront()
        Form1.TabControl3.Visible = True
        Application.DoEvents()
        Threading.Thread.Sleep(1)
        Dim i As Double

        ' Form3 fades out linearly, while Form1's opacity grows by the running i: 0.02, 0.04,
        ' 0.07, and so on, passing 1 on the 14th step (0.01 + 14*15/200 = 1.06), where
        ' Form.Opacity clamps it to 1.
        For i = 0.01 To 0.99 Step 0.01
            Form3.Opacity = 1 - i
            Form1.Opacity += i
            Threading.Thread.Sleep(10)
        Next i
        ' Floating-point steps leave Form3 at about 0.01 rather than 0, so both opacities are set
        ' to exact final values here.
        Form3.Opacity = 0
        Form1.Opacity = 1
        Application.DoEvents()
        Threading.Thread.Sleep(1)
        Form1.Cursor = Cursors.Arrow
        Form1.Focus()
        Form3.Close()
        ' All six transition flags are cleared so the next full-screen session starts without
        ' leftover values.
        Form1.FadeEnded33_F4 = 0
        Form1.FadeEnded44_F4 = 0
        Form1.BookOnF4_11 = 0
        Form1.BookOnF4_22 = 0
        Form1.BookEnded11_F4 = 0
        Form1.BookEnded22_F4 = 0
    End Sub

    ''' <summary>
    ''' Clears the four transition-end flags, leaving the BookOn flags as they are, then lets Form1
    ''' turn to the next page.
    ''' </summary>
    Private Sub ToolStripButtonNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonNext.Click
        Form1.FadeEnded33_F4 = 0
        Form1.FadeEnded44_F4 = 0
        Form1.BookEnded11_F4 = 0
        Form1.BookEnded22_F4 = 0
        Form1._NextPage()
    End Sub

    ''' <summary>
    ''' Clears the same four end flags as Next, then lets Form1 turn back a page.
    ''' </summary>
    Private Sub ToolStripButtonPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonPrevious.Click
        Form1.FadeEnded33_F4 = 0
        Form1.FadeEnded44_F4 = 0
        Form1.BookEnded11_F4 = 0
        Form1.BookEnded22_F4 = 0
        Form1._PreviousPage()
    End Sub


    ''' <summary>
    ''' Closes this form, Form3 and Form1, in that order.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Me.Close()
        Form3.Close()
        Form1.Close()
    End Sub

    Public Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' The position marker can be toggled only when a tab other than the first is selected; on
        ' the first tab the click does nothing.
        If Form1.TabControl3.SelectedIndex <> 0 Then Form1.Start_Stop_PosMarker()
    End Sub

    Public Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Form1.Running_Pause_PosMarker()
    End Sub

    ''' <summary>
    ''' Marks the call as coming from this icon before showing Dialog1 modally, centered on the
    ''' screen.
    ''' </summary>
    Private Sub ToolStripButton10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        Form1._iconclick = 1
        Dialog1.StartPosition = FormStartPosition.CenterScreen
        Dialog1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Each step of the volume loops changes this label, so one WM_APPCOMMAND is sent per step,
    ''' with the value chosen by which volume button is pressed; if neither is pressed, nothing is
    ''' sent.
    ''' </summary>
    Private Sub ToolStripLabel2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripLabel2.TextChanged
        If Me.ToolStripButton11.Pressed = True Then
            SendMessage(Me.Handle, WM_APPCOMMAND, &H30292, 655360)
        ElseIf Me.ToolStripButton12.Pressed = True Then
            SendMessage(Me.Handle, WM_APPCOMMAND, &H30292, 589824)
        End If
    End Sub

    ''' <summary>
    ''' Ends the up loop and syncs both saved levels to the level reached; TrackBar1 is inverted, so
    ''' level 30 becomes trackbar value 20.
    ''' </summary>
    Private Sub ToolStripButton11_VolumeUp_MouseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton11.MouseUp

        buttUp = 1
        valueUp2 = valueUp

        valueDown2 = valueUp
        Form1.TrackBar1.Value = 50 - valueUp
        Application.DoEvents()
    End Sub
    Private Sub ToolStripButton11_VolumeUp_MouseDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton11.MouseDown

        buttUp = 0

        ' The starting level comes from the inverted trackbar: a value of 35 gives level 15, and
        ' the label then climbs from 30% by 2% every 50 ms up to 100%; at level 50 the loop never
        ' starts.
        valueUp2 = 50 - Form1.TrackBar1.Value
        If valueUp2 < 50 Then
            For i As Integer = valueUp2 To 50
                ToolStripLabel2.Text = (i * 2) & "%"
                valueUp = i
                Application.DoEvents()
                Threading.Thread.Sleep(50)
                ' DoEvents lets this button's MouseUp run in the middle of the loop, and its
                ' buttUp flag stops the climb here.
                If buttUp = 1 Then Exit Sub
            Next
        End If
    End Sub
    Private Sub ToolStripButton12_VolumeDown_MouseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton12.MouseUp

        buttUp = 1
        valueDown2 = valueDown
        valueUp2 = valueDown
        ' Writes the level the down loop reached back to the inverted trackbar, the same way the
        ' up button does.
        Form1.TrackBar1.Value = 50 - valueDown
        Application.DoEvents()
    End Sub
    Private Sub ToolStripButton12_VolumeDown_MouseDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton12.MouseDown
        buttUp = 0

        valueDown2 = 50 - Form1.TrackBar1.Value
        If valueDown2 > 0 Then
            ' Steps down to level 1 (2%) at the lowest; this loop never reaches level 0, and at
            ' level 0 it does not start.
            For i As Integer = valueDown2 To 1 Step -1
                ToolStripLabel2.Text = (i * 2) & "%"
                valueDown = i
                Application.DoEvents()
                Threading.Thread.Sleep(50)
                If buttUp = 1 Then Exit Sub
            Next
        End If
    End Sub


    Private Sub IgnoreRepToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IgnoreRepToolStripMenuItem.Click

        ' Mirrors this item's check state onto Form1's ToolStripMenuItem8.
        If Me.IgnoreRepToolStripMenuItem.CheckState = CheckState.Checked Then
            Form1.ToolStripMenuItem8.CheckState = CheckState.Checked
        Else
            Form1.ToolStripMenuItem8.CheckState = CheckState.Unchecked

        End If
    End Sub

    Private Sub BeginWithCountdownToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BeginWithCountdownToolStripMenuItem.Click

        ' Copies the countdown option's check state straight onto Form1's Ticker321 item.
        Form1.Ticker321ToolStripMenuItem.CheckState = Me.BeginWithCountdownToolStripMenuItem.CheckState
    End Sub

    Private Sub PositionMarkerWithSoundToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PositionMarkerWithSoundToolStripMenuItem.Click
        ' Checked and Unchecked each switch Form1's sound item, the player's enabled flag, and the
        ' icon and tooltip on both forms; an Indeterminate state changes nothing.
        If Me.PositionMarkerWithSoundToolStripMenuItem.CheckState = CheckState.Checked Then
            Form1.SoundToolStripMenuItem.CheckState = CheckState.Checked
            Form1.ToolStripLabel4.Image = My.Resources.Resources.Soundon_icon
            Form1.ToolStripLabel4.ToolTipText = " Position Marker" + Environment.NewLine + " Sound Enabled"
            Form1.Player.Ctlenabled = True
            Me.ToolStripButton14.Image = My.Resources.Resources.Soundon_icon
            Me.ToolStripButton14.ToolTipText = " Position Marker" + Environment.NewLine + " Sound Enabled"
        ElseIf Me.PositionMarkerWithSoundToolStripMenuItem.CheckState = CheckState.Unchecked Then
            Form1.SoundToolStripMenuItem.CheckState = CheckState.Unchecked
            Form1.Player.Ctlenabled = False
            Form1.ToolStripLabel4.Image = My.Resources.Resources.Soundoff_icon
            Form1.ToolStripLabel4.ToolTipText = " Position Marker" + Environment.NewLine + " Sound Disabled"
            Me.ToolStripButton14.Image = My.Resources.Resources.Soundoff_icon
            Me.ToolStripButton14.ToolTipText = " Position Marker" + Environment.NewLine + " Sound Disabled"
        End If
    End Sub

    ''' <summary>
    ''' Left Hand Only and Right Hand Only exclude each other; both unchecked means both hands. The
    ''' other item is cleared when the button goes down.
    ''' </summary>
    Private Sub LeftHandOnlyToolStripMenuItem_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LeftHandOnlyToolStripMenuItem.MouseDown
        Me.RightHandOnlyToolStripMenuItem.CheckState = CheckState.Unchecked
    End Sub

    Private Sub RightHandOnlyToolStripMenuItem_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RightHandOnlyToolStripMenuItem.MouseDown
        Me.LeftHandOnlyToolStripMenuItem.CheckState = CheckState.Unchecked
    End Sub

    ''' <summary>
    ''' The click (CheckOnClick) has already toggled the item when the button comes up. A running
    ''' position marker is stopped then (stopping it on the button down would close the menu before
    ''' the click), before both items are mirrored onto Form1's Select Staff items as they now stand.
    ''' </summary>
    Private Sub HandOnlyToolStripMenuItem_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LeftHandOnlyToolStripMenuItem.MouseUp, RightHandOnlyToolStripMenuItem.MouseUp
        If Me.ToolStripButton2.ToolTipText = "Stop Position Marker" Then
            Me.ToolStripButton2.PerformClick()
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End If
        Form1.LeftOnlyToolStripMenuItem.CheckState = Me.LeftHandOnlyToolStripMenuItem.CheckState
        Form1.RightOnlyToolStripMenuItem.CheckState = Me.RightHandOnlyToolStripMenuItem.CheckState
    End Sub

End Class
