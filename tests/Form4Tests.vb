' Drives the full-screen toolbar Form4 through the project's default form instances, with each
' read or click going through UI.Run, or through UI.Post where the test must keep polling with
' UI.WaitFor while an action is still under way. Every test enters through FullScreen, which
' builds a fresh multi-page TIFF with MakeSheet and opens it in Form1. Most tests leave through
' ReturnHome in a Finally block and then put back any Form1 setting they changed, because a
' default instance lasts as long as it is not disposed and the next test sees the same one. The
' Collection("UI") attribute puts these tests in one xUnit collection, so they run one after
' another rather than in parallel with each other. Reflection reaches the protected mouse handlers
' of toolbar items and one private field of Form4.
Imports System.Reflection
Imports WindowsApplication1.My

''' <summary>
''' The full-screen lesson toolbar Form4, reached from Form1 as the user does: a sheet opened through File > Open,
''' then Form1's Full Screen button.
''' </summary>
<Collection("UI")>
Public Class Form4Tests

    ''' <summary>
    ''' Writes a TIFF sheet of the given number of grey pages and returns its path. The pages are written by hand,
    ''' uncompressed, because libgdiplus cannot save more than one frame.
    ''' </summary>
    Private Shared Function MakeSheet(pages As Integer) As String
        ' Each page has W × H = 120,000 bytes of pixel data, one byte per pixel, as the Repeat
        ' call below writes them.
        Const W = 300, H = 400
        Dim file = Path.Combine(UI.MyDocs(), "sheet" & Guid.NewGuid().ToString("N") & ".tif")
        Using bw As New BinaryWriter(IO.File.Create(file))
            bw.Write(New Byte() {&H49, &H49, 42, 0})
            ' The 4-byte header and this 4-byte offset together take 8 bytes, so the offset 8
            ' points at the first page's directory, which is written straight after them.
            bw.Write(8)
            For n = 0 To pages - 1
                ' A page's directory is a 2-byte entry count, nine 12-byte entries and a 4-byte
                ' next-directory offset, and its pixels follow it directly; for the first page
                ' that puts them at 8 + 2 + 108 + 4 = 122.
                Dim data = CInt(bw.BaseStream.Position) + 2 + 9 * 12 + 4
                ' The two arrays pair up position by position, and each entry is written as tag,
                ' type 4, count 1 and one 4-byte value; among the values are the width, the
                ' height, the pixel offset data and the byte count W * H.
                Dim tags = {256, 257, 258, 259, 262, 273, 277, 278, 279}
                Dim values = {W, H, 8, 1, 1, data, 1, H, W * H}
                bw.Write(CShort(9))
                For t = 0 To 8
                    bw.Write(CShort(tags(t))) : bw.Write(CShort(4)) : bw.Write(1) : bw.Write(values(t))
                Next
                ' The last page ends the chain with offset 0; any other page points just past its
                ' own pixels, where the next directory is written, e.g. 122 + 120,000 = 120,122
                ' after the first page.
                bw.Write(If(n = pages - 1, 0, data + W * H))
                ' The grey level drops by 30 per page, giving 230, 200 and 170 for three pages;
                ' from a ninth page on the value falls below 0 and CByte throws, so at most eight
                ' pages can be made.
                bw.Write(Enumerable.Repeat(CByte(230 - n * 30), W * H).ToArray())
            Next
        End Using
        Return file
    End Function

    ''' <summary>
    ''' Shows Form1 in the Single Page > Tabs style, opens a sheet of three pages (or the given number) through File > Open
    ''' and the open dialog, and goes full screen, so that Form3 and the toolbar Form4 are up.
    ''' </summary>
    Private Shared Sub FullScreen(Optional pages As Integer = 3)
        UI.Messages.Clear()
        Dim sheet = MakeSheet(pages)
        ' The Single Page > Tabs style is picked before the sheet opens, because PageInView reads
        ' the picture boxes of that style.
        UI.Run(Sub()
                   Forms.Form1.Show()
                   Forms.Form1.SingleTabsStyleToolStripMenuItem1.PerformClick()
               End Sub)
        ScoreTests.OpenThroughMenu(sheet)
        UI.Run(Sub() Forms.Form1.FullScreenToolStripButton.PerformClick())
        ' Waiting here means no test acts on Form4 before it is shown.
        UI.WaitFor(Function() Forms.Form4.Visible)
    End Sub

    ''' <summary>Leaves full screen through the toolbar's Return button.</summary>
    Private Shared Sub ReturnHome()
        ' Form4 is touched only while an instance is open, because reading a default form instance
        ' creates a new one when none exists; this makes ReturnHome harmless after a test that has
        ' already returned or closed the application.
        UI.Run(Sub() If Application.OpenForms.OfType(Of WindowsApplication1.Form4).Any() Then Forms.Form4.ToolStripButton1.PerformClick())
        UI.WaitFor(Function() Not Forms.Form3.Visible)
    End Sub

    ''' <summary>The page in view as the toolbar's Previous/Next see it in the Single Page > Tabs style.</summary>
    Private Shared Function PageInView() As String
        ' Takes the Tag of the first PicView5_ picture box on the selected tab, such as "pg0",
        ' "pg1" or "pglast"; First throws if the tab holds none.
        Return UI.Run(Function() CStr(Forms.Form1.TabControl3.SelectedTab.Controls.OfType(Of PictureBox).First(Function(p) p.Name.StartsWith("PicView5_")).Tag))
    End Function

    ''' <summary>Raises a mouse event of a toolbar item as a press of the mouse button does.</summary>
    Private Shared Sub Mouse(item As ToolStripItem, evt As String, Optional button As MouseButtons = MouseButtons.Left)
        ' OnMouseDown and OnMouseUp are protected members of ToolStripItem, so they are found by
        ' name with non-public binding; the event arguments give one click at point (5, 5) with no
        ' wheel delta.
        GetType(ToolStripItem).GetMethod("On" & evt, BindingFlags.Instance Or BindingFlags.NonPublic) _
            .Invoke(item, New Object() {New MouseEventArgs(button, 1, 5, 5, 0)})
    End Sub

    ''' <summary>
    ''' A click on a menu item as the user makes it: its menus opened, button down, then click and button up, which
    ''' reach the item only while its menu is still open.
    ''' </summary>
    Private Shared Sub ClickItem(item As ToolStripItem)
        ' Each owner found is inserted at index 0, so the list runs from the top-level item down
        ' to the menu that holds the item.
        Dim menus As New List(Of ToolStripDropDownItem)
        Dim owner = TryCast(item.OwnerItem, ToolStripDropDownItem)
        Do While owner IsNot Nothing
            menus.Insert(0, owner)
            owner = TryCast(owner.OwnerItem, ToolStripDropDownItem)
        Loop
        ' The drop-downs open outermost first, so each one opens from a parent that is already
        ' shown.
        menus.ForEach(Sub(m) m.ShowDropDown())
        Mouse(item, "MouseDown")
        ' Owner is the drop-down that holds the item; if the MouseDown handler has closed it, the
        ' click and the button-up are left out.
        If Not item.Owner.Visible Then Exit Sub
        item.PerformClick()
        Mouse(item, "MouseUp")
    End Sub

    Private Shared Function Form1Styles() As String()
        ' Joins each checked style item's parent menu text with its own text, so the result has
        ' one string per checked style; the page-style test compares these strings with their dots
        ' removed.
        Return UI.Run(Function() {Forms.Form1.SingleTabsStyleToolStripMenuItem1, Forms.Form1.AutoScrollToolStripMenuItem1, Forms.Form1.DoubleTabsStyleToolStripMenuItem1, Forms.Form1.BookStyleToolStripMenuItem1, Forms.Form1.FadingStyleToolStripMenuItem1} _
                                  .Where(Function(i) i.Checked).Select(Function(i) i.OwnerItem.Text & " " & i.Text).ToArray())
    End Function

    ''' <summary>
    ''' Reads Form1's stored tab size while in full screen, then checks that returning gives
    ''' TabControl3 back to Form1 at that size and undoes the full-screen state; ReturnHome is the
    ''' action under test here, so the test has no Finally.
    ''' </summary>
    <Fact>
    Public Sub ReturnGivesTheScoreBackToForm1()
        FullScreen()
        Dim size = UI.Run(Function() Forms.Form1.tab3size)
        ReturnHome()
        Assert.False(UI.Run(Function() Application.OpenForms.OfType(Of WindowsApplication1.Form4).Any()))
        Assert.Same(UI.Run(Function() Forms.Form1), UI.Run(Function() Forms.Form1.TabControl3.Parent))
        Assert.Equal(New Drawing.Size(size), UI.Run(Function() Forms.Form1.TabControl3.Size))
        Assert.True(UI.Run(Function() Forms.Form1.SplitContainer1.Visible))
        Assert.Equal(1.0, UI.Run(Function() Forms.Form1.Opacity))
        Assert.Equal(0, UI.Run(Function() Forms.Form1.tofullScreen))
    End Sub

    <Fact>
    Public Sub NextAndPreviousTurnThePages()
        ' With the default three pages, the pages read pg0, pg1 and pglast, and Previous or Next
        ' turns off at either end.
        FullScreen()
        Try
            Assert.Equal("pg0", PageInView())
            Assert.False(UI.Run(Function() Forms.Form4.ToolStripButtonPrevious.Enabled))
            UI.Run(Sub() Forms.Form4.ToolStripButtonNext.PerformClick())
            Assert.Equal("pg1", PageInView())
            Assert.True(UI.Run(Function() Forms.Form4.ToolStripButtonPrevious.Enabled))
            UI.Run(Sub() Forms.Form4.ToolStripButtonNext.PerformClick())
            Assert.Equal("pglast", PageInView())
            Assert.False(UI.Run(Function() Forms.Form4.ToolStripButtonNext.Enabled))
            UI.Run(Sub() Forms.Form4.ToolStripButtonPrevious.PerformClick())
            Assert.Equal("pg1", PageInView())
            Assert.True(UI.Run(Function() Forms.Form4.ToolStripButtonNext.Enabled))
        Finally
            ReturnHome()
        End Try
    End Sub

    <Fact>
    Public Sub ZoomInAndOutChangeTheZoomLabels()
        FullScreen()
        Try
            ' ToolStripButton5 zooms in; Val reads the leading number of a label such as "125%" as
            ' 125, so any zoom above 100% passes.
            UI.Run(Sub() Forms.Form4.ToolStripButton5.PerformClick())
            Dim zoomed = UI.Run(Function() Forms.Form4.ToolStripLabel1.Text)
            Assert.True(Val(zoomed) > 100, zoomed)
            Assert.Equal(zoomed, UI.Run(Function() Forms.Form1.Label65.Text))
            ' ToolStripButton7 brings the zoom back to 100%, which Form1 keeps as imgy = 1.
            UI.Run(Sub() Forms.Form4.ToolStripButton7.PerformClick())
            Assert.Equal("100%", UI.Run(Function() Forms.Form4.ToolStripLabel1.Text))
            Assert.Equal(1, UI.Run(Function() Forms.Form1.imgy))
        Finally
            ReturnHome()
        End Try
    End Sub

    <Fact>
    Public Sub HoldingVolumeUpRaisesForm1Volume()
        FullScreen()
        Try
            ' Posted, so the button stays held while WaitFor polls the label; the label is (50 −
            ' TrackBar1.Value) × 2 percent, so 56% means a bar value of 22 or less, e.g. (50 − 22)
            ' × 2 = 56.
            UI.Post(Sub() Mouse(Forms.Form4.ToolStripButton11, "MouseDown"))
            UI.WaitFor(Function() Val(Forms.Form4.ToolStripLabel2.Text) >= 56)
            UI.Run(Sub() Mouse(Forms.Form4.ToolStripButton11, "MouseUp"))
            Dim label = UI.Run(Function() Forms.Form4.ToolStripLabel2.Text)
            ' The label must match Form1's track bar exactly, whatever value the hold stopped at.
            Assert.Equal(CStr((50 - UI.Run(Function() Forms.Form1.TrackBar1.Value)) * 2) & "%", label)
            Assert.True(UI.Run(Function() Forms.Form1.TrackBar1.Value) <= 22)
        Finally
            ' Puts the track bar back at 25, which the label formula shows as 50%.
            UI.Run(Sub() Forms.Form1.TrackBar1.Value = 25)
            ReturnHome()
        End Try
    End Sub

    <Fact>
    Public Sub HoldingVolumeDownLowersForm1Volume()
        FullScreen()
        Try
            UI.Post(Sub() Mouse(Forms.Form4.ToolStripButton12, "MouseDown"))
            ' A label of 44% needs a bar value of at least 28, since (50 − 28) × 2 = 44; a lower
            ' bar value gives a higher label.
            UI.WaitFor(Function() Val(Forms.Form4.ToolStripLabel2.Text) <= 44)
            UI.Run(Sub() Mouse(Forms.Form4.ToolStripButton12, "MouseUp"))
            Assert.True(UI.Run(Function() Forms.Form1.TrackBar1.Value) >= 28)
        Finally
            UI.Run(Sub() Forms.Form1.TrackBar1.Value = 25)
            ReturnHome()
        End Try
    End Sub

    ''' <summary>Every switch of the toolbar's page-style menu leaves exactly one style checked on Form1, at 100%.</summary>
    <Fact>
    Public Sub PageStyleMenuSwitchesForm1()
        FullScreen()
        Try
            ' Double Page > Tabs shows the first spread, with pg0 beside pg1.
            UI.Run(Sub() Forms.Form4.DoubleTabsToolStripMenuItem4.PerformClick())
            Assert.Equal({"Double Page Tabs"}, Form1Styles().Select(Function(s) s.Replace(".", "")).ToArray())
            Assert.Contains("and", UI.Run(Function() Forms.Form1.TabControl3.TabPages(1).Text))
            Assert.Equal("pg0 pg1", UI.Run(Function() Forms.Form1.TestPicture1.Tag & " " & Forms.Form1.TestPicture2.Tag))
            ' Zooming in before the switch to Book lets the test check that a style switch brings
            ' the zoom label back to 100%.
            UI.Run(Sub() Forms.Form4.ToolStripButton5.PerformClick())
            UI.Run(Sub() Forms.Form4.BookToolStripMenuItem4.PerformClick())
            Assert.Single(Form1Styles())
            Assert.True(UI.Run(Function() Forms.Form1.BookStyleToolStripMenuItem1.Checked))
            Assert.Contains("PageFlip", UI.Run(Function() Forms.Form1.TabControl3.TabPages(1).Text))
            Assert.Equal("100%", UI.Run(Function() Forms.Form4.ToolStripLabel1.Text))
            UI.Run(Sub() Forms.Form4.SingleTabsToolStripMenuItem4.PerformClick())
            Assert.Single(Form1Styles())
            Assert.True(UI.Run(Function() Forms.Form1.SingleTabsStyleToolStripMenuItem1.Checked))
            Assert.Equal(1040, UI.Run(Function() Forms.Form1.TabControl3.Width))
        Finally
            ReturnHome()
        End Try
    End Sub

    <Fact>
    Public Sub ModeButtonCyclesMouseUserAutoAndTurnsPagesInUserMode()
        FullScreen()
        Try
            Dim b = UI.Run(Function() Forms.Form4.ToolStripButton4)
            ' Each left press moves the mode button one step through M, U, A and back to M; in A,
            ' Auto is also ticked in the toolbar menu.
            UI.Run(Sub() Mouse(b, "MouseDown"))
            Assert.Equal("U", UI.Run(Function() b.Text))
            UI.Run(Sub() Mouse(b, "MouseDown"))
            Assert.Equal("A", UI.Run(Function() b.Text))
            Assert.True(UI.Run(Function() Forms.Form4.AutoToolStripMenuItem.Checked))
            UI.Run(Sub() Mouse(b, "MouseDown"))
            Assert.Equal("M", UI.Run(Function() b.Text))
            ' in U, once the one-second window has passed, the right button turns to the next page
            UI.Run(Sub() Mouse(b, "MouseDown"))
            ' Timer1 stopping is the test's sign that the window has passed.
            UI.WaitFor(Function() Not Forms.Form4.Timer1.Enabled)
            UI.Run(Sub() Mouse(b, "MouseDown", MouseButtons.Right))
            Assert.Equal("pg1", PageInView())
            ' leaving the button goes back to M
            UI.Run(Sub() GetType(ToolStripItem).GetMethod("OnMouseLeave", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(b, New Object() {EventArgs.Empty}))
            Assert.Equal("M", UI.Run(Function() b.Text))
        Finally
            ReturnHome()
        End Try
    End Sub

    ''' <summary>User mode is refused on the last page of the Scroll style: the toolbar reads its disabled Next as the last page.</summary>
    <Fact>
    Public Sub UserModeIsRefusedOnTheLastPageInScroll()
        FullScreen()
        Try
            ' In Scroll style, two Next clicks from pg0 reach the last of the three pages, where
            ' Next is disabled.
            UI.Run(Sub() Forms.Form4.AutoScrollToolStripMenuItem4.PerformClick())
            UI.Run(Sub()
                       Forms.Form4.ToolStripButtonNext.PerformClick()
                       Forms.Form4.ToolStripButtonNext.PerformClick()
                   End Sub)
            Assert.False(UI.Run(Function() Forms.Form4.ToolStripButtonNext.Enabled))
            UI.Run(Sub() Forms.Form4.UserToolStripMenuItem.PerformClick())
            Assert.Contains("Auto Scroll Mode cannot be activated", UI.NextMessage())
            ' The refusal leaves the mode button at M; one page back, the same menu item is
            ' accepted and the button reads U.
            Assert.Equal("M", UI.Run(Function() Forms.Form4.ToolStripButton4.Text))
            UI.Run(Sub() Forms.Form4.ToolStripButtonPrevious.PerformClick())
            UI.Run(Sub() Forms.Form4.UserToolStripMenuItem.PerformClick())
            Assert.Equal("U", UI.Run(Function() Forms.Form4.ToolStripButton4.Text))
        Finally
            ReturnHome()
        End Try
    End Sub

    <Fact>
    Public Sub PagePointerShowsInDoublePages()
        FullScreen()
        Try
            ' In the default single-page style, the pointer button shows neither label.
            UI.Run(Sub() Forms.Form4.ToolStripButton13.PerformClick())
            Assert.False(UI.Run(Function() Forms.Form3.Label2.Visible Or Forms.Form3.Label3.Visible))
            UI.Run(Sub() Forms.Form4.DoubleTabsToolStripMenuItem4.PerformClick())
            UI.Run(Sub() Forms.Form4.ToolStripButton13.PerformClick())
            Assert.True(UI.Run(Function() Forms.Form3.Label2.Visible))
            Assert.False(UI.Run(Function() Forms.Form3.Label3.Visible))
            Assert.Equal("Hide Page Pointer", UI.Run(Function() Forms.Form4.ToolStripButton13.ToolTipText))
            UI.Run(Sub() Forms.Form4.ToolStripButton13.PerformClick())
            Assert.False(UI.Run(Function() Forms.Form3.Label2.Visible Or Forms.Form3.Label3.Visible))
            ' pages 9 and 10: the pointer goes by the page numbers, shown from the button and again from the menu
            ' (whose first show reads no pages)
            UI.Run(Sub()
                       ' Setting the tags by hand puts the spread at pages 9 and 10; Label2 alone
                       ' must show, just as it does for pg0 and pg1.
                       Forms.Form1.TestPicture1.Tag = "pg9"
                       Forms.Form1.TestPicture2.Tag = "pg10"
                       Forms.Form4.ToolStripButton13.PerformClick()
                   End Sub)
            Assert.Equal({True, False}, UI.Run(Function() {Forms.Form3.Label2.Visible, Forms.Form3.Label3.Visible}))
            UI.Run(Sub()
                       Forms.Form4.ToolStripButton13.PerformClick()
                       ' Three menu clicks toggle the pointer an odd number of times, so it ends
                       ' shown, and the last of them is the menu's second show.
                       For i = 1 To 3
                           ClickItem(Forms.Form4.ViewPagePointerToolStripMenuItem)
                       Next
                   End Sub)
            Assert.Equal({True, False}, UI.Run(Function() {Forms.Form3.Label2.Visible, Forms.Form3.Label3.Visible}))
        Finally
            ReturnHome()
        End Try
    End Sub

    ''' <summary>
    ''' In user mode the right button marks the higher page of the spread, in the book and the fading layout; on a sheet of
    ''' two pages no page turns, so the spread keeps pages 9 and 10.
    ''' </summary>
    <Fact>
    Public Sub UserRightClickMarksTheHigherPage()
        FullScreen(2)
        Try
            Dim b = UI.Run(Function() Forms.Form4.ToolStripButton4)
            UI.Run(Sub() Mouse(b, "MouseDown"))
            ' Waits for both U and the end of Timer1's window before any right press.
            UI.WaitFor(Function() b.Text = "U" AndAlso Not Forms.Form4.Timer1.Enabled)
            For Each book In {True, False}
                UI.Run(Sub()
                           If book Then Forms.Form4.BookToolStripMenuItem4.PerformClick() Else Forms.Form4.FadingToolStripMenuItem4.PerformClick()
                           ' Book style uses TestPicture1 and TestPicture2 and Fading uses
                           ' TestPicture3 and TestPicture4, so each pass tags the pair of the
                           ' style it has just picked.
                           Dim pics = If(book, {Forms.Form1.TestPicture1, Forms.Form1.TestPicture2}, {Forms.Form1.TestPicture3, Forms.Form1.TestPicture4})
                           pics(0).Tag = "pg9"
                           pics(1).Tag = "pg10"
                           Mouse(b, "MouseDown", MouseButtons.Right)
                       End Sub)
                Assert.Equal({False, True}, UI.Run(Function() {Forms.Form3.Label2.Visible, Forms.Form3.Label3.Visible}))
            Next
        Finally
            ReturnHome()
        End Try
    End Sub

    <Fact>
    Public Sub IgnoreRepeatsIsMirroredOnForm1()
        FullScreen()
        Try
            ' Each menu click toggles the item, and Form1's counterpart follows at once: ticked,
            ' then unticked.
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
            ' Turning sound on also enables Form1's player through Ctlenabled and changes the
            ' label's tooltip; the second click reverses all three.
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
            ' The first click of ToolStripButton9 opens the tempo editor; the second closes it and
            ' carries its 96 to Form1's NumericUpDown1, to Form1's split button and to the toolbar
            ' button's own text.
            UI.Run(Sub() Forms.Form4.ToolStripButton9.PerformClick())
            Assert.True(UI.Run(Function() Forms.Form4.NumericUpDown1.Visible))
            UI.Run(Sub() Forms.Form4.NumericUpDown1.Value = 96)
            UI.Run(Sub() Forms.Form4.ToolStripButton9.PerformClick())
            Assert.False(UI.Run(Function() Forms.Form4.NumericUpDown1.Visible))
            Assert.Equal(96D, UI.Run(Function() Forms.Form1.NumericUpDown1.Value))
            Assert.Equal("96", UI.Run(Function() Forms.Form1.ToolStripSplitButton1.Text))
            Assert.Equal("96", UI.Run(Function() Forms.Form4.ToolStripButton9.Text.Trim()))
        Finally
            ' Both Form1 values are put back to 120, because the test changed both.
            UI.Run(Sub()
                       Forms.Form1.NumericUpDown1.Value = 120
                       Forms.Form1.ToolStripSplitButton1.Text = "120"
                   End Sub)
            ReturnHome()
        End Try
    End Sub

    <Fact>
    Public Sub PositionMarkerStartsPausesAndStops()
        FullScreen()
        Try
            Dim play = UI.Run(Function() Forms.Form4.ToolStripButton2)
            ' ToolStripButton2 toggles the marker, and its tooltip names the action of the next
            ' click; ToolStripButton3 pauses the marker.
            UI.Run(Sub() play.PerformClick())
            Assert.Equal("Stop Position Marker", UI.Run(Function() play.ToolTipText))
            UI.Run(Sub() Forms.Form4.ToolStripButton3.PerformClick())
            Assert.Contains("Paused", UI.Run(Function() Forms.Form4.ToolStripButton3.Text))
            UI.Run(Sub() play.PerformClick())
            Assert.Equal("Start Position Marker", UI.Run(Function() play.ToolTipText))
        Finally
            ReturnHome()
        End Try
    End Sub

    <Fact>
    Public Sub MetronomeStartsAndStopsAtTheToolbarTempo()
        FullScreen()
        Try
            ' The tempo is set, the metronome started and Form4's private metronome field read in
            ' one UI.Run, so the SoundPlayer returned is the one the field holds right after this
            ' click.
            Dim player = UI.Run(Function()
                                    Forms.Form4.NumericUpDown1.Value = 41
                                    Forms.Form4.ToolStripButton8.PerformClick()
                                    Return CType(GetType(WindowsApplication1.Form4).GetField("metronome", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Forms.Form4), Media.SoundPlayer)
                                End Function)
            Assert.True(UI.Run(Function() Forms.Form4.ToolStripButton8.Checked))
            ' the player has read the beat of that tempo to play it
            UI.WaitFor(Function() player.Stream IsNot Nothing AndAlso player.Stream.Length > 44 AndAlso player.Stream.Position = player.Stream.Length, 5)
            UI.Run(Sub() Forms.Form4.ToolStripButton8.PerformClick())
            Assert.False(UI.Run(Function() Forms.Form4.ToolStripButton8.Checked))
        Finally
            ReturnHome()
        End Try
    End Sub

    ''' <summary>The hand items exclude each other on Form1, and a running position marker is stopped first.</summary>
    <Fact>
    Public Sub LeftAndRightHandOnlyExcludeEachOtherOnForm1()
        FullScreen()
        Try
            ' Starting the marker first shows that picking a hand stops it, because the tooltip
            ' goes back to Start Position Marker.
            UI.Run(Sub() Forms.Form4.ToolStripButton2.PerformClick())
            Assert.Equal("Stop Position Marker", UI.Run(Function() Forms.Form4.ToolStripButton2.ToolTipText))
            UI.Run(Sub() ClickItem(Forms.Form4.RightHandOnlyToolStripMenuItem))
            Assert.Equal("Start Position Marker", UI.Run(Function() Forms.Form4.ToolStripButton2.ToolTipText))
            Assert.True(UI.Run(Function() Forms.Form1.RightOnlyToolStripMenuItem.Checked))
            Assert.False(UI.Run(Function() Forms.Form1.LeftOnlyToolStripMenuItem.Checked))
            UI.Run(Sub() ClickItem(Forms.Form4.LeftHandOnlyToolStripMenuItem))
            Assert.True(UI.Run(Function() Forms.Form1.LeftOnlyToolStripMenuItem.Checked))
            Assert.False(UI.Run(Function() Forms.Form1.RightOnlyToolStripMenuItem.Checked))
            Assert.False(UI.Run(Function() Forms.Form4.RightHandOnlyToolStripMenuItem.Checked))
            ' Clicking Right after Left unticks Left, and clicking Right again unticks Right
            ' itself, so neither hand is left ticked on Form1.
            UI.Run(Sub() ClickItem(Forms.Form4.RightHandOnlyToolStripMenuItem))
            Assert.False(UI.Run(Function() Forms.Form1.LeftOnlyToolStripMenuItem.Checked))
            UI.Run(Sub() ClickItem(Forms.Form4.RightHandOnlyToolStripMenuItem))
            Assert.False(UI.Run(Function() Forms.Form1.RightOnlyToolStripMenuItem.Checked))
            ' switching hands while the marker runs
            UI.Run(Sub() ClickItem(Forms.Form4.RightHandOnlyToolStripMenuItem))
            UI.Run(Sub() Forms.Form4.ToolStripButton2.PerformClick())
            UI.Run(Sub() ClickItem(Forms.Form4.LeftHandOnlyToolStripMenuItem))
            Assert.Equal("Start Position Marker", UI.Run(Function() Forms.Form4.ToolStripButton2.ToolTipText))
            Assert.True(UI.Run(Function() Forms.Form1.LeftOnlyToolStripMenuItem.Checked))
            Assert.False(UI.Run(Function() Forms.Form1.RightOnlyToolStripMenuItem.Checked))
        Finally
            ' Left is the only hand the test leaves ticked, so only it needs clearing.
            UI.Run(Sub() Forms.Form1.LeftOnlyToolStripMenuItem.Checked = False)
            ReturnHome()
        End Try
    End Sub

    ''' <summary>The Marker items ticked in Form1 before a lesson show ticked in Form4; the hands exclude each other.</summary>
    <Fact>
    Public Sub Form1MarkerItemsTickAndShowInForm4()
        ' The items are taken from Form1 before anything is clicked, so Finally resets these same
        ' instances.
        Dim items = UI.Run(Function() {Forms.Form1.SoundToolStripMenuItem, Forms.Form1.Ticker321ToolStripMenuItem, Forms.Form1.ToolStripMenuItem8, Forms.Form1.RightOnlyToolStripMenuItem, Forms.Form1.LeftOnlyToolStripMenuItem})
        Try
            UI.Run(Sub()
                       Forms.Form1.Show()
                       ' Clicking all five in order ticks each one, except that Left, clicked
                       ' after Right, unticks Right; this gives {True, True, True, False, True}.
                       For Each i In items
                           ClickItem(i)
                       Next
                   End Sub)
            Assert.Equal({True, True, True, False, True}, UI.Run(Function() items.Select(Function(i) i.Checked).ToArray()))
            ' Form4 opens only after the ticks and must show the same five states on its own
            ' items.
            FullScreen()
            Assert.Equal({True, True, True, False, True}, UI.Run(Function() {Forms.Form4.PositionMarkerWithSoundToolStripMenuItem, Forms.Form4.BeginWithCountdownToolStripMenuItem, Forms.Form4.IgnoreRepToolStripMenuItem, Forms.Form4.RightHandOnlyToolStripMenuItem, Forms.Form4.LeftHandOnlyToolStripMenuItem}.Select(Function(i) i.Checked).ToArray()))
        Finally
            UI.Run(Sub()
                       For Each i In items
                           i.Checked = False
                       Next
                   End Sub)
            ReturnHome()
        End Try
    End Sub

    <Fact>
    Public Sub ScheduleOpensDialog1ForReference()
        FullScreen()
        Try
            ' Posted, because the test has to reach Dialog1 while the click is still under way.
            UI.Post(Sub() Forms.Form4.ToolStripButton10.PerformClick())
            UI.WaitFor(Function() Forms.Dialog1.Visible)
            ' _iconclick reads 1 while the dialog is up, and Finally sets it back to 0.
            Assert.Equal(1, UI.Run(Function() Forms.Form1._iconclick))
            Assert.Contains("reference only", UI.Run(Function() Forms.Dialog1.Text))
            ' Close ends the dialog; the toolbar takes clicks again and Return leaves full screen
            Dim d = UI.Run(Function() Forms.Dialog1)
            UI.Run(Sub() d.Button11.PerformClick())
            ' Waits, with a limit of 10, until the posted click has finished, the dialog is
            ' disposed and the toolbar is enabled again.
            UI.WaitFor(Function() UI.PostedDone() AndAlso d.IsDisposed AndAlso Forms.Form4.Enabled, 10)
            ReturnHome()
            Assert.False(UI.Run(Function() Application.OpenForms.OfType(Of WindowsApplication1.Form4).Any()))
        Finally
            UI.Run(Sub() Forms.Form1._iconclick = 0)
            ' ReturnHome runs a second time here and does nothing, because Form4 is already
            ' closed.
            ReturnHome()
        End Try
    End Sub

    ''' <summary>Page Up and Page Down click the mouse; a key typed after them still goes on to the toolbar.</summary>
    <Fact>
    Public Sub KeysAfterPageUpAreNotSwallowed()
        FullScreen()
        Try
            ' &H100 is the Windows WM_KEYDOWN message, with the key code as wParam;
            ' PreProcessMessage returns True when Form4 consumes the key and False when it lets
            ' the key go on.
            Dim press = Function(k As Keys) UI.Run(Function() Forms.Form4.PreProcessMessage(Message.Create(Forms.Form4.Handle, &H100, New IntPtr(k), IntPtr.Zero)))
            Assert.True(press(Keys.PageUp))
            Assert.False(press(Keys.D9))
        Finally
            ReturnHome()
        End Try
    End Sub

    <Fact>
    Public Sub AudacityWithoutInstallerWarns()
        FullScreen()
        Try
            ' The button warns that Audacity cannot be installed and leaves Form1's Audacity item
            ' unticked; Finally unticks the item anyway.
            UI.Run(Sub() Forms.Form4.ToolStripButton14.PerformClick())
            Assert.Contains("cannot install Audacity", UI.NextMessage())
            Assert.False(UI.Run(Function() Forms.Form1.AudacitySoundRecorderToolStripMenuItem.Checked))
        Finally
            UI.Run(Sub() Forms.Form1.AudacitySoundRecorderToolStripMenuItem.Checked = False)
            ReturnHome()
        End Try
    End Sub

    <Fact>
    Public Sub CloseApplicationClosesTheToolbarTheScreenAndForm1()
        FullScreen()
        ' Form1 is captured first, because once it is disposed the default-instance property would
        ' hand out a new, undisposed form; no ReturnHome follows, since the toolbar and Form1 are
        ' already closed.
        Dim f1 = UI.Run(Function() Forms.Form1)
        UI.Run(Sub() Forms.Form4.ToolStripButton6.PerformClick())
        Assert.True(UI.Run(Function() f1.IsDisposed))
        Assert.False(UI.Run(Function() Forms.Form3.Visible))
        Assert.False(UI.Run(Function() Application.OpenForms.OfType(Of WindowsApplication1.Form4).Any()))
    End Sub

End Class
