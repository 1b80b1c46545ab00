Imports System.Drawing.Imaging
Imports System.IO

''' <summary>
''' The score display of the main window: a multi-page sheet-music file shown in TabControl3 in one of five
''' styles (Single Page > Tabs or Scroll, Double Page > Tabs, Book or Fading), its page turns, zoom, the
''' position marker with auto mode, and the full-screen lesson. Tab 0 is always the prologue page (PictureBox3).
''' Page pictures carry the Tag "pg&lt;n&gt;" (n = page index from 0), the last page "pglast".
''' </summary>
Partial Public Class Form1

    '--- the pages of the loaded score, one bitmap per frame of pathload
    Private _pages As New List(Of Bitmap)
    '--- the page in view: the page itself in Single Tabs, the left page of the spread in the double styles
    Private _curPage As Integer = 0
    '--- True while the tabs are rebuilt, so that tab changes made by the rebuild are not taken as page turns
    Private _building As Boolean = False
    '--- the spread a fading change leaves (phase A, Timer3) and the one it shows (phase B, Timer4)
    Private _fadeOld(1) As Image
    Private _fadeNew(1) As Image

    '--- the position marker: a bar that walks over the page in view, one step per beat
    Private WithEvents _markerTimer As New Timer
    Private _marker As PictureBox
    Private _markerRunning As Boolean = False
    Private _markerPaused As Boolean = False
    Private _markerHost As Integer = 0
    Private _markerRow As Integer = 0
    Private _markerX As Integer = 0
    Private _countdown As Integer = 0
    '--- rows (systems) per page and steps per row of the marker
    Private Const MarkerRows As Integer = 6
    Private Const MarkerSteps As Integer = 16

    '--- the toolbars' page buttons, zoom label and marker buttons (Form1.Score.Form4.vb, Form1.Score.Form5.vb)
    Partial Private Sub _PagesToForm4(ByVal prevOn As Boolean, ByVal nextOn As Boolean)
    End Sub
    Partial Private Sub _PagesToForm5(ByVal prevOn As Boolean, ByVal nextOn As Boolean)
    End Sub
    Partial Private Sub _ZoomToForm4(ByVal zoomText As String)
    End Sub
    Partial Private Sub _ZoomToForm5(ByVal zoomText As String)
    End Sub
    Partial Private Sub _MarkerToForm4(ByVal running As Boolean, ByVal paused As Boolean)
    End Sub
    Partial Private Sub _ShowForm4()
    End Sub

    Private Sub Form1_Load_Score(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Timer3.Interval = 40
        Timer4.Interval = 40
        Timer5.Interval = 30
        Timer6.Interval = 20
    End Sub

#Region " Opening a sheet "

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        ' The dialog is shared with the work shop, which sets its own filter and folder.
        With OpenFileDialog1
            .Multiselect = False
            .Title = "Open Sheet Music"
            .Filter = "Sheet Music (*.tif;*.tiff)|*.tif;*.tiff|All files (*.*)|*.*"
            .FileName = ""
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
            _senderTag = .FileName
        End With
        _DoubleClickPictureBox()
    End Sub

    ''' <summary>
    ''' Opens the sheet whose path is in _senderTag and shows it in the checked style at 100%.
    ''' </summary>
    Public Sub _DoubleClickPictureBox()
        _MarkerStop()
        _StopMotion()
        Try
            For Each b As Bitmap In _pages
                b.Dispose()
            Next
            _pages.Clear()
            ' Read through a stream, as the backslash paths of the library work that way under Mono.
            Using fs As FileStream = File.OpenRead(_senderTag)
                Using img As Image = Image.FromStream(fs)
                    For i As Integer = 0 To img.GetFrameCount(FrameDimension.Page) - 1
                        img.SelectActiveFrame(FrameDimension.Page, i)
                        _pages.Add(New Bitmap(img))
                    Next
                End Using
            End Using
        Catch ex As Exception
            _pages.Clear()
            pathload = ""
            totalPages1 = 0
            _RebuildStyle()
            MsgBox("   The sheet music file cannot be opened. File could be corrupted or missing. " & ex.Message, MsgBoxStyle.Exclamation, "Open Sheet Music")
            Exit Sub
        End Try
        pathload = _senderTag
        totalPages1 = _pages.Count
        firstload = 1
        _curPage = 0
        automode = 0
        pause = False
        T5tickI = 0
        T5tickJ = 1
        imgx = 0
        imgy = 1
        ToolStripButton6.Enabled = True
        _RebuildStyle()
        PictureBox3.Invalidate()
    End Sub

    ''' <summary>
    ''' Lays the lesson out anew in the checked style: the running page change and marker stop and the zoom
    ''' goes back to 100%.
    ''' </summary>
    Public Sub BeginLesson_Click()
        _MarkerStop()
        _StopMotion()
        automode = 0
        imgx = 0
        imgy = 1
        _RebuildStyle()
    End Sub

    ''' <summary>Shows the prologue page, tab 0, with its titles.</summary>
    Public Sub SelectPrologScreen()
        _MarkerStop()
        TabControl3.SelectedIndex = 0
        PictureBox3.Dock = DockStyle.Fill
        PictureBox3.BringToFront()
        PictureBox3.Show()
        PictureBox3.Invalidate()
    End Sub

    ''' <summary>The prologue: the work and its composer, then the background music and the video chosen.</summary>
    Private Sub PictureBox3_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox3.Paint
        Dim work As String = F5_My_Work
        If work = "" AndAlso pathload <> "" Then
            work = pathload.Split("\"c, "/"c).Last()
            If work.Contains(".") Then work = work.Substring(0, work.LastIndexOf("."))
        End If
        Dim lines As New List(Of KeyValuePair(Of String, Font))
        If work <> "" Then lines.Add(New KeyValuePair(Of String, Font)(work, New Font("Segoe UI", 24, FontStyle.Bold)))
        If F5_My_Composer <> "" Then lines.Add(New KeyValuePair(Of String, Font)(F5_My_Composer, New Font("Segoe UI", 16, FontStyle.Italic)))
        If F5_My_Music <> "" Then lines.Add(New KeyValuePair(Of String, Font)("Background music:  " & F5_My_Music, New Font("Segoe UI", 11)))
        If F5_My_Video <> "" Then lines.Add(New KeyValuePair(Of String, Font)("Video:  " & F5_My_Video, New Font("Segoe UI", 11)))
        Dim y As Single = PictureBox3.Height / 3
        For Each line As KeyValuePair(Of String, Font) In lines
            Dim sz As SizeF = e.Graphics.MeasureString(line.Key, line.Value)
            e.Graphics.DrawString(line.Key, line.Value, Brushes.DimGray, (PictureBox3.Width - sz.Width) / 2, y)
            y += sz.Height + 8
            line.Value.Dispose()
        Next
    End Sub

#End Region

#Region " Styles "

    ''' <summary>0 Single Tabs, 1 Scroll, 2 Double Tabs, 3 Book, 4 Fading: the first checked style item.</summary>
    Private Function _Style() As Integer
        If SingleTabsStyleToolStripMenuItem1.Checked Then Return 0
        If AutoScrollToolStripMenuItem1.Checked Then Return 1
        If DoubleTabsStyleToolStripMenuItem1.Checked Then Return 2
        If BookStyleToolStripMenuItem1.Checked Then Return 3
        If FadingStyleToolStripMenuItem1.Checked Then Return 4
        Return 0
    End Function

    ''' <summary>Exactly one style item is checked; the sheet is laid out again in the chosen one at 100%.</summary>
    Private Sub StyleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SingleTabsStyleToolStripMenuItem1.Click, AutoScrollToolStripMenuItem1.Click, DoubleTabsStyleToolStripMenuItem1.Click, BookStyleToolStripMenuItem1.Click, FadingStyleToolStripMenuItem1.Click
        For Each item As ToolStripMenuItem In New ToolStripMenuItem() {SingleTabsStyleToolStripMenuItem1, AutoScrollToolStripMenuItem1, DoubleTabsStyleToolStripMenuItem1, BookStyleToolStripMenuItem1, FadingStyleToolStripMenuItem1}
            item.CheckState = If(item Is sender, CheckState.Checked, CheckState.Unchecked)
        Next
        BeginLesson_Click()
    End Sub

    Private Sub _RebuildStyle()
        Select Case _Style()
            Case 0
                _SingleTabsStyleToolStrip()
                _SingleTabZoom()
            Case 1
                _AutoScrollToolStrip()
                _AutoScroll_ImageToImage()
            Case 2
                _DoubleTabsToolStrip_Click()
                _TabDoublePageZoom()
            Case 3
                _BookFormToolStrip()
                _BookStyle_ImageToImage()
            Case 4
                _FadingStyleToolStrip()
                _FadingStyleZoomPlus()
        End Select
    End Sub

    Private Function _PageTag(ByVal i As Integer) As String
        If i >= totalPages1 - 1 Then Return "pglast"
        Return "pg" & i
    End Function

    ''' <summary>The page number of a tag's part after "pg", "last" above every page.</summary>
    Friend Function _PageNumber(ByVal part As String) As Integer
        If part = "last" Then Return totalPages1
        Return Val(part)
    End Function

    ''' <summary>The zoom in percent: 100 at imgx 0, 10 more or less per step.</summary>
    Private Function _Percent() As Integer
        Return 100 + 10 * imgx
    End Function

    ''' <summary>
    ''' A copy of the page that fits w wide (and h high unless h is 0), then scaled by the zoom percent.
    ''' </summary>
    Private Function _Fit(ByVal src As Image, ByVal w As Integer, ByVal h As Integer, ByVal percent As Integer) As Bitmap
        Dim scale As Double = Math.Max(w, 50) / src.Width
        If h > 0 Then scale = Math.Min(scale, Math.Max(h, 50) / src.Height)
        scale = scale * percent / 100
        Dim b As New Bitmap(Math.Max(1, CInt(src.Width * scale)), Math.Max(1, CInt(src.Height * scale)))
        Using g As Graphics = Graphics.FromImage(b)
            g.Clear(Color.White)
            g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBilinear
            g.DrawImage(src, 0, 0, b.Width, b.Height)
        End Using
        Return b
    End Function

    ''' <summary>Stops a running page change: scroll, book flip and fading.</summary>
    Private Sub _StopMotion()
        Timer3.Enabled = False
        Timer4.Enabled = False
        Timer5.Enabled = False
        Timer6.Enabled = False
        pause = False
        book_parzysty = 0
        book_nieparzysty = 0
        BookOnF4_11 = 0
        BookOnF4_22 = 0
        TestPicture11.Visible = False
        TestPicture22.Visible = False
    End Sub

    ''' <summary>Removes every tab but the prologue, keeping the shared pictures and the marker.</summary>
    Private Sub _ClearTabs()
        _MarkerStop()
        _StopMotion()
        _building = True
        For Each pb As PictureBox In New PictureBox() {TestPicture1, TestPicture2, TestPicture3, TestPicture4, TestPicture11, TestPicture22, TestPictureD, TestPicture2D}
            If pb.Parent IsNot Nothing Then pb.Parent.Controls.Remove(pb)
        Next
        TabControl3.SelectedIndex = 0
        While TabControl3.TabPages.Count > 1
            Dim tp As TabPage = TabControl3.TabPages(TabControl3.TabPages.Count - 1)
            TabControl3.TabPages.Remove(tp)
            tp.Dispose()
        End While
        _building = False
        _ShowZoom()
    End Sub

    Private Function _NewTab(ByVal text As String) As TabPage
        Dim tp As New TabPage(text)
        tp.AutoScroll = True
        tp.BackColor = Color.Gray
        TabControl3.TabPages.Add(tp)
        Return tp
    End Function

    Private Sub _SelectTab(ByVal index As Integer)
        _building = True
        If index < TabControl3.TabCount Then TabControl3.SelectedIndex = index
        _building = False
        _ShowPageState()
    End Sub

    ''' <summary>Puts the page into the picture box and sizes the box to it (AutoSize acts only on a shown page).</summary>
    Private Sub _SetImage(ByVal pb As PictureBox, ByVal img As Image)
        pb.Image = img
        pb.Size = img.Size
    End Sub

    ''' <summary>Centres a page picture in the score area, 20 px left of the middle, never left of 0.</summary>
    Private Function _CenterX(ByVal pb As PictureBox) As Integer
        Return Math.Max(0, CInt(TabControl3.Width / 2 - pb.Width / 2 - 20))
    End Function

    ''' <summary>Single Page > Tabs: one tab per page, PicView5_n at 100% and PicViewA5_n for the zoom.</summary>
    Public Sub _SingleTabsStyleToolStrip()
        _ClearTabs()
        TabControl3.SuspendLayout()
        Dim w As Integer = TabControl3.DisplayRectangle.Width - 40
        For i As Integer = 0 To totalPages1 - 1
            Dim tp As TabPage = _NewTab("Page " & (i + 1))
            Dim pv As New PictureBox With {.Name = "PicView5_" & i, .Tag = _PageTag(i), .SizeMode = PictureBoxSizeMode.AutoSize}
            Dim pa As New PictureBox With {.Name = "PicViewA5_" & i, .Tag = _PageTag(i), .SizeMode = PictureBoxSizeMode.AutoSize, .Visible = False}
            tp.Controls.Add(pv)
            tp.Controls.Add(pa)
            _SetImage(pv, _Fit(_pages(i), w, 0, 100))
            pv.Location = New Point(_CenterX(pv), 0)
        Next
        TabControl3.ResumeLayout()
        _SelectTab(If(totalPages1 > 0, Math.Min(_curPage, totalPages1 - 1) + 1, 0))
    End Sub

    ''' <summary>Applies imgx/imgy to the single tabs: PicView5 at 100%, otherwise PicViewA5 at the zoom.</summary>
    Public Sub _SingleTabZoom()
        Dim w As Integer = TabControl3.DisplayRectangle.Width - 40
        For Each tp As TabPage In TabControl3.TabPages
            tp.AutoScrollPosition = New Point(0, 0)
            For Each pb As PictureBox In tp.Controls.OfType(Of PictureBox)().ToList()
                If pb.Name.StartsWith("PicViewA5_") Then
                    If imgy = 1 Then
                        pb.Visible = False
                    Else
                        _SetImage(pb, _Fit(_pages(CInt(pb.Name.Substring(10))), w, 0, _Percent()))
                        pb.Location = New Point(_CenterX(pb), 0)
                        pb.Visible = True
                        pb.BringToFront()
                    End If
                ElseIf pb.Name.StartsWith("PicView5_") Then
                    pb.Visible = (imgy = 1)
                    If imgy = 1 Then pb.BringToFront()
                End If
            Next
        Next
        _ShowZoom()
    End Sub

    ''' <summary>Single Page > Scroll: one tab where TestPictureD (100%) or TestPicture2D (zoom) scrolls.</summary>
    Public Sub _AutoScrollToolStrip()
        _ClearTabs()
        If totalPages1 = 0 Then
            _ShowPageState()
            Exit Sub
        End If
        Dim tp As TabPage = _NewTab("Scroll")
        TestPictureD.SizeMode = PictureBoxSizeMode.AutoSize
        TestPicture2D.SizeMode = PictureBoxSizeMode.AutoSize
        tp.Controls.Add(TestPictureD)
        tp.Controls.Add(TestPicture2D)
        ' the scroll goes on from the page in view
        T5tickJ = Math.Min(_curPage, totalPages1 - 1) + 1
        _ScrollShowPage()
        _SelectTab(1)
    End Sub

    ''' <summary>
    ''' Shows page T5tickJ (from 1) at the top of the scroll tab; a running scroll goes on from there, and in
    ''' auto mode the scroll starts.
    ''' </summary>
    Public Sub _AutoScroll_ImageToImage()
        If totalPages1 = 0 OrElse TestPictureD.Parent Is Nothing Then Exit Sub
        _ScrollShowPage()
        If automode = 1 AndAlso Not pause AndAlso T5tickJ <= totalPages1 Then Timer5.Enabled = True
        _ShowPageState()
    End Sub

    Private Sub _ScrollShowPage()
        Dim i As Integer = Math.Min(Math.Max(T5tickJ, 1), totalPages1) - 1
        _curPage = i
        Dim w As Integer = TabControl3.DisplayRectangle.Width - 40
        Dim tp As ScrollableControl = CType(TestPictureD.Parent, ScrollableControl)
        tp.AutoScrollPosition = New Point(0, 0)
        ' The scroll keeps its numeric page Tag to the end: the toolbars read the frame index from it.
        TestPictureD.Tag = "pg" & i
        TestPicture2D.Tag = "pg" & i
        _SetImage(TestPictureD, _Fit(_pages(i), w, 0, 100))
        _SetImage(TestPicture2D, _Fit(_pages(i), w, 0, _Percent()))
        TestPictureD.Location = New Point(_CenterX(TestPictureD), 0)
        TestPicture2D.Location = New Point(_CenterX(TestPicture2D), 0)
        ' Only the exact text "100%" shows the full-size picture.
        TestPictureD.Visible = (ToolStripTextBox1.Text = "100%")
        TestPicture2D.Visible = Not TestPictureD.Visible
        T5tickI = 0
    End Sub

    ''' <summary>The scroll: the page moves up; at its end the next page follows, after the last one it stops.</summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        Dim pic As PictureBox = If(TestPicture2D.Visible, TestPicture2D, TestPictureD)
        Dim tp As ScrollableControl = TryCast(pic.Parent, ScrollableControl)
        If tp Is Nothing Then
            Timer5.Enabled = False
            Exit Sub
        End If
        T5tickI += 2
        ' A page shorter than the view still stays a while (200 steps) before the next one follows.
        If T5tickI >= Math.Max(pic.Height - tp.ClientSize.Height, 200) Then
            T5tickJ += 1
            If T5tickJ > totalPages1 Then
                ' past the last page: T5tickJ stays greater than totalPages1, so no page change starts again
                Timer5.Enabled = False
                _ShowPageState()
                Exit Sub
            End If
            _ScrollShowPage()
            _ShowPageState()
            _MarkerRestart()
        End If
        tp.AutoScrollPosition = New Point(0, T5tickI)
    End Sub

    ''' <summary>Double Page > Tabs: a tab per spread "Pages n and n+1" with PicView1_s and PicView2_s.</summary>
    Public Sub _DoubleTabsToolStrip_Click()
        _ClearTabs()
        _curPage = (Math.Min(_curPage, totalPages1 - 1) \ 2) * 2
        TabControl3.SuspendLayout()
        For s As Integer = 0 To (totalPages1 + 1) \ 2 - 1
            Dim l As Integer = 2 * s
            Dim r As Integer = l + 1
            Dim tp As TabPage = _NewTab(If(r < totalPages1, "Pages " & (l + 1) & " and " & (r + 1), "Page " & (l + 1) & " and End"))
            tp.Controls.Add(New PictureBox With {.Name = "PicView1_" & s, .Tag = _PageTag(l), .SizeMode = PictureBoxSizeMode.AutoSize})
            If r < totalPages1 Then tp.Controls.Add(New PictureBox With {.Name = "PicView2_" & s, .Tag = _PageTag(r), .SizeMode = PictureBoxSizeMode.AutoSize})
        Next
        TabControl3.ResumeLayout()
        _TabDoublePageZoom()
        _SelectTab(If(totalPages1 > 0, Math.Min(_curPage, totalPages1 - 1) \ 2 + 1, 0))
    End Sub

    ''' <summary>Applies the zoom to the double tabs: both pages of each spread side by side at the zoom.</summary>
    Public Sub _TabDoublePageZoom()
        Dim area As Rectangle = TabControl3.DisplayRectangle
        Dim pw As Integer = (area.Width - 30) \ 2
        For Each tp As TabPage In TabControl3.TabPages
            tp.AutoScrollPosition = New Point(0, 0)
            For Each pb As PictureBox In tp.Controls.OfType(Of PictureBox)().ToList()
                Dim left As Boolean = pb.Name.StartsWith("PicView1_")
                If Not left AndAlso Not pb.Name.StartsWith("PicView2_") Then Continue For
                Dim s As Integer = CInt(pb.Name.Substring(9))
                _SetImage(pb, _Fit(_pages(2 * s + If(left, 0, 1)), pw, area.Height - 10, _Percent()))
                ' The spread meets in the middle; a zoomed spread wider than the area starts at 0.
                Dim x0 As Integer = Math.Max(0, area.Width \ 2 - pb.Width - 2)
                pb.Location = New Point(If(left, x0, x0 + pb.Width + 4), 0)
            Next
        Next
        _ShowZoom()
    End Sub

    ''' <summary>Double Page > Book: one "PageFlip" tab, TestPicture1/2 the spread, TestPicture11/22 the flip.</summary>
    Public Sub _BookFormToolStrip()
        _ClearTabs()
        If totalPages1 = 0 Then
            _ShowPageState()
            Exit Sub
        End If
        Dim tp As TabPage = _NewTab("PageFlip")
        ' Added first, the flip pictures lie above the spread.
        tp.Controls.Add(TestPicture11)
        tp.Controls.Add(TestPicture22)
        tp.Controls.Add(TestPicture1)
        tp.Controls.Add(TestPicture2)
        _ShowSpread(TestPicture1, TestPicture2)
        _SelectTab(1)
    End Sub

    ''' <summary>Builds the book spread's pictures at the current size and zoom.</summary>
    Public Sub _BookStyle_ImageToImage()
        If TestPicture1.Parent Is Nothing Then Exit Sub
        _StopMotion()
        _ShowSpread(TestPicture1, TestPicture2)
        _ShowZoom()
    End Sub

    ''' <summary>Double Page > Fading: one "Fading" tab, TestPicture3/4 the spread.</summary>
    Public Sub _FadingStyleToolStrip()
        _ClearTabs()
        If totalPages1 = 0 Then
            _ShowPageState()
            Exit Sub
        End If
        Dim tp As TabPage = _NewTab("Fading")
        tp.Controls.Add(TestPicture3)
        tp.Controls.Add(TestPicture4)
        _ShowSpread(TestPicture3, TestPicture4)
        _SelectTab(1)
    End Sub

    ''' <summary>Builds the fading spread's pictures at the current size and zoom.</summary>
    Public Sub _FadingStyleZoomPlus()
        If TestPicture3.Parent Is Nothing Then Exit Sub
        _StopMotion()
        _ShowSpread(TestPicture3, TestPicture4)
        _ShowZoom()
    End Sub

    ''' <summary>Back from full screen at 100%: a fading change is ended and the spread shown in full.</summary>
    Public Sub _FadingStyleRestore1()
        FadeEnded33_F1 = 0
        FadeEnded44_F1 = 0
        _FadingStyleZoomPlus()
    End Sub

    ''' <summary>Shows spread _curPage in the pair p1 (left) and p2 (right) and sets their Tags.</summary>
    Private Sub _ShowSpread(ByVal p1 As PictureBox, ByVal p2 As PictureBox)
        Dim area As Size = TabControl3.DisplayRectangle.Size
        Dim pw As Integer = (area.Width - 20) \ 2
        ' a spread begins with an even page
        _curPage = (Math.Min(_curPage, totalPages1 - 1) \ 2) * 2
        Dim l As Integer = _curPage
        CType(p1.Parent, ScrollableControl).AutoScrollPosition = New Point(0, 0)
        p1.SizeMode = PictureBoxSizeMode.Normal
        p2.SizeMode = PictureBoxSizeMode.Normal
        p1.Image = _Fit(_pages(l), pw, area.Height - 10, _Percent())
        p1.Tag = _PageTag(l)
        If l + 1 < totalPages1 Then
            p2.Image = _Fit(_pages(l + 1), pw, area.Height - 10, _Percent())
            p2.Tag = _PageTag(l + 1)
        Else
            p2.Image = Nothing
            p2.Tag = "pglast"
        End If
        p1.Size = p1.Image.Size
        p2.Size = p1.Size
        ' the spread is centred, never nearer the left edge than 5 px
        Dim x0 As Integer = Math.Max(5, (area.Width - 2 * p1.Width) \ 2)
        p1.Location = New Point(x0, 5)
        p2.Location = New Point(x0 + p1.Width, 5)
        p1.Visible = True
        p2.Visible = True
        _ShowPageState()
    End Sub

#End Region

#Region " Page turns "

    ''' <summary>Forward one page or spread in the checked style.</summary>
    Public Sub _NextPage()
        If totalPages1 = 0 Then Exit Sub
        Select Case _Style()
            Case 0, 2
                If TabControl3.SelectedIndex < TabControl3.TabCount - 1 Then TabControl3.SelectedIndex += 1
            Case 1
                If T5tickJ < totalPages1 Then
                    T5tickJ += 1
                    _ScrollShowPage()
                End If
            Case 3, 4
                If _curPage + 2 < totalPages1 Then _curPage += 2
                _StopMotion()
                If _Style() = 3 Then _ShowSpread(TestPicture1, TestPicture2) Else _ShowSpread(TestPicture3, TestPicture4)
        End Select
        _ShowPageState()
        _MarkerRestart()
    End Sub

    ''' <summary>Back one page or spread in the checked style.</summary>
    Public Sub _PreviousPage()
        If totalPages1 = 0 Then Exit Sub
        Select Case _Style()
            Case 0, 2
                If TabControl3.SelectedIndex > 1 Then TabControl3.SelectedIndex -= 1
            Case 1
                If T5tickJ > 1 Then
                    T5tickJ = Math.Min(T5tickJ, totalPages1) - 1
                    _ScrollShowPage()
                End If
            Case 3, 4
                If _curPage >= 2 Then _curPage -= 2
                _StopMotion()
                If _Style() = 3 Then _ShowSpread(TestPicture1, TestPicture2) Else _ShowSpread(TestPicture3, TestPicture4)
        End Select
        _ShowPageState()
        _MarkerRestart()
    End Sub

    Private Sub TabControl3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl3.SelectedIndexChanged
        If _building Then Exit Sub
        Dim st As Integer = _Style()
        If (st = 0 OrElse st = 2) AndAlso TabControl3.SelectedIndex > 0 Then
            _curPage = (TabControl3.SelectedIndex - 1) * If(st = 2, 2, 1)
        End If
        _ShowPageState()
        _MarkerRestart()
    End Sub

    ''' <summary>
    ''' Keeps the spread's Tags and every Previous/Next button in step with the page in view: Form1's
    ''' ToolStripButton11/10, Form4's Previous/Next and Form5's ToolStripButton4/5.
    ''' </summary>
    Private Sub _ShowPageState()
        Dim prevOn As Boolean = False
        Dim nextOn As Boolean = False
        If totalPages1 > 0 Then
            Select Case _Style()
                Case 0, 2
                    Dim i As Integer = TabControl3.SelectedIndex
                    prevOn = i > 1
                    nextOn = i < TabControl3.TabCount - 1
                    If _Style() = 2 Then
                        TestPicture1.Tag = _PageTag(_curPage)
                        TestPicture2.Tag = If(_curPage + 1 < totalPages1, _PageTag(_curPage + 1), "pglast")
                    End If
                Case 1
                    prevOn = T5tickJ > 1
                    nextOn = T5tickJ < totalPages1
                Case 3, 4
                    prevOn = _curPage > 0
                    nextOn = _curPage + 2 < totalPages1
            End Select
        End If
        ToolStripButton11.Enabled = prevOn
        ToolStripButton10.Enabled = nextOn
        _PagesToForm4(prevOn, nextOn)
        _PagesToForm5(prevOn, nextOn)
    End Sub

    ''' <summary>
    ''' Starts a page change: the scroll runs on; the book flips or the spread fades to the next spread. The
    ''' Tags hold the new pages when this returns. In the tab styles this is a page turn.
    ''' </summary>
    Public Sub _BeginPageChange()
        If totalPages1 = 0 Then Exit Sub
        Select Case _Style()
            Case 0, 2
                _NextPage()
            Case 1
                pause = False
                Timer5.Enabled = True
            Case 3
                If _curPage + 2 >= totalPages1 OrElse Timer6.Enabled Then Exit Sub
                ' the old right page turns away over the new one
                TestPicture22.Image = TestPicture2.Image
                TestPicture22.Size = TestPicture2.Size
                TestPicture22.Location = TestPicture2.Location
                _curPage += 2
                Dim oldLeft As Image = TestPicture1.Image
                _ShowSpread(TestPicture1, TestPicture2)
                ' the new left page comes over the old one in the second phase
                TestPicture11.Image = TestPicture1.Image
                TestPicture11.Size = TestPicture1.Size
                TestPicture1.Image = oldLeft
                TestPicture22.Visible = True
                TestPicture22.BringToFront()
                Book2X = 0
                book_parzysty = 1
                book_nieparzysty = 0
                BookOnF4_11 = tofullScreen
                pause = False
                Timer6.Enabled = True
            Case 4
                If _curPage + 2 >= totalPages1 OrElse Timer3.Enabled OrElse Timer4.Enabled Then Exit Sub
                _fadeOld(0) = TestPicture3.Image
                _fadeOld(1) = TestPicture4.Image
                _curPage += 2
                _ShowSpread(TestPicture3, TestPicture4)
                _fadeNew(0) = TestPicture3.Image
                _fadeNew(1) = TestPicture4.Image
                TestPicture3.Image = _fadeOld(0)
                TestPicture4.Image = _fadeOld(1)
                _fadeOpacity = 1
                _WhichTimer = 3
                pause = False
                Timer3.Enabled = True
        End Select
    End Sub

    ''' <summary>Pauses or resumes the running scroll, book flip or fading (pause, _WhichTimer).</summary>
    Public Sub _PauseResume()
        Select Case _Style()
            Case 1
                If Timer5.Enabled Then
                    Timer5.Enabled = False
                    pause = True
                ElseIf pause Then
                    Timer5.Enabled = True
                    pause = False
                End If
            Case 3
                If Timer6.Enabled Then
                    Timer6.Enabled = False
                    pause = True
                ElseIf pause Then
                    Timer6.Enabled = True
                    pause = False
                End If
            Case 4
                If Timer3.Enabled OrElse Timer4.Enabled Then
                    _WhichTimer = If(Timer3.Enabled, 3, 4)
                    Timer3.Enabled = False
                    Timer4.Enabled = False
                    pause = True
                ElseIf pause Then
                    If _WhichTimer = 3 Then Timer3.Enabled = True Else Timer4.Enabled = True
                    pause = False
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The book flip. Phase 1 (book_parzysty): the old right page turns over the left one, Book2X to the left,
    ''' until Book2X reaches the width of both flip pages. Phase 2 (book_nieparzysty): the new left page comes
    ''' in from the middle until Book1X reaches the left page (5 or less ends it too). BookEnded11_F4/22_F4
    ''' end a phase at once.
    ''' </summary>
    Private Sub Timer6_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer6.Tick
        Dim stepX As Integer = Math.Max(10, TestPicture2.Width \ 8)
        If book_parzysty = 1 Then
            Book2X += stepX
            If BookEnded11_F4 = 1 OrElse Book2X >= TestPicture11.Width + TestPicture22.Width Then
                TestPicture22.Visible = False
                book_parzysty = 0
                BookOnF4_11 = 0
                book_nieparzysty = 1
                BookOnF4_22 = tofullScreen
                Book1X = TestPicture2.Left
                TestPicture11.Location = New Point(Book1X, TestPicture1.Top)
                TestPicture11.Visible = True
                TestPicture11.BringToFront()
            Else
                TestPicture22.Left = TestPicture2.Left - Book2X
            End If
        ElseIf book_nieparzysty = 1 Then
            Book1X -= stepX
            If BookEnded22_F4 = 1 OrElse Book1X <= TestPicture1.Left Then
                Book1X = TestPicture1.Left
                TestPicture1.Image = TestPicture11.Image
                TestPicture11.Visible = False
                book_nieparzysty = 0
                BookOnF4_22 = 0
                Timer6.Enabled = False
                _MarkerRestart()
            Else
                TestPicture11.Left = Book1X
            End If
        Else
            Timer6.Enabled = False
        End If
    End Sub

    ''' <summary>A copy of the page seen through white at the given opacity (0 to 1).</summary>
    Private Function _Faded(ByVal src As Image, ByVal opacity As Double) As Image
        If src Is Nothing Then Return Nothing
        Dim b As New Bitmap(src.Width, src.Height)
        Using g As Graphics = Graphics.FromImage(b)
            g.Clear(Color.White)
            Dim cm As New ColorMatrix With {.Matrix33 = CSng(Math.Max(0, Math.Min(1, opacity)))}
            Using ia As New ImageAttributes
                ia.SetColorMatrix(cm)
                g.DrawImage(src, New Rectangle(0, 0, b.Width, b.Height), 0, 0, src.Width, src.Height, GraphicsUnit.Pixel, ia)
            End Using
        End Using
        Return b
    End Function

    ''' <summary>Fading phase A: the old spread fades out; then phase B (Timer4) fades the new one in.</summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        _fadeOpacity -= 0.09
        If _fadeOpacity <= 0 OrElse FadeEnded33_F1 = 1 Then
            FadeEnded33_F1 = 0
            If tofullScreen = 1 Then FadeEnded33_F4 = 1
            Timer3.Enabled = False
            _fadeOpacity = 0
            _WhichTimer = 4
            Timer4.Enabled = True
        Else
            TestPicture3.Image = _Faded(_fadeOld(0), _fadeOpacity)
            TestPicture4.Image = _Faded(_fadeOld(1), _fadeOpacity)
        End If
    End Sub

    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        _fadeOpacity += 0.09
        If _fadeOpacity >= 1 OrElse FadeEnded44_F1 = 1 Then
            FadeEnded44_F1 = 0
            If tofullScreen = 1 Then FadeEnded44_F4 = 1
            Timer4.Enabled = False
            _fadeOpacity = 1
            TestPicture3.Image = _fadeNew(0)
            TestPicture4.Image = _fadeNew(1)
            _MarkerRestart()
        Else
            TestPicture3.Image = _Faded(_fadeNew(0), _fadeOpacity)
            TestPicture4.Image = _Faded(_fadeNew(1), _fadeOpacity)
        End If
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        _PreviousPage()
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        _NextPage()
    End Sub

#End Region

#Region " Zoom "

    ''' <summary>Zoom-in: one step of 10 percent up, to 200%.</summary>
    Public Sub _ZoomPlusClick()
        If imgx >= 10 Then Exit Sub
        imgx += 1
        _ApplyZoom()
    End Sub

    ''' <summary>Zoom-out: one step of 10 percent down, to 50%.</summary>
    Public Sub _ZoomMinusClick()
        If imgx <= -5 Then Exit Sub
        imgx -= 1
        _ApplyZoom()
    End Sub

    ''' <summary>imgy is 1 at 100%, otherwise the zoom percent.</summary>
    Private Sub _ApplyZoom()
        imgy = If(imgx = 0, 1, _Percent())
        _ShowZoom()
        If totalPages1 = 0 Then Exit Sub
        Select Case _Style()
            Case 0
                _SingleTabZoom()
            Case 1
                _ScrollShowPage()
            Case 2
                _TabDoublePageZoom()
            Case 3
                _BookStyle_ImageToImage()
            Case 4
                _FadingStyleZoomPlus()
        End Select
        _MarkerRestart()
    End Sub

    Private Sub _ShowZoom()
        Dim zoomText As String = _Percent() & "%"
        Label65.Text = zoomText
        ToolStripTextBox1.Text = zoomText
        _ZoomToForm4(zoomText)
        _ZoomToForm5(zoomText)
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        _ZoomPlusClick()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        _ZoomMinusClick()
    End Sub

#End Region

#Region " Position marker and auto mode "

    ''' <summary>
    ''' Auto mode: the marker runs and turns the page at the end of each page. Asked for by a toolbar
    ''' (_autoStart = 1) it is made ready only; the next call starts it, a call while it runs stops it.
    ''' </summary>
    Public Sub Start_Stop_AutoMode()
        If _autoStart = 1 Then
            _MarkerStop()
            automode = 1
        ElseIf _markerRunning Then
            _MarkerStop()
            automode = 0
        Else
            automode = 1
            _MarkerStart()
        End If
    End Sub

    ''' <summary>Starts or stops the position marker; a stop ends auto mode too.</summary>
    Public Sub Start_Stop_PosMarker()
        If _markerRunning Then
            _MarkerStop()
            automode = 0
        Else
            _MarkerStart()
        End If
    End Sub

    ''' <summary>Pauses or resumes the running position marker.</summary>
    Public Sub Running_Pause_PosMarker()
        If Not _markerRunning Then Exit Sub
        _markerPaused = Not _markerPaused
        _markerTimer.Enabled = Not _markerPaused
        _MarkerButtons()
        _MarkerSound()
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' The marker is never started on the prologue tab.
        If TabControl3.SelectedIndex <> 0 Then Start_Stop_PosMarker()
    End Sub

    Private Sub ToolStripButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton17.Click
        Running_Pause_PosMarker()
    End Sub

    ''' <summary>Right Hand Only and Left Hand Only exclude each other, as Form4's items do.</summary>
    Private Sub HandOnlyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RightOnlyToolStripMenuItem.Click, LeftOnlyToolStripMenuItem.Click
        If Not CType(sender, ToolStripMenuItem).Checked Then Exit Sub
        If sender Is RightOnlyToolStripMenuItem Then LeftOnlyToolStripMenuItem.Checked = False Else RightOnlyToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>The pictures of the page or spread in view, in reading order.</summary>
    Private Function _MarkerPages() As List(Of PictureBox)
        Dim pages As New List(Of PictureBox)
        Select Case _Style()
            Case 0, 2
                If TabControl3.SelectedIndex > 0 Then
                    Dim names As String() = If(_Style() = 0, New String() {If(imgy = 1, "PicView5_", "PicViewA5_")}, New String() {"PicView1_", "PicView2_"})
                    For Each n As String In names
                        pages.AddRange(TabControl3.SelectedTab.Controls.OfType(Of PictureBox)().Where(Function(pb) pb.Name.StartsWith(n)))
                    Next
                End If
            Case 1
                If TestPictureD.Parent IsNot Nothing Then pages.Add(If(ToolStripTextBox1.Text = "100%", TestPictureD, TestPicture2D))
            Case 3
                If TestPicture1.Parent IsNot Nothing Then pages.Add(TestPicture1)
                If TestPicture2.Image IsNot Nothing Then pages.Add(TestPicture2)
            Case 4
                If TestPicture3.Parent IsNot Nothing Then pages.Add(TestPicture3)
                If TestPicture4.Image IsNot Nothing Then pages.Add(TestPicture4)
        End Select
        Return pages
    End Function

    Private Sub _MarkerStart()
        If _MarkerPages().Count = 0 Then Exit Sub
        _markerRunning = True
        _markerPaused = False
        _markerHost = 0
        _markerRow = 0
        _markerX = markerOffset
        ' "Begin with Countdown": three beats are counted before the marker moves.
        _countdown = If(Ticker321ToolStripMenuItem.Checked, 3, 0)
        _markerTimer.Interval = CInt(60000 / _Bpm())
        _markerTimer.Enabled = True
        _MarkerPlace()
        _MarkerButtons()
        _MarkerSound()
    End Sub

    ''' <summary>The tempo in beats per minute; 0 means not set, taken as 120.</summary>
    Private Function _Bpm() As Integer
        Return If(NumericUpDown1.Value = 0, 120, CInt(NumericUpDown1.Value))
    End Function

    ''' <summary>
    ''' "Position Marker with Sound": while the marker runs, Player plays the metronome beat of part 002 at the
    ''' tempo (MetroBeet40 to MetroBeet208); paused or stopped, or with the sound off, it is silent.
    ''' </summary>
    Private Sub _MarkerSound()
        If _markerRunning AndAlso Not _markerPaused AndAlso SoundToolStripMenuItem.Checked AndAlso Player.Ctlenabled Then
            Dim bpm As Integer = Math.Max(40, Math.Min(208, _Bpm()))
            Dim f As String = Path.Combine(Path.GetTempPath(), "Marker_MetroBeet" & bpm & ".wav")
            If Player.URL <> f Then
                If Not File.Exists(f) Then
                    Using s As Stream = Global.My.Resources.Resources.ResourceManager.GetStream("MetroBeet" & bpm)
                        If s Is Nothing Then Exit Sub
                        Using o As FileStream = File.Create(f)
                            s.CopyTo(o)
                        End Using
                    End Using
                End If
                Player.URL = f
            End If
            If Player.playState <> WMPLib.WMPPlayState.wmppsPlaying Then Player.Ctlcontrols.play()
        ElseIf Player.playState = WMPLib.WMPPlayState.wmppsPlaying Then
            Player.Ctlcontrols.stop()
        End If
    End Sub

    Private Sub _MarkerStop()
        _markerTimer.Enabled = False
        _markerRunning = False
        _markerPaused = False
        If _marker IsNot Nothing AndAlso _marker.Parent IsNot Nothing Then _marker.Parent.Controls.Remove(_marker)
        _MarkerButtons()
        _MarkerSound()
    End Sub

    ''' <summary>A page turn sends a running marker back to the top of the new page.</summary>
    Private Sub _MarkerRestart()
        If Not _markerRunning Then Exit Sub
        _markerHost = 0
        _markerRow = 0
        _markerX = markerOffset
        _MarkerPlace()
    End Sub

    ''' <summary>
    ''' Puts the marker bar on its page: a row band of the page, only its upper half for "Right Hand Only"
    ''' and only its lower half for "Left Hand Only".
    ''' </summary>
    Private Sub _MarkerPlace()
        Dim pages As List(Of PictureBox) = _MarkerPages()
        If pages.Count = 0 Then Exit Sub
        Dim host As PictureBox = pages(Math.Min(_markerHost, pages.Count - 1))
        If _marker Is Nothing OrElse _marker.IsDisposed Then
            _marker = New PictureBox With {.Name = "PositionMarker", .BackColor = Color.Red, .Width = 4}
        End If
        Dim rowH As Integer = Math.Max(1, host.Height \ MarkerRows)
        Dim top As Integer = _markerRow * rowH
        Dim h As Integer = rowH
        If RightOnlyToolStripMenuItem.Checked Then
            h = rowH \ 2
        ElseIf LeftOnlyToolStripMenuItem.Checked Then
            h = rowH \ 2
            top += rowH - h
        End If
        ' Pictures hold only pictures; the marker is one, with its page's Tag.
        _marker.Tag = host.Tag
        If _marker.Parent IsNot host Then host.Controls.Add(_marker)
        _marker.Bounds = New Rectangle(_markerX, top, 4, h)
        _marker.Visible = True
        _marker.BringToFront()
    End Sub

    ''' <summary>One beat: one step; after the last row of the spread the page turns in auto mode.</summary>
    Private Sub _markerTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _markerTimer.Tick
        _markerTimer.Interval = CInt(60000 / _Bpm())
        _MarkerSound()
        If _countdown > 0 Then
            _countdown -= 1
            Exit Sub
        End If
        Dim pages As List(Of PictureBox) = _MarkerPages()
        If pages.Count = 0 Then
            _MarkerStop()
            Exit Sub
        End If
        Dim host As PictureBox = pages(Math.Min(_markerHost, pages.Count - 1))
        _markerX += Math.Max(1, host.Width \ MarkerSteps)
        If _markerX > host.Width - 6 Then
            _markerX = markerOffset
            _markerRow += 1
            If _markerRow >= MarkerRows Then
                _markerRow = 0
                _markerHost += 1
                If _markerHost >= pages.Count Then
                    _markerHost = 0
                    ' the end of the page or spread
                    If automode = 1 AndAlso ToolStripButton10.Enabled Then
                        ' the book flips and the fading fades to the next spread; the others turn at once
                        If _Style() >= 3 Then _BeginPageChange() Else _NextPage()
                        _MarkerRestart()
                        Exit Sub
                    End If
                    _MarkerStop()
                    automode = 0
                    Exit Sub
                End If
            End If
        End If
        _MarkerPlace()
    End Sub

    ''' <summary>The marker buttons: the running state is told by the tooltip "Stop Position Marker".</summary>
    Private Sub _MarkerButtons()
        ToolStripButton6.ToolTipText = If(_markerRunning, "Stop Position Marker", "Start Position Marker")
        ' the page-change mode, set aside while auto mode runs, is free again once the marker stops
        If Not _markerRunning Then ToolStripButton1.Enabled = True
        ToolStripButton17.Enabled = _markerRunning
        ToolStripButton17.ToolTipText = If(_markerPaused, "Resume Position Marker", "Pause Position Marker")
        _MarkerToForm4(_markerRunning, _markerPaused)
    End Sub

#End Region

#Region " Full screen "

    ''' <summary>
    ''' The lesson in full screen: the score area moves onto Form3, Form1 fades out, and Form4 is the toolbar.
    ''' Form4's Return brings everything back.
    ''' </summary>
    Private Sub FullScreenToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FullScreenToolStripButton.Click
        If tofullScreen = 1 Then Exit Sub
        _MarkerStop()
        tab3location = TabControl3.Location
        tab3size = New Point(TabControl3.Width, TabControl3.Height)
        Splitter1Distance = SplitContainer1.SplitterDistance
        tofullScreen = 1
        SplitContainer1.Visible = False

        Form3.Opacity = 1
        If Form5_tile_picture IsNot Nothing Then
            Form3.BackgroundImageLayout = ImageLayout.Tile
            Form3.BackgroundImage = Form5_tile_picture
        End If
        Form3.Show()
        Dim scr As Rectangle = Screen.PrimaryScreen.Bounds
        TabControl3.Dock = DockStyle.None
        Form3.Panel1.Controls.Add(TabControl3)
        ' 1040 wide for one page, 1752 for two (the whole screen when that does not fit).
        Dim w As Integer = If(_Style() <= 1, 1040, Math.Min(1752, scr.Width))
        ' The panel covers Form3 and the score is centred in it, as Form4's style handlers place it.
        Form3.Panel1.Size = New Point(scr.Width, scr.Height)
        Form3.Panel1.Location = New Point(0, 0)
        TabControl3.Location = New Point(Math.Max(0, CInt(Form3.Width / 2 - w / 2)), 0)
        TabControl3.Size = New Point(w, scr.Height)
        TabControl3.TabPages(0).BorderStyle = BorderStyle.FixedSingle
        Form3.Panel1.Visible = True
        Form3.Label2.Visible = False
        Form3.Label3.Visible = False
        imgx = 0
        imgy = 1
        _RebuildStyle()

        For o As Double = 0.9 To 0 Step -0.1
            Me.Opacity = o
            Threading.Thread.Sleep(10)
        Next
        Me.Opacity = 0
        _ShowForm4()
    End Sub

    ''' <summary>
    ''' Back from full screen (Form4's Return puts TabControl3 back into Form1): once it has its old size again,
    ''' the pages are laid out anew for it, at the same page and zoom.
    ''' </summary>
    Private Sub TabControl3_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl3.ParentChanged
        If TabControl3.Parent Is Me AndAlso tofullScreen = 0 AndAlso totalPages1 > 0 AndAlso IsHandleCreated Then
            BeginInvoke(New MethodInvoker(AddressOf _RebuildStyle))
        End If
    End Sub

#End Region

End Class
