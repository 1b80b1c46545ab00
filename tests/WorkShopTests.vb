Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Reflection
Imports WindowsApplication1.My

''' <summary>
''' The work shop (Form5 over Form3), entered from Form1's Work Shop button: its collections of sheet music,
''' background music and videos, its page styles and its background tile.
''' </summary>
<Collection("UI")>
Public Class WorkShopTests
    Implements IDisposable, IClassFixture(Of WorkShopTests.Closing)

    ''' <summary>
    ''' After the last work-shop test: the main window, with the file dialog form that these tests opened,
    ''' is disposed (Mono's finalizer of a painted control that was never disposed fails); the next test
    ''' that needs Form1 gets a new one.
    ''' </summary>
    Public Class Closing
        Implements IDisposable

        Public Sub Dispose() Implements IDisposable.Dispose
            UI.Run(Sub()
                       ' The dialog's form sits in a non-public instance field named "form" of
                       ' CommonDialog, so it is reached by reflection. If the field is not found,
                       ' GetField returns Nothing and the GetValue call throws instead of
                       ' disposing anything.
                       Dim dialogForm = GetType(CommonDialog).GetField("form", BindingFlags.Instance Or BindingFlags.NonPublic)
                       CType(dialogForm.GetValue(Forms.Form1.OpenFileDialog1), Form).Dispose()
                       ' Setting a My.Forms default instance to Nothing drops it, and the next
                       ' read of Forms.Form1 creates a fresh main window.
                       Forms.Form1 = Nothing
                   End Sub)
        End Sub
    End Class

    ''' <summary>
    ''' All saved work-shop lists live in this folder. SaveList writes them here and Leave deletes
    ''' the whole folder, so each test starts with no saved sheets, playlist or videos unless it
    ''' writes them first.
    ''' </summary>
    Private Shared ReadOnly WorkShopDir As String = Path.Combine(UI.MyDocs(), "Mazurka", "User", "WorkShop")
    ''' <summary>
    ''' Scratch inputs (TIFF pages, one-byte mp3 and avi files) go here. Leave does not remove this
    ''' folder, and files of the same name are simply rewritten by later tests.
    ''' </summary>
    Private Shared ReadOnly Files As String = Path.Combine(UI.MyDocs(), "WorkShopTestFiles")

    ''' <summary>
    ''' xUnit builds a new instance for every test, so this runs before each test and Dispose runs
    ''' after it, even when the test fails.
    ''' </summary>
    Public Sub New()
        ' Mono's file dialog falls back to the desktop when the code's initial folder is missing
        Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
        ' Leave also runs here so a test never starts on windows or lists left behind by an
        ' earlier run that broke off before its Dispose.
        Leave()
        ' Clearing the collected messages makes UI.NextMessage and Assert.Empty(UI.Messages) see
        ' only what the current test produced.
        UI.Messages.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Leave()
    End Sub

    '--- helpers

    Private Shared Sub Enter()
        ' Form1 is shown before its Work Shop button is clicked. The wait then blocks until both
        ' Form5 (the toolbar) and Form3 (the shop window) are visible, since every test acts on
        ' both.
        UI.Run(Sub() Forms.Form1.Show())
        UI.Run(Sub() Forms.Form1.WorkShopToolStripButton.PerformClick())
        UI.WaitFor(Function() Forms.Form5.Visible AndAlso Forms.Form3.Visible)
    End Sub

    ''' <summary>Closes the work shop's windows, with the score area back on Form1, and forgets the saved lists.</summary>
    Private Shared Sub Leave()
        ' Opening a sheet moves TabControl3 onto Form3.Panel1, so it is put back on Form1 at fixed
        ' bounds 300,49 and 700x600 with all four anchors. ReturnHomeBringsTheScoreBackToForm1
        ' compares against the bounds captured after this reset.
        UI.Run(Sub()
                   Dim f1 = Forms.Form1
                   If f1.TabControl3.Parent IsNot f1 Then
                       f1.Controls.Add(f1.TabControl3)
                       f1.TabControl3.Location = New Point(300, 49)
                       f1.TabControl3.Size = New Size(700, 600)
                       f1.TabControl3.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
                   End If
                   ' Single tabs is left as the only checked display style, so a sheet opened by
                   ' the next test starts in the "single" display that
                   ' AddSheetMusicSeeItsTileAndOpenIt asserts.
                   f1.SingleTabsStyleToolStripMenuItem1.Checked = True
                   f1.AutoScrollToolStripMenuItem1.Checked = False
                   f1.DoubleTabsStyleToolStripMenuItem1.Checked = False
                   f1.BookStyleToolStripMenuItem1.Checked = False
                   f1.FadingStyleToolStripMenuItem1.Checked = False
                   ' The tile index is cleared both on Form1 and in Settings, so no background
                   ' tile chosen by BackgroundTileIsKeptForTheNextStart leaks into another test.
                   f1.Form5_tile_index = 0
                   f1.Form5_tile_picture = Nothing
                   ' Each auxiliary window is dropped so the next test gets a new one on first
                   ' use.
                   Forms.Form6 = Nothing
                   Forms.Form2 = Nothing
                   Forms.Dialog7 = Nothing
                   ' The drop-downs are reachable only through Form5's toolbar, so they must be
                   ' disposed before Form5 is dropped. Reading Forms.Form5 here creates one if
                   ' none exists, which is harmless since it is dropped on the next line.
                   DisposeDropDowns(Forms.Form5.ToolStrip1.Items)
                   Forms.Form5 = Nothing
                   Forms.Form3 = Nothing
                   Settings.Form5_tile_index = 0
               End Sub)
        ' The lists are deleted after the windows are gone. Recursive delete removes every saved
        ' list file at once.
        If Directory.Exists(WorkShopDir) Then Directory.Delete(WorkShopDir, True)
    End Sub

    ''' <summary>
    ''' Mono disposes no drop-down with its menu item, and a drop-down that was shown keeps a back buffer
    ''' whose finalizer fails once the display is gone; so the work shop's drop-downs and their control
    ''' hosts are disposed here.
    ''' </summary>
    Private Shared Sub DisposeDropDowns(items As ToolStripItemCollection)
        ' The collection is copied to a list first so that disposing items cannot change it
        ' mid-loop. Nested drop-downs are emptied before their parent's drop-down is disposed,
        ' control hosts are disposed directly, and plain items are left to their owner.
        For Each item As ToolStripItem In items.Cast(Of ToolStripItem)().ToList()
            Dim menu = TryCast(item, ToolStripDropDownItem)
            If menu IsNot Nothing AndAlso menu.HasDropDownItems Then
                DisposeDropDowns(menu.DropDownItems)
                menu.DropDown.Dispose()
            ElseIf TypeOf item Is ToolStripControlHost Then
                item.Dispose()
            End If
        Next
    End Sub

    ''' <summary>Waits for the program's file dialog with that title and opens the file in it.</summary>
    Private Shared Sub PickFile(title As String, file As String)
        ' The three menus share one OpenFileDialog1, so the window title is the only thing that
        ' tells which add (sheet music, music or video) opened it. The dialog object is then
        ' fetched on the UI thread and handed to PressOpen with the file.
        UI.WaitFor(Function() Application.OpenForms.Cast(Of Form).Any(Function(f) f.Visible AndAlso f.Text = title))
        UI.PressOpen(UI.Run(Function() Forms.Form1.OpenFileDialog1), file)
    End Sub

    ''' <summary>Answers Yes to the message box that the step opens, before the UI module's timer closes it.</summary>
    Friend Shared Sub PostAnsweredYes(action As Action)
        ' Both steps are posted, not run, because the action opens a modal message box and would
        ' block the caller. The second callback runs inside that box's modal loop, and setting
        ' DialogResult on the box's form closes it with Yes.
        UI.Post(action)
        UI.Post(Sub()
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        If f.GetType().Name = "MessageBoxForm" Then
                            f.DialogResult = DialogResult.Yes
                        End If
                    Next
                End Sub)
    End Sub

    ''' <summary>
    ''' This calls Control's protected On* method of that name on the given control, so its event
    ''' handlers run as they would for a real user action. It only works for members of Control, not
    ''' ToolStripItem.
    ''' </summary>
    Private Shared Sub Raise(control As Control, method As String, e As EventArgs)
        GetType(Control).GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {e})
    End Sub

    ''' <summary>
    ''' The panel comes as a function so that Form5's field is read on the UI thread inside UI.Run.
    ''' Tiles are sorted by Left, so index 0 is the leftmost tile, e.g. the first sheet of a saved
    ''' list.
    ''' </summary>
    Private Shared Function Tiles(panel As Func(Of Panel), prefix As String) As List(Of PictureBox)
        Return UI.Run(Function() panel().Controls.OfType(Of PictureBox)().Where(Function(p) p.Name.StartsWith(prefix)).OrderBy(Function(p) p.Left).ToList())
    End Function

    ''' <summary>A one-page TIFF, as a scanned score (libgdiplus writes no multi-page TIFF).</summary>
    Private Shared Function MakeTiff(name As String) As String
        ' The name may carry subfolders, as in the library test, but only Files itself is created
        ' here, so the caller must create any deeper folders first.
        Directory.CreateDirectory(Files)
        Dim file = Path.Combine(Files, name)
        Using page As New Bitmap(300, 400)
            Using g = Graphics.FromImage(page)
                g.Clear(Color.White)
                g.DrawLine(Pens.Black, 10, 50, 290, 50)
            End Using
            page.Save(file, ImageFormat.Tiff)
        End Using
        Return file
    End Function

    ''' <summary>Writes a list file as the work shop's Save writes it.</summary>
    Private Shared Sub SaveList(file As String, root As String, ParamArray compositions As XElement())
        ' The root names the list: "WorkShop" for sheet music (myWorkShop.xml) and "Playlist" for
        ' background music (myPlaylist.xml). Each argument becomes one Composition child in the
        ' order given.
        Directory.CreateDirectory(WorkShopDir)
        Dim doc As New XDocument(New XDeclaration("1.0", "utf-8", Nothing), New XElement(root, compositions))
        doc.Save(Path.Combine(WorkShopDir, file))
    End Sub

    ''' <summary>
    ''' This builds a sheet entry as Composer, Title, Path. The path is stored as given and need not
    ''' exist; the remove test uses "/x/..." paths.
    ''' </summary>
    Private Shared Function Sheet(composer As String, title As String, file As String) As XElement
        Return New XElement("Composition", New XElement("Composer", composer), New XElement("Title", title), New XElement("Path", file))
    End Function

    ''' <summary>
    ''' Media entries carry fixed album and artist values, because the tests check only title and
    ''' path.
    ''' </summary>
    Private Shared Function Media(title As String, file As String) As XElement
        Return New XElement("Composition", New XElement("Album", "Album"), New XElement("Artist", "Artist Unavailable"),
                            New XElement("Title", title), New XElement("Path", file))
    End Function

    '--- jobs

    <Fact>
    Public Sub AddSheetMusicSeeItsTileAndOpenIt()
        ' A TIFF outside any library folder makes the program ask for the composer, first with a
        ' message and then with Dialog7.
        Dim tiff = MakeTiff("Nocturne.tif")
        Enter()
        ' The click is posted because it opens the modal file dialog, which PickFile then drives
        ' from the test thread.
        UI.Post(Sub() Forms.Form5.SheetMusicLibraryToolStripMenuItem.PerformClick())
        PickFile("Sheet Music Library...", tiff)
        ' outside the library folder the composer is asked for
        Assert.Contains("unable to determin the composer", UI.NextMessage())
        UI.WaitFor(Function() Forms.Dialog7.Visible)
        UI.Run(Sub()
                   Forms.Dialog7.TextBox1.Text = "Frederic.Chopin"
                   Forms.Dialog7.OK_Button.PerformClick()
               End Sub)
        ' The sheet is added only after the composer dialog closes, so the wait is on SM_path
        ' rather than on the dialog.
        UI.WaitFor(Function() Forms.Form5.SM_path.Count = 1)

        Dim tile = Tiles(Function() Forms.Form5._PanelF5, "Active_").Single()
        ' A tile's tag is path,title,composer. The title is the file name without its extension,
        ' so "Nocturne.tif" gives "Nocturne".
        Assert.Equal(tiff & ",Nocturne,Frederic.Chopin", UI.Run(Function() CStr(tile.Tag)))
        Assert.True(UI.Run(Function() Forms.Form5.BackgroundAudioToolStripMenuItem.Enabled))
        ' and its row is in Open from List's sheet list
        Assert.Equal({"", "Frederic.Chopin", "Nocturne", tiff}, UI.Run(Function() Forms.Form3.DataGridView1.Rows.Cast(Of DataGridViewRow).Single().Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)).ToArray()))

        ' Menu behaviour over the tile is checked before the double-click, while Form5 is still in
        ' its plain state.
        MenuStaysOpenOverItsTile(Function() Forms.Form5.SheetMusicLibraryToolStripMenuItem, tile)
        UI.Run(Sub() Raise(tile, "OnDoubleClick", EventArgs.Empty))
        UI.Run(Sub()
                   Dim f1 = Forms.Form1
                   Assert.True(Forms.Form3.Panel1.Visible)
                   Assert.Same(Forms.Form3.Panel1, f1.TabControl3.Parent)
                   ' In single-tabs style the score area is 1040 wide.
                   ' SwitchAnOpenSheetToDoublePageTabs shows the wider double width.
                   Assert.Equal(1040, f1.TabControl3.Width)
                   Assert.Equal(tiff, f1._senderTag)
                   Assert.Equal(tiff, f1.pathload)
                   ' A one-page TIFF yields the prologue tab plus one page tab.
                   Assert.Equal({"Prologue", "Page 1"}, f1.TabControl3.TabPages.Cast(Of TabPage).Select(Function(t) t.Text).ToArray())
                   Assert.Equal("Nocturne", f1.F5_My_Work)
                   Assert.Equal("Frederic.Chopin", f1.F5_My_Composer)
                   Assert.True(f1.SingleTabsStyleToolStripMenuItem1.Checked)
                   Assert.Equal("single", Forms.Form5._DisplayIs)
                   ' the toolbar stays above the full-screen window that the open brought to the front
                   Assert.Same(Forms.Form3, Forms.Form5.Owner)
               End Sub)
    End Sub

    <Fact>
    Public Sub ComposerPromptCancelledLeavesTheComposerEmpty()
        ' The cancelled prompt leaves an empty composer. The tag then ends in a trailing comma, as
        ' the last assertion shows with "Etude.tif" giving "...,Etude,".
        Dim tiff = MakeTiff("Etude.tif")
        Enter()
        UI.Post(Sub() Forms.Form5.SheetMusicLibraryToolStripMenuItem.PerformClick())
        PickFile("Sheet Music Library...", tiff)
        Assert.Contains("enter the name manualy", UI.NextMessage())
        UI.WaitFor(Function() Forms.Dialog7.Visible)
        UI.Run(Sub() Forms.Dialog7.Cancel_Button.PerformClick())
        UI.WaitFor(Function() Forms.Form5.SM_path.Count = 1)
        Assert.Equal({""}, UI.Run(Function() Forms.Form5.SM_composer.ToArray()))
        Assert.Equal(tiff & ",Etude,", UI.Run(Function() CStr(Tiles(Function() Forms.Form5._PanelF5, "Active_").Single().Tag)))
    End Sub

    <Fact>
    Public Sub ASheetFromTheLibraryTakesItsComposerFromItsFolder()
        ' A folder under SheetMLibrary named Last_First gives the composer First.Last:
        ' "Strauss_Johann" becomes "Johann.Strauss", and no message or prompt appears.
        Directory.CreateDirectory(Path.Combine(Files, "SheetMLibrary", "Strauss_Johann"))
        Dim tiff = MakeTiff(Path.Combine("SheetMLibrary", "Strauss_Johann", "Waltz.tif"))
        Enter()
        UI.Post(Sub() Forms.Form5.SheetMusicLibraryToolStripMenuItem.PerformClick())
        PickFile("Sheet Music Library...", tiff)
        UI.WaitFor(Function() Forms.Form5.SM_path.Count = 1)
        Assert.Equal(tiff & ",Waltz,Johann.Strauss", UI.Run(Function() CStr(Tiles(Function() Forms.Form5._PanelF5, "Active_").Single().Tag)))
        Assert.Empty(UI.Messages)
    End Sub

    <Fact>
    Public Sub TheSameSheetIsNotAddedTwice()
        ' The sheet is already in the saved list at entry, so picking the same path again is
        ' refused with a message, leaving one tile and one path.
        Dim tiff = MakeTiff("Nocturne.tif")
        SaveList("myWorkShop.xml", "WorkShop", Sheet("Frederic.Chopin", "Nocturne", tiff))
        Enter()
        UI.Post(Sub() Forms.Form5.SheetMusicLibraryToolStripMenuItem.PerformClick())
        PickFile("Sheet Music Library...", tiff)
        Assert.Contains("already a member of the { Current Sheet Music Collection }", UI.NextMessage())
        Assert.Single(Tiles(Function() Forms.Form5._PanelF5, "Active_"))
        Assert.Equal({tiff}, UI.Run(Function() Forms.Form5.SM_path.ToArray()))
    End Sub

    <Fact>
    Public Sub AddBackgroundMusicAndPlayPauseStopIt()
        ' A saved sheet is loaded at entry, so the audio add runs with the collection already
        ' holding one sheet.
        SaveList("myWorkShop.xml", "WorkShop", Sheet("Frederic.Chopin", "Nocturne", MakeTiff("Nocturne.tif")))
        Directory.CreateDirectory(Files)
        Dim song = Path.Combine(Files, "Spring Song.mp3")
        ' Only the file's existence matters here, since the title asserted below comes from the
        ' file name "Spring Song".
        File.WriteAllBytes(song, New Byte() {0})
        Enter()
        UI.Post(Sub() Forms.Form5.BackgroundAudioToolStripMenuItem.PerformClick())
        PickFile("My Music Library...", song)
        ' the tags are read 1.5 s later
        UI.WaitFor(Function() Forms.Form5.PL_path.Count = 1)
        Assert.Equal("Spring Song", UI.Run(Function() Forms.Form5.PL_title(0)))
        ' Column 4 of the background-music grid holds the file path.
        Assert.Equal(song, UI.Run(Function() CStr(Forms.Form3.DataGridView2.Rows(0).Cells(4).Value)))
        Dim tile = Tiles(Function() Forms.Form5._PanelF6, "Real_").Single()
        MenuStaysOpenOverItsTile(Function() Forms.Form5.BackgroundAudioToolStripMenuItem, tile)

        ' Loading the track sets the status to "Ready". Button6 then toggles play and pause, and
        ' Button7 stops while keeping the URL. Timer2 runs while playing and is off after stop.
        UI.Run(Sub() Raise(tile, "OnDoubleClick", EventArgs.Empty))
        UI.Run(Sub()
                   Assert.Equal("Ready", Forms.Form5.ToolStripButton2.Text)
                   Assert.Equal("Spring Song", Forms.Form1.F5_My_Music)
                   Forms.Form5.ToolStripButton6.PerformClick()
                   Assert.Equal(WMPLib.WMPPlayState.wmppsPlaying, Forms.Form5._PlayerF5.playState)
                   Assert.Equal("Playing", Forms.Form5.ToolStripButton2.Text)
                   Assert.True(Forms.Form5.Timer2.Enabled)
                   Forms.Form5.ToolStripButton6.PerformClick()
                   Assert.Equal(WMPLib.WMPPlayState.wmppsPaused, Forms.Form5._PlayerF5.playState)
                   Assert.Equal("Paused", Forms.Form5.ToolStripButton2.Text)
                   Forms.Form5.ToolStripButton6.PerformClick()
                   Assert.Equal(WMPLib.WMPPlayState.wmppsPlaying, Forms.Form5._PlayerF5.playState)
                   Forms.Form5.ToolStripButton7.PerformClick()
                   Assert.Equal(WMPLib.WMPPlayState.wmppsStopped, Forms.Form5._PlayerF5.playState)
                   Assert.Equal(song, Forms.Form5._PlayerF5.URL)
                   Assert.False(Forms.Form5.Timer2.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub AddAVideoAndOpenItInForm6()
        ' before any sheet music: the first add builds the video list
        Directory.CreateDirectory(Files)
        ' The video is added with no sheet music saved, the case named in the comment above.
        Dim video = Path.Combine(Files, "Lesson One.avi")
        File.WriteAllBytes(video, New Byte() {0})
        Enter()
        UI.Post(Sub() Forms.Form5.VideoPlayerToolStripMenuItem.PerformClick())
        PickFile("My Video Library...", video)
        ' the tags are read 1.5 s later
        UI.WaitFor(Function() Forms.Form5.VD_path.Count = 1)
        Assert.Equal("Lesson One", UI.Run(Function() Forms.Form5.VD_title(0)))
        Assert.Equal(video, UI.Run(Function() CStr(Forms.Form3.DataGridView3.Rows(0).Cells(4).Value)))
        Dim tile = Tiles(Function() Forms.Form5._PanelF7, "Real_").Single()
        Assert.Equal(video, UI.Run(Function() CStr(tile.Tag)))
        MenuStaysOpenOverItsTile(Function() Forms.Form5.VideoPlayerToolStripMenuItem, tile)
        UI.Run(Sub() Raise(tile, "OnDoubleClick", EventArgs.Empty))
        UI.Run(Sub()
                   Assert.True(Forms.Form6.Visible)
                   ' The video window is owned by the shop window, so it stays in front of Form3.
                   Assert.Same(Forms.Form3, Forms.Form6.Owner)
                   Assert.Equal(video, Forms.Form6._PlayerF6.URL)
                   Assert.Equal("Lesson One", Forms.Form1.F5_My_Video)
               End Sub)
    End Sub

    ''' <summary>
    ''' A tile's menu, left for the tile again (near its top), stays open, with the toolbar where it stands;
    ''' closing it then closes the drop-downs.
    ''' </summary>
    Private Shared Sub MenuStaysOpenOverItsTile(item As Func(Of ToolStripMenuItem), tile As PictureBox)
        ' The tile's menu path is opened as a user would: toolbar drop-down, then the item's
        ' drop-down. The context menu is shown at 80,100 on the tile, and the cursor is then moved
        ' to 80,10, inside the tile near its top. After the leave events, the menu must still be
        ' visible, and closing it must also close the item's drop-down.
        UI.Run(Sub()
                   Forms.Form5.ToolStripButton3.ShowDropDown()
                   item().ShowDropDown()
                   ' the user scrolls the tile into the panel's one-tile view
                   CType(tile.Parent, Panel).ScrollControlIntoView(tile)
                   tile.ContextMenuStrip.Show(tile, New Point(80, 100))
                   Cursor.Position = tile.PointToScreen(New Point(80, 10))
                   Raise(tile, "OnMouseLeave", EventArgs.Empty)
                   Raise(tile.ContextMenuStrip, "OnLeave", EventArgs.Empty)
                   Assert.True(tile.ContextMenuStrip.Visible)
                   tile.ContextMenuStrip.Close()
                   Assert.False(item().DropDown.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub ReturnHomeBringsTheScoreBackToForm1()
        SaveList("myWorkShop.xml", "WorkShop", Sheet("Frederic.Chopin", "Nocturne", MakeTiff("Nocturne.tif")))
        Enter()
        ' The home bounds are captured before the open moves TabControl3, so the check after
        ' Return Home compares against this window's real layout.
        Dim home = UI.Run(Function() New Rectangle(Forms.Form1.TabControl3.Location, Forms.Form1.TabControl3.Size))
        UI.Run(Sub() Raise(Tiles(Function() Forms.Form5._PanelF5, "Active_").Single(), "OnDoubleClick", EventArgs.Empty))
        ' Both shop windows are captured as objects now, so the later checks and the disposal
        ' still reach these windows even if Forms.Form3 or Forms.Form5 stop pointing at them after
        ' Return Home.
        Dim shop = UI.Run(Function() {CType(Forms.Form3, Form), Forms.Form5})
        Assert.Same(shop(0).Controls("Panel1"), UI.Run(Function() Forms.Form1.TabControl3.Parent))
        UI.Run(Sub() Forms.Form5.ToolStripButton1.PerformClick())
        UI.Run(Sub()
                   Dim f1 = Forms.Form1
                   Assert.Same(f1, f1.TabControl3.Parent)
                   Assert.Equal(home, New Rectangle(f1.TabControl3.Location, f1.TabControl3.Size))
                   Assert.Equal(AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right, f1.TabControl3.Anchor)
                   ' tofullScreen back at 0, Form1 and its split view visible, and both shop
                   ' windows hidden together make up what Return Home restores.
                   Assert.Equal(0, f1.tofullScreen)
                   Assert.True(f1.Visible AndAlso f1.SplitContainer1.Visible)
                   Assert.False(shop(0).Visible OrElse shop(1).Visible)
                   ' Leave reaches drop-downs through Forms.Form5, which need not be this window
                   ' any more, so the captured window's drop-downs are disposed here.
                   DisposeDropDowns(CType(shop(1), WindowsApplication1.Form5).ToolStrip1.Items)
               End Sub)
    End Sub

    <Fact>
    Public Sub MetronomeStartsAndStopsAtForm1sTempo()
        Enter()
        Try
            ' no tempo set on Form1: 120
            Dim player = UI.Run(Function()
                                    ' A tempo of 0 stands for none set, for which the comment
                                    ' above expects 120. The metronome's SoundPlayer is then read
                                    ' from Form5's private "metronome" field.
                                    Forms.Form1.NumericUpDown1.Value = 0
                                    Forms.Form5.ToolStripButton13.PerformClick()
                                    Return CType(GetType(WindowsApplication1.Form5).GetField("metronome", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Forms.Form5), Media.SoundPlayer)
                                End Function)
            Assert.True(UI.Run(Function() Forms.Form5.ToolStripButton13.Checked))
            ' the player has read the beat to play it
            Assert.True(UI.Run(Function() player.Stream IsNot Nothing AndAlso player.Stream.Length > 44 AndAlso player.Stream.Position = player.Stream.Length))
            UI.Run(Sub() Forms.Form5.ToolStripButton13.PerformClick())
            Assert.False(UI.Run(Function() Forms.Form5.ToolStripButton13.Checked))
        Finally
            ' Finally restores tempo 120 even if an assertion fails, so later tests see the usual
            ' value.
            UI.Run(Sub() Forms.Form1.NumericUpDown1.Value = 120)
        End Try
    End Sub

    <Fact>
    Public Sub RemoveAndSaveTheCollectionsThenFindThemAtTheNextLoad()
        ' The paths need not exist: only list handling is tested, and no file is opened.
        SaveList("myWorkShop.xml", "WorkShop", Sheet("Frederic.Chopin", "Nocturne", "/x/Nocturne.tif"),
                 Sheet("Franz.Liszt", "Liebestraum", "/x/Liebestraum.tif"))
        SaveList("myPlaylist.xml", "Playlist", Media("Spring Song", "/x/Spring Song.mp3"))
        Enter()
        Assert.Equal(2, Tiles(Function() Forms.Form5._PanelF5, "Active_").Count)

        ' open the Sheet Music list, right-click its first sheet, then Remove... and Yes
        Dim shown = UI.Run(Function()
                               Dim f5 = Forms.Form5
                               f5.ToolStripButton3.ShowDropDown()
                               f5.SheetMusicLibraryToolStripMenuItem.ShowDropDown()
                               ' A right press at 5,5 on the leftmost tile picks it as the one
                               ' that Remove acts on. The drop-down's items are kept so they can
                               ' be disposed after Remove replaces the list.
                               Raise(Tiles(Function() f5._PanelF5, "Active_")(0), "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
                               Return f5.SheetMusicLibraryToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem)().ToList()
                           End Function)
        ' Remove asks for confirmation, so it goes through PostAnsweredYes and the test waits
        ' until one sheet path remains.
        PostAnsweredYes(Sub() Forms.Form5.RemoveToolStripMenuItem2.PerformClick())
        UI.WaitFor(Function() Forms.Form5.SM_path.Count = 1)
        ' Remove drops the painted list without disposing it, which Mono's finalizer cannot take
        UI.Run(Sub() shown.ForEach(Sub(item) item.Dispose()))
        Assert.Equal("/x/Liebestraum.tif,Liebestraum,Franz.Liszt",
                     UI.Run(Function() CStr(Tiles(Function() Forms.Form5._PanelF5, "Active_").Single().Tag)))

        ' Save... writes every list again
        File.Delete(Path.Combine(WorkShopDir, "myWorkShop.xml"))
        ' Deleting both files first proves that Save writes the playlist as well as the sheet
        ' list, not just the list that changed.
        File.Delete(Path.Combine(WorkShopDir, "myPlaylist.xml"))
        UI.Run(Sub() Forms.Form5.SaveToolStripMenuItem2.PerformClick())

        UI.Run(Sub()
                   ' The shop windows are dropped without Leave, so the saved files stay and the
                   ' next Enter loads them from disk.
                   Forms.Form5 = Nothing
                   Forms.Form3 = Nothing
               End Sub)
        Enter()
        UI.Run(Sub()
                   Assert.Equal({"Franz.Liszt"}, Forms.Form5.SM_composer.ToArray())
                   Assert.Equal({"/x/Spring Song.mp3"}, Forms.Form5.PL_path.ToArray())
                   ' The grid's new-row placeholder is not counted, so exactly one playlist row
                   ' must have been reloaded.
                   Assert.Equal(1, Forms.Form3.DataGridView2.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
               End Sub)
        Assert.Single(Tiles(Function() Forms.Form5._PanelF6, "Real_"))
    End Sub

    <Fact>
    Public Sub OpenTheSelectedSheetsOneAfterTheOtherFromTheList()
        ' Three sheets are saved; the first and third are selected, so the sequence skips the
        ' middle one.
        Dim first = MakeTiff("Nocturne.tif"), second = MakeTiff("Waltz.tif")
        SaveList("myWorkShop.xml", "WorkShop", Sheet("Frederic.Chopin", "Nocturne", first),
                 Sheet("Franz.Liszt", "Liebestraum", MakeTiff("Liebestraum.tif")), Sheet("Johann.Strauss", "Waltz", second))
        Enter()
        UI.Run(Sub()
                   Dim f5 = Forms.Form5, list = Forms.Form3.DataGridView1
                   f5.LoadInSequenceToolStripMenuItem.PerformClick()
                   list.ClearSelection()
                   list.Rows(0).Selected = True
                   list.Rows(2).Selected = True
                   ' Load in sequence numbers the selected rows in list order and leaves the
                   ' others blank: rows 0 and 2 get "1" and "2".
                   Assert.Equal({"1", "", "2"}, list.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToArray())
                   ' Ticking CheckBox1 enables Button18. Each press then opens the next numbered
                   ' sheet, the first then the third.
                   Raise(Forms.Form3.CheckBox1, "OnClick", EventArgs.Empty)
                   Assert.True(f5.ToolStripButton18.Enabled)
                   f5.ToolStripButton18.PerformClick()
                   Assert.Equal(first, Forms.Form1.pathload)
                   f5.ToolStripButton18.PerformClick()
                   Assert.Equal(second, Forms.Form1.pathload)
               End Sub)
        ' The third press shows a modal message because no numbered sheet is left, so it is posted
        ' rather than run.
        UI.Post(Sub() Forms.Form5.ToolStripButton18.PerformClick())
        Assert.Contains("no more works to be open", UI.NextMessage())
        ' Unticking CheckBox1 disables the next button again.
        UI.Run(Sub() Raise(Forms.Form3.CheckBox1, "OnClick", EventArgs.Empty))
        Assert.False(UI.Run(Function() Forms.Form5.ToolStripButton18.Enabled))
    End Sub

    <Fact>
    Public Sub SwitchAnOpenSheetToDoublePageTabs()
        Dim tiff = MakeTiff("Nocturne.tif")
        SaveList("myWorkShop.xml", "WorkShop", Sheet("Frederic.Chopin", "Nocturne", tiff))
        Enter()
        UI.Run(Sub() Raise(Tiles(Function() Forms.Form5._PanelF5, "Active_").Single(), "OnDoubleClick", EventArgs.Empty))
        UI.Run(Sub() Forms.Form5.DoubleTabsModeToolStripMenuItem.PerformClick())
        UI.Run(Sub()
                   Dim f1 = Forms.Form1
                   Assert.True(Forms.Form5.DoubleTabsModeToolStripMenuItem.Checked)
                   Assert.False(Forms.Form5.SingleTabsModeToolStripMenuItem.Checked)
                   Assert.True(f1.DoubleTabsStyleToolStripMenuItem1.Checked)
                   Assert.False(f1.SingleTabsStyleToolStripMenuItem1.Checked)
                   ' The double width is 1752 but is capped at the screen width. On a 1440-wide
                   ' screen, for example, TabControl3 and Panel1 are both 1440 wide.
                   Assert.Equal(Math.Min(1752, Screen.PrimaryScreen.Bounds.Width), f1.TabControl3.Width)
                   Assert.Equal(f1.TabControl3.Width, Forms.Form3.Panel1.Width)
                   Assert.Equal("double", Forms.Form5._DisplayIs)
               End Sub)
        ' opened again after later switches, the sheet shows the style chosen last
        Dim tile = Tiles(Function() Forms.Form5._PanelF5, "Active_").Single()
        UI.Run(Sub()
                   Dim f5 = Forms.Form5
                   ' Single mode is chosen before each page style. The second tab's text then
                   ' shows the style that the next open used: "PageFlip" for book style and
                   ' "Scroll" for auto scroll.
                   f5.SingleTabsModeToolStripMenuItem.PerformClick()
                   f5.BookStyleToolStripMenuItem.PerformClick()
                   Raise(tile, "OnDoubleClick", EventArgs.Empty)
                   Assert.Equal("PageFlip", Forms.Form1.TabControl3.TabPages(1).Text)
                   f5.SingleTabsModeToolStripMenuItem.PerformClick()
                   f5.AutoScrollToolStripMenuItem.PerformClick()
                   Raise(tile, "OnDoubleClick", EventArgs.Empty)
                   Assert.Equal("Scroll", Forms.Form1.TabControl3.TabPages(1).Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub PagePointerMarksTheHigherPageOfTheBook()
        SaveList("myWorkShop.xml", "WorkShop", Sheet("Frederic.Chopin", "Nocturne", MakeTiff("Nocturne.tif")))
        Enter()
        ' Book style is chosen before the open, so the sheet opens as a two-page book.
        UI.Run(Sub() Forms.Form5.BookStyleToolStripMenuItem.PerformClick())
        UI.Run(Sub() Raise(Tiles(Function() Forms.Form5._PanelF5, "Active_").Single(), "OnDoubleClick", EventArgs.Empty))
        UI.Run(Sub()
                   Dim f1 = Forms.Form1, f5 = Forms.Form5, f3 = Forms.Form3
                   ' pages 9 and 10 of a longer score: their numbers decide, not their text
                   f1.TestPicture1.Tag = "pg9"
                   f1.TestPicture2.Tag = "pg10"
                   ' With firstload set to 0, Button12 marks one of the two shown pages; the
                   ' pages' tags decide which label shows.
                   f1.firstload = 0
                   f5.ToolStripButton12.PerformClick()
                   Assert.True(f3.Label2.Visible AndAlso Not f3.Label3.Visible)
                   ' a right press on the mode button in user mode
                   f5.ToolStripButton10.Text = "U"
                   ' ToolStripButton is not a Control, so Raise cannot reach it. ToolStripItem's
                   ' protected OnMouseDown is invoked directly instead, with a right button press.
                   GetType(ToolStripItem).GetMethod("OnMouseDown", BindingFlags.Instance Or BindingFlags.NonPublic).
                       Invoke(f5.ToolStripButton10, {New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)})
                   Assert.True(f3.Label3.Visible AndAlso Not f3.Label2.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub BackgroundTileIsKeptForTheNextStart()
        Enter()
        ' The Piano tile sets a tiled background on Form3.
        UI.Run(Sub() Forms.Form5.PianoToolStripMenuItem.PerformClick())
        UI.Run(Sub()
                   Assert.NotNull(Forms.Form3.BackgroundImage)
                   Assert.Equal(ImageLayout.Tile, Forms.Form3.BackgroundImageLayout)
                   Settings.Save()
                   ' The tile is saved, then zeroed in memory and reloaded. Reload discards the 0
                   ' and brings back the saved index, so the new Form1 below can only see 2 if it
                   ' was read from storage.
                   Settings.Form5_tile_index = 0
                   Settings.Reload()
                   Forms.Form5 = Nothing
                   Forms.Form3 = Nothing
               End Sub)
        ' the next start: a new main window reads the tile back and the work shop shows it
        UI.Run(Sub()
                   ' A separate Form1 stands for the next start of the program. Using disposes it
                   ' apart from the Forms.Form1 default instance.
                   Using main As New WindowsApplication1.Form1
                       main.Show()
                       Assert.Equal(2, main.Form5_tile_index)
                       main.WorkShopToolStripButton.PerformClick()
                       Assert.NotNull(Forms.Form3.BackgroundImage)
                       Assert.Equal(ImageLayout.Tile, Forms.Form3.BackgroundImageLayout)
                       main.Close()
                   End Using
                   ' The saved index goes back to 0, so the tile does not carry into later tests
                   ' or runs.
                   Settings.Form5_tile_index = 0
                   Settings.Save()
               End Sub)
    End Sub

End Class
