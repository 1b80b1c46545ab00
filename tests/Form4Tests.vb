Imports System.Reflection
Imports WindowsApplication1.My

''' <summary>
''' The full-screen lesson toolbar Form4, reached from Form1 as the user does.
''' </summary>
<Collection("UI")>
Public Class Form4Tests

    ''' <summary>
    ''' Writes a TIFF sheet of the given number of grey pages (each a different shade) and returns its path. The pages are
    ''' written by hand, uncompressed, because libgdiplus cannot save more than one frame.
    ''' </summary>
    Private Shared Function MakeSheet(pages As Integer) As String
        Const W = 300, H = 400
        Dim file = Path.Combine(UI.MyDocs(), "sheet" & pages & ".tif")
        Using bw As New BinaryWriter(IO.File.Create(file))
            bw.Write(New Byte() {&H49, &H49, 42, 0})
            bw.Write(8)
            For n = 0 To pages - 1
                Dim data = CInt(bw.BaseStream.Position) + 2 + 9 * 12 + 4
                Dim tags = {256, 257, 258, 259, 262, 273, 277, 278, 279}
                Dim values = {W, H, 8, 1, 1, data, 1, H, W * H}
                bw.Write(CShort(9))
                For t = 0 To 8
                    bw.Write(CShort(tags(t))) : bw.Write(CShort(4)) : bw.Write(1) : bw.Write(values(t))
                Next
                bw.Write(If(n = pages - 1, 0, data + W * H))
                bw.Write(Enumerable.Repeat(CByte(230 - n * 30), W * H).ToArray())
            Next
        End Using
        Return file
    End Function

    ''' <summary>Shows Form1 with a sheet of four pages and goes full screen, so that Form3 and the toolbar Form4 are up.</summary>
    Private Shared Sub FullScreen()
        UI.Messages.Clear()
        Dim sheet = MakeSheet(4)
        UI.Run(Sub()
                   Forms.Form1.Show()
                   Forms.Form1._senderTag = sheet
                   Forms.Form1._DoubleClickPictureBox()
                   Forms.Form1.FullScreenToolStripButton.PerformClick()
               End Sub)
        UI.WaitFor(Function() Forms.Form4.Visible)
    End Sub

    ''' <summary>Leaves full screen through the toolbar's Return button.</summary>
    Private Shared Sub ReturnHome()
        UI.Run(Sub() If Forms.Form4.Visible Then Forms.Form4.ToolStripButton1.PerformClick())
        UI.WaitFor(Function() Not Forms.Form3.Visible)
    End Sub

    ''' <summary>Raises a mouse event of a toolbar item as a press of the mouse button does.</summary>
    Private Shared Sub Mouse(item As ToolStripItem, evt As String, Optional button As MouseButtons = MouseButtons.Left)
        GetType(ToolStripItem).GetMethod("On" & evt, BindingFlags.Instance Or BindingFlags.NonPublic) _
            .Invoke(item, New Object() {New MouseEventArgs(button, 1, 5, 5, 0)})
    End Sub

    ''' <summary>A click on a menu item as the user makes it: button down, click, button up.</summary>
    Private Shared Sub ClickItem(item As ToolStripItem)
        Mouse(item, "MouseDown")
        item.PerformClick()
        Mouse(item, "MouseUp")
    End Sub

    <Fact>
    Public Sub MetronomeStartsAndStopsAtTheToolbarTempo()
        FullScreen()
        Try
            Dim player = UI.Run(Function()
                                    Forms.Form4.NumericUpDown1.Value = 41
                                    Forms.Form4.ToolStripButton8.PerformClick()
                                    Return CType(GetType(WindowsApplication1.Form4).GetField("metronome", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Forms.Form4), Media.SoundPlayer)
                                End Function)
            Assert.True(UI.Run(Function() Forms.Form4.ToolStripButton8.Checked))
            Assert.True(UI.Run(Function() player.Stream IsNot Nothing AndAlso player.Stream.Length > 44))
            UI.Run(Sub() Forms.Form4.ToolStripButton8.PerformClick())
            Assert.False(UI.Run(Function() Forms.Form4.ToolStripButton8.Checked))
        Finally
            ReturnHome()
        End Try
    End Sub

    <Fact>
    Public Sub LeftAndRightHandOnlyExcludeEachOtherOnForm1()
        FullScreen()
        Try
            UI.Run(Sub() ClickItem(Forms.Form4.LeftHandOnlyToolStripMenuItem))
            Assert.True(UI.Run(Function() Forms.Form1.LeftOnlyToolStripMenuItem.Checked))
            Assert.False(UI.Run(Function() Forms.Form1.RightOnlyToolStripMenuItem.Checked))
            UI.Run(Sub() ClickItem(Forms.Form4.RightHandOnlyToolStripMenuItem))
            Assert.True(UI.Run(Function() Forms.Form1.RightOnlyToolStripMenuItem.Checked))
            Assert.False(UI.Run(Function() Forms.Form1.LeftOnlyToolStripMenuItem.Checked))
            Assert.False(UI.Run(Function() Forms.Form4.LeftHandOnlyToolStripMenuItem.Checked))
            UI.Run(Sub() ClickItem(Forms.Form4.RightHandOnlyToolStripMenuItem))
            Assert.False(UI.Run(Function() Forms.Form1.RightOnlyToolStripMenuItem.Checked))
        Finally
            ReturnHome()
        End Try
    End Sub

    <Fact>
    Public Sub HoldingVolumeUpRaisesForm1Volume()
        FullScreen()
        Try
            UI.Post(Sub() Mouse(Forms.Form4.ToolStripButton11, "MouseDown"))
            UI.WaitFor(Function() Val(Forms.Form4.ToolStripLabel2.Text) >= 56)
            UI.Run(Sub() Mouse(Forms.Form4.ToolStripButton11, "MouseUp"))
            Dim label = UI.Run(Function() Forms.Form4.ToolStripLabel2.Text)
            Assert.Equal(CStr((50 - UI.Run(Function() Forms.Form1.TrackBar1.Value)) * 2) & "%", label)
            Assert.True(UI.Run(Function() Forms.Form1.TrackBar1.Value) <= 22)
        Finally
            UI.Run(Sub() Forms.Form1.TrackBar1.Value = 25)
            ReturnHome()
        End Try
    End Sub

    <Fact>
    Public Sub HoldingVolumeDownLowersForm1Volume()
        FullScreen()
        Try
            UI.Post(Sub() Mouse(Forms.Form4.ToolStripButton12, "MouseDown"))
            UI.WaitFor(Function() Val(Forms.Form4.ToolStripLabel2.Text) <= 44)
            UI.Run(Sub() Mouse(Forms.Form4.ToolStripButton12, "MouseUp"))
            Assert.True(UI.Run(Function() Forms.Form1.TrackBar1.Value) >= 28)
        Finally
            UI.Run(Sub() Forms.Form1.TrackBar1.Value = 25)
            ReturnHome()
        End Try
    End Sub

    <Fact>
    Public Sub IgnoreRepeatsIsMirroredOnForm1()
        FullScreen()
        Try
            UI.Run(Sub() Forms.Form4.IgnoreRepToolStripMenuItem.PerformClick())
            Assert.True(UI.Run(Function() Forms.Form1.ToolStripMenuItem8.Checked))
            UI.Run(Sub() Forms.Form4.IgnoreRepToolStripMenuItem.PerformClick())
            Assert.False(UI.Run(Function() Forms.Form1.ToolStripMenuItem8.Checked))
        Finally
            ReturnHome()
        End Try
    End Sub

    <Fact>
    Public Sub CountdownIsMirroredOnForm1()
        FullScreen()
        Try
            UI.Run(Sub() Forms.Form4.BeginWithCountdownToolStripMenuItem.PerformClick())
            Assert.True(UI.Run(Function() Forms.Form1.Ticker321ToolStripMenuItem.Checked))
            UI.Run(Sub() Forms.Form4.BeginWithCountdownToolStripMenuItem.PerformClick())
            Assert.False(UI.Run(Function() Forms.Form1.Ticker321ToolStripMenuItem.Checked))
        Finally
            ReturnHome()
        End Try
    End Sub

    <Fact>
    Public Sub MarkerSoundSwitchesForm1PlayerAndLabel()
        FullScreen()
        Try
            UI.Run(Sub() Forms.Form4.PositionMarkerWithSoundToolStripMenuItem.PerformClick())
            Assert.True(UI.Run(Function() Forms.Form1.SoundToolStripMenuItem.Checked))
            Assert.True(UI.Run(Function() Forms.Form1.Player.Ctlenabled))
            Assert.Contains("Sound Enabled", UI.Run(Function() Forms.Form1.ToolStripLabel4.ToolTipText))
            UI.Run(Sub() Forms.Form4.PositionMarkerWithSoundToolStripMenuItem.PerformClick())
            Assert.False(UI.Run(Function() Forms.Form1.SoundToolStripMenuItem.Checked))
            Assert.False(UI.Run(Function() Forms.Form1.Player.Ctlenabled))
            Assert.Contains("Sound Disabled", UI.Run(Function() Forms.Form1.ToolStripLabel4.ToolTipText))
        Finally
            ReturnHome()
        End Try
    End Sub

    <Fact>
    Public Sub TempoEditorSetsForm1Tempo()
        FullScreen()
        Try
            UI.Run(Sub() Forms.Form4.ToolStripButton9.PerformClick())
            Assert.True(UI.Run(Function() Forms.Form4.NumericUpDown1.Visible))
            UI.Run(Sub() Forms.Form4.NumericUpDown1.Value = 96)
            UI.Run(Sub() Forms.Form4.ToolStripButton9.PerformClick())
            Assert.False(UI.Run(Function() Forms.Form4.NumericUpDown1.Visible))
            Assert.Equal(96D, UI.Run(Function() Forms.Form1.NumericUpDown1.Value))
            Assert.Equal("96", UI.Run(Function() Forms.Form1.ToolStripSplitButton1.Text))
            Assert.Equal("96", UI.Run(Function() Forms.Form4.ToolStripButton9.Text.Trim()))
        Finally
            UI.Run(Sub()
                       Forms.Form1.NumericUpDown1.Value = 120
                       Forms.Form1.ToolStripSplitButton1.Text = "120"
                   End Sub)
            ReturnHome()
        End Try
    End Sub

    <Fact>
    Public Sub ModeButtonCyclesMouseUserAuto()
        FullScreen()
        Try
            Dim b = UI.Run(Function() Forms.Form4.ToolStripButton4)
            UI.Run(Sub() Mouse(b, "MouseDown"))
            Assert.Equal("U", UI.Run(Function() b.Text))
            UI.Run(Sub() Mouse(b, "MouseDown"))
            Assert.Equal("A", UI.Run(Function() b.Text))
            Assert.True(UI.Run(Function() Forms.Form4.AutoToolStripMenuItem.Checked))
            UI.Run(Sub() Mouse(b, "MouseDown"))
            Assert.Equal("M", UI.Run(Function() b.Text))
            Assert.True(UI.Run(Function() Forms.Form4.MouseToolStripMenuItem.Checked))
        Finally
            UI.Run(Sub() Forms.Form1.pathload = "")
            ReturnHome()
        End Try
    End Sub

    <Fact>
    Public Sub AudacityWithoutInstallerWarns()
        FullScreen()
        Try
            UI.Run(Sub() Forms.Form4.ToolStripButton14.PerformClick())
            Assert.Contains("cannot install Audacity", UI.NextMessage())
            Assert.True(UI.Run(Function() Forms.Form1.AudacitySoundRecorderToolStripMenuItem.Checked))
        Finally
            UI.Run(Sub() Forms.Form1.AudacitySoundRecorderToolStripMenuItem.Checked = False)
            ReturnHome()
        End Try
    End Sub

    <Fact>
    Public Sub ScheduleOpensDialog1ForReference()
        FullScreen()
        Try
            UI.Post(Sub() Forms.Form4.ToolStripButton10.PerformClick())
            UI.WaitFor(Function() Forms.Dialog1.Visible)
            Assert.Equal(1, UI.Run(Function() Forms.Form1._iconclick))
            Assert.Contains("reference only", UI.Run(Function() Forms.Dialog1.Text))
            UI.Run(Sub() Forms.Dialog1.Close())
            UI.WaitFor(Function() Not Forms.Dialog1.Visible)
        Finally
            UI.Run(Sub() Forms.Form1._iconclick = 0)
            ReturnHome()
        End Try
    End Sub

    <Fact>
    Public Sub ReturnGivesTheScoreBackToForm1()
        FullScreen()
        ReturnHome()
        Assert.False(UI.Run(Function() Forms.Form4.Visible))
        Assert.Same(UI.Run(Function() Forms.Form1), UI.Run(Function() Forms.Form1.TabControl3.Parent))
        Assert.True(UI.Run(Function() Forms.Form1.SplitContainer1.Visible))
        Assert.Equal(1.0, UI.Run(Function() Forms.Form1.Opacity))
    End Sub

    <Fact>
    Public Sub CloseApplicationClosesTheToolbarTheScreenAndForm1()
        FullScreen()
        Dim f1 = UI.Run(Function() Forms.Form1)
        UI.Run(Sub() Forms.Form4.ToolStripButton6.PerformClick())
        Assert.True(UI.Run(Function() f1.IsDisposed))
        Assert.False(UI.Run(Function() Forms.Form3.Visible))
        Assert.False(UI.Run(Function() Forms.Form4.Visible))
    End Sub

End Class
