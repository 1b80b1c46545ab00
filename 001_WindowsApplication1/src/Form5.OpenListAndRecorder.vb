' Handles three commands on Form5 that act on other forms through their default instances, Form1
' and Form3. One applies a tiled background to Form3. One centres Form3's Panel2 on the primary
' screen and shows it. One brings a running Audacity process to the front, or starts it from a
' Program Files folder, or offers to run a local installer. The Audacity paths keep Form1's
' recorder menu items, toolbar image and tooltip in step with the chosen recorder.
Partial Public Class Form5
    Inherits System.Windows.Forms.Form

    Private Sub GraySmallToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GraySmallToolStripMenuItem.Click
        Form1.Form5_tile_picture = My.Resources.Tile_GraySmall
        Form3.BackgroundImageLayout = ImageLayout.Tile

        Form3.BackgroundImage = Form1.Form5_tile_picture
        ' Index 7 is written both to the Form1 field and to My.Settings, so the two agree on the
        ' chosen tile.
        Form1.Form5_tile_index = 7
        My.Settings.Form5_tile_index = 7
        Form3.Refresh()
    End Sub


    Private Sub LoadInSequenceToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles LoadInSequenceToolStripMenuItem.Click
        Dim pan As Panel = Form3.Panel2
        ' "/" gives a Double and the Integer assignment rounds to even, e.g. width 1920, panel
        ' 301: 960 - 150.5 = 809.5, stored as 810.
        Dim PanelX As Integer = Screen.PrimaryScreen.Bounds.Width / 2 - Form3.Panel2.Width / 2
        Dim PanelY As Integer = Screen.PrimaryScreen.Bounds.Height / 2 - Form3.Panel2.Height / 2
        pan.Location = New Point(PanelX, PanelY)
        ' BringToFront comes first, so the panel is shown above Form3's other controls rather than
        ' behind them.
        Form3.Panel2.BringToFront()
        Form3.Panel2.Show()

    End Sub

    Private Sub ToolStripButton19_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton19.Click
        ' Dropping TopMost lets the activated or newly started recorder window appear above this
        ' form.
        Me.TopMost = False
        If Process.GetProcessesByName("audacity").Length >= 1 Then
            Form1.AudacitySoundRecorderToolStripMenuItem.CheckState = CheckState.Checked
            Form1.WindowsSoundRecorderToolStripMenuItem.CheckState = CheckState.Unchecked
            Form1.ToolStripButton24.Image = My.Resources.Audacity_icon
            Form1.ToolStripButton24.ToolTipText = "Audacity Sound Recorder"

            Dim theProcid As Integer
            Dim theHw As Integer

            ' Contains is a case-sensitive substring test, and Exit For stops at the first
            ' matching process.
            For Each proc As Process In Process.GetProcesses
                If proc.ProcessName.ToString.Contains("audacity") Then
                    theProcid = proc.Id
                    theHw = API.GetFirstWindowHandle("audacity")
                    AppActivate(theProcid)
                    ' AppActivate alone leaves a minimized window minimized, so it is restored
                    ' explicitly.
                    If API.IsMinimized(theHw) Then API.ShowWindow(theHw)
                    Exit For
                End If
            Next
        Else


            Try
                ' "Or" evaluates both checks, and the ElseIf below picks the 64-bit folder first
                ' when both exist.
                If My.Computer.FileSystem.DirectoryExists("C:\Program Files\Audacity\") Or My.Computer.FileSystem.DirectoryExists("C:\Program Files (x86)\Audacity\") Then
                    Dim proc As New ProcessStartInfo
                    If My.Computer.FileSystem.DirectoryExists("C:\Program Files\Audacity\") Then
                        proc.FileName = "C:\Program Files\Audacity\Audacity"

                    ElseIf My.Computer.FileSystem.DirectoryExists("C:\Program Files (x86)\Audacity\") Then
                        proc.FileName = "C:\Program Files (x86)\Audacity\Audacity"

                    End If
                    proc.CreateNoWindow = True
                    proc.WindowStyle = ProcessWindowStyle.Normal
                    Dim process1 As Process = System.Diagnostics.Process.Start(proc)
                    Form1.AudacitySoundRecorderToolStripMenuItem.CheckState = CheckState.Checked
                    ' The image and tooltip are only switched when the Windows recorder was the
                    ' checked one.
                    If Form1.WindowsSoundRecorderToolStripMenuItem.CheckState = CheckState.Checked Then
                        Form1.WindowsSoundRecorderToolStripMenuItem.CheckState = CheckState.Unchecked
                        Form1.ToolStripButton24.Image = My.Resources.Audacity_icon
                        Form1.ToolStripButton24.ToolTipText = "Audacity Sound Recorder"
                    End If
                Else

                    ' The installer must exist before the user is asked, otherwise the handler
                    ' stops after a warning.
                    If System.IO.File.Exists("C:\Users\Public\Mazurka Public\Programs\Audacity\Audacity-win-2.0.2.exe") = False Then
                        MsgBox("   The application cannot install Audacity Audio Recorder. File could be corrupted or missing from the 'C:\Public\Mazurka Public\' folder. Confirm that file exists and try again. ", MsgBoxStyle.Exclamation, "Install Application")
                        Exit Sub

                    End If

                    Dim user_response As MsgBoxResult = MsgBox("   The Audacity Audio Recorder has not been properly install on your computer yet. Would you like to start the process now ?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Install Application")
                    If user_response = vbNo Then Exit Sub

                    If user_response = vbYes Then
                        Dim proc As New ProcessStartInfo
                        proc.FileName() = "C:\Users\Public\Mazurka Public\Programs\Audacity\Audacity-win-2.0.2.exe"
                        ' On Yes the installer is started, but no menu check states are changed
                        ' here.
                        Dim process1 As Process = System.Diagnostics.Process.Start(proc)

                    End If

                End If

            Catch ex As Exception
                ' Any failure above, such as Process.Start not finding the file, is reported in a
                ' message box.
                MsgBox("   The Audacity Audio Recorder cannot be started. " & ex.Message, MsgBoxStyle.Exclamation, "Audacity Audio Recorder")
            End Try

        End If

    End Sub


End Class
