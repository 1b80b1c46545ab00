Imports System.Drawing
Imports WindowsApplication1.My

<Collection("UI")>
Public Class ScoreTests

    ''' <summary>
    ''' A multi-page TIFF in My Documents: uncompressed 8-bit gray pages, page n with a dark band at n x 20 px
    ''' (written by hand, as Mono's System.Drawing cannot add frames with SaveAdd).
    ''' </summary>
    Private Shared Function MakeTiff(pages As Integer) As String
        ' The page count is part of the name, so each page count gets its own file, and
        ' File.Create overwrites the file left by an earlier run.
        Dim file = Path.Combine(UI.MyDocs(), "Sonata" & pages & ".tif")
        Const W As Integer = 200, H As Integer = 260
        ' BinaryWriter writes integers little-endian, which matches the "II" byte order declared
        ' in the header, so every Integer or Short below lands in the order the header promises.
        Using bw As New BinaryWriter(IO.File.Create(file))
            ' The TIFF header: "II" for little-endian, then the magic number 42 as a 16-bit value.
            bw.Write(New Byte() {&H49, &H49, 42, 0})
            ' This is the offset of the first page's directory, which starts right after the
            ' 8-byte header.
            bw.Write(8)
            For p = 1 To pages
                Dim data = Enumerable.Repeat(CByte(255), W * H).ToArray()
                ' This blackens rows p*20 through p*20+9. For page 1 that is rows 20 to 29, or
                ' bytes 4000 to 5999, so each page's band sits at a different height.
                For i = p * 20 * W To (p * 20 + 10) * W - 1
                    data(i) = 0
                Next
                ' Image data follows this page's directory: the 2-byte entry count, nine 12-byte
                ' entries and the 4-byte next-directory offset. For page 1 that gives 8+2+108+4 =
                ' 122.
                Dim dataAt = CInt(bw.BaseStream.Position) + 2 + 9 * 12 + 4
                ' Each entry is {tag, type, value}, where type 3 is SHORT and type 4 is LONG. The
                ' entries give width, height, 8 bits per sample, no compression, and
                ' black-is-zero. They also give one strip at dataAt holding all H rows and W*H
                ' bytes.
                Dim entries = {({256, 4, W}), ({257, 4, H}), ({258, 3, 8}), ({259, 3, 1}), ({262, 3, 1}), ({273, 4, dataAt}), ({277, 3, 1}), ({278, 4, H}), ({279, 4, W * H})}
                bw.Write(CShort(entries.Length))
                For Each en In entries
                    bw.Write(CShort(en(0)))
                    bw.Write(CShort(en(1)))
                    ' The count of values is 1 for every entry.
                    bw.Write(1)
                    ' A SHORT value is written into the low half of the 4-byte value field and
                    ' padded with zero, so every entry stays 12 bytes long.
                    If en(1) = 3 Then
                        bw.Write(CShort(en(2)))
                        bw.Write(CShort(0))
                    Else
                        bw.Write(en(2))
                    End If
                Next
                ' The next page's directory is written right after this page's data, so its offset
                ' is dataAt + W*H, for example 122 + 52000 = 52122. An offset of 0 ends the chain
                ' after the last page.
                bw.Write(If(p = pages, 0, dataAt + W * H))
                bw.Write(data)
            Next
        End Using
        Return file
    End Function

    ''' <summary>Opens the file through File > Open and the open dialog, as a user does.</summary>
    Friend Shared Sub OpenThroughMenu(file As String)
        UI.Run(Sub() Forms.Form1.Show())
        ' Post is used instead of Run because the open dialog is modal; Run would block until the
        ' dialog closed.
        UI.Post(Sub() Forms.Form1.OpenToolStripMenuItem.PerformClick())
        ' This waits until the dialog window is actually shown before it is filled in.
        UI.WaitFor(Function() Application.OpenForms.Cast(Of Form).Any(Function(f) f.GetType().FullName.Contains("DialogForm")))
        UI.PressOpen(UI.Run(Function() Forms.Form1.OpenFileDialog1), file)
        ' The file counts as loaded once Form1's pathload holds the chosen path.
        UI.WaitFor(Function() Forms.Form1.pathload = file)
    End Sub

    Private Shared Function SelectedTag() As String
        ' This takes the first PictureBox in the selected tab whose name starts with "PicView5_".
        ' First throws if the tab has none.
        Return UI.Run(Function() CStr(Forms.Form1.TabControl3.SelectedTab.Controls.OfType(Of PictureBox).First(Function(p) p.Name.StartsWith("PicView5_")).Tag))
    End Function

    <Fact>
    Public Sub OpenSheetFromFileMenu()
        Dim file = MakeTiff(3)
        UI.Run(Sub() Forms.Form1.Show())
        ' Single tabs style is chosen before opening, so the tab and tag assertions below apply.
        UI.Run(Sub() Forms.Form1.SingleTabsStyleToolStripMenuItem1.PerformClick())
        OpenThroughMenu(file)
        Dim f1 = UI.Run(Function() Forms.Form1)
        Assert.Equal(3, UI.Run(Function() f1.totalPages1))
        ' the prologue and one tab per page, the first page in view
        Assert.Equal({"Prologue", "Page 1", "Page 2", "Page 3"}, UI.Run(Function() f1.TabControl3.TabPages.Cast(Of TabPage).Select(Function(t) t.Text).ToArray()))
        ' Tags read "pg0" for the first page, "pg1" for a middle page and "pglast" for the last
        ' page.
        Assert.Equal("pg0", SelectedTag())
        ' Button 11 turns to the previous page and button 10 to the next page.
        Assert.False(UI.Run(Function() f1.ToolStripButton11.Enabled))
        Assert.True(UI.Run(Function() f1.ToolStripButton10.Enabled))
        UI.Run(Sub() f1.ToolStripButton10.PerformClick())
        Assert.Equal("pg1", SelectedTag())
        UI.Run(Sub() f1.ToolStripButton10.PerformClick())
        Assert.Equal("pglast", SelectedTag())
        Assert.False(UI.Run(Function() f1.ToolStripButton10.Enabled))
        ' This lets queued messages run before the next test uses the shared forms.
        UI.Run(Sub() Application.DoEvents())
    End Sub

    ''' <summary>Previous at the first page and Next at the last page change nothing, in every style.</summary>
    <Fact>
    Public Sub PageTurnsStopAtFirstAndLastPageInEveryStyle()
        Dim file = MakeTiff(3)
        Dim f1 = UI.Run(Function() Forms.Form1)
        UI.Run(Sub()
                   f1.Show()
                   ' This loads the file directly, without going through the dialog.
                   f1._senderTag = file
                   f1._DoubleClickPictureBox()
               End Sub)
        ' the page in view as the toolbars read it, for each style
        Dim styles As New List(Of Tuple(Of ToolStripMenuItem, Func(Of String), String, String)) From {
            Tuple.Create(f1.SingleTabsStyleToolStripMenuItem1, New Func(Of String)(AddressOf SelectedTag), "pg0", "pglast"),
            Tuple.Create(f1.AutoScrollToolStripMenuItem1, New Func(Of String)(Function() UI.Run(Function() f1.TestPictureD.Tag & " " & f1.T5tickJ)), "pg0 1", "pg2 3"),
            Tuple.Create(f1.DoubleTabsStyleToolStripMenuItem1, New Func(Of String)(Function() UI.Run(Function() f1.TestPicture1.Tag & " " & f1.TestPicture2.Tag & " " & f1.TabControl3.SelectedTab.Text)), "pg0 pg1 Pages 1 and 2", "pglast pglast Page 3 and End"),
            Tuple.Create(f1.BookStyleToolStripMenuItem1, New Func(Of String)(Function() UI.Run(Function() f1.TestPicture1.Tag & " " & f1.TestPicture2.Tag)), "pg0 pg1", "pglast pglast"),
            Tuple.Create(f1.FadingStyleToolStripMenuItem1, New Func(Of String)(Function() UI.Run(Function() f1.TestPicture3.Tag & " " & f1.TestPicture4.Tag)), "pg0 pg1", "pglast pglast")}
        ' Each tuple holds the style item, a reader of the page in view, the reading expected at
        ' the first page and the reading expected at the last page.
        For Each st In styles
            ' a new style goes on at the page in view; back to the first page
            UI.Run(Sub()
                       st.Item1.PerformClick()
                       ' With three pages, two turns back from any page reach the first.
                       f1._PreviousPage()
                       f1._PreviousPage()
                   End Sub)
            ' Exactly one style may be checked at a time.
            Assert.Equal(1, UI.Run(Function() {f1.SingleTabsStyleToolStripMenuItem1, f1.AutoScrollToolStripMenuItem1, f1.DoubleTabsStyleToolStripMenuItem1, f1.BookStyleToolStripMenuItem1, f1.FadingStyleToolStripMenuItem1}.Count(Function(i) i.Checked)))
            Assert.Equal(st.Item3, st.Item2.Invoke())
            ' A further Previous at the first page must leave the reading unchanged.
            UI.Run(Sub() f1._PreviousPage())
            Assert.Equal(st.Item3, st.Item2.Invoke())
            Assert.False(UI.Run(Function() f1.ToolStripButton11.Enabled), st.Item1.Text)
            UI.Run(Sub()
                       ' Two turns forward from the first page reach page 3, the last.
                       f1._NextPage()
                       f1._NextPage()
                   End Sub)
            Assert.Equal(st.Item4, st.Item2.Invoke())
            Assert.False(UI.Run(Function() f1.ToolStripButton10.Enabled), st.Item1.Text)
            UI.Run(Sub() f1._NextPage())
            Assert.Equal(st.Item4, st.Item2.Invoke())
            ' At the last page, Previous is enabled again.
            Assert.True(UI.Run(Function() f1.ToolStripButton11.Enabled), st.Item1.Text)
        Next
        UI.Run(Sub()
                   ' Single tabs style is restored for the tests that follow.
                   f1.SingleTabsStyleToolStripMenuItem1.PerformClick()
                   Application.DoEvents()
               End Sub)
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub

    <Fact>
    Public Sub FullScreenMovesTheScoreOntoForm3UnderForm4()
        Dim file = MakeTiff(2)
        Dim f1 = UI.Run(Function() Forms.Form1)
        UI.Run(Sub()
                   f1.Show()
                   f1.SingleTabsStyleToolStripMenuItem1.PerformClick()
                   f1._senderTag = file
                   f1._DoubleClickPictureBox()
               End Sub)
        ' The bounds are recorded so that leaving full screen can be checked to restore them.
        Dim place = UI.Run(Function() f1.TabControl3.Bounds)
        UI.Run(Sub() f1.FullScreenToolStripButton.PerformClick())
        ' Finally leaves full screen even when an assertion fails, so later tests find the score
        ' back on Form1.
        Try
            Assert.True(UI.Run(Function() Forms.Form3.Visible AndAlso Forms.Form4.Visible))
            Assert.Same(UI.Run(Function() Forms.Form3.Panel1), UI.Run(Function() f1.TabControl3.Parent))
            Assert.False(UI.Run(Function() f1.SplitContainer1.Visible))
            Assert.Equal(1, UI.Run(Function() f1.tofullScreen))
            ' tab3size keeps the tab control's size from before full screen, stored in a Point.
            Assert.Equal(New Point(place.Width, place.Height), UI.Run(Function() f1.tab3size))
            Assert.Equal(1040, UI.Run(Function() f1.TabControl3.Width))
            Assert.Equal("pg0", SelectedTag())
            Assert.False(UI.Run(Function() Forms.Form3.Label2.Visible Or Forms.Form3.Label3.Visible))
            ' the toolbar's page and marker buttons follow Form1
            Assert.False(UI.Run(Function() Forms.Form4.ToolStripButtonPrevious.Enabled))
            Assert.True(UI.Run(Function() Forms.Form4.ToolStripButtonNext.Enabled AndAlso Forms.Form4.ToolStripButton2.Enabled))
            ' With two pages, one Next reaches the last page.
            UI.Run(Sub() Forms.Form4.ToolStripButtonNext.PerformClick())
            Assert.Equal("pglast", SelectedTag())
            Assert.False(UI.Run(Function() Forms.Form4.ToolStripButtonNext.Enabled))
        Finally
            ' Form4's ToolStripButton1 leaves full screen.
            UI.Run(Sub() Forms.Form4.ToolStripButton1.PerformClick())
        End Try
        ' After leaving full screen, the tab control is back on Form1 with its former bounds.
        Assert.Same(f1, UI.Run(Function() f1.TabControl3.Parent))
        Assert.Equal(place, UI.Run(Function() f1.TabControl3.Bounds))
        Assert.False(UI.Run(Function() Forms.Form3.Visible))
        UI.Run(Sub() Application.DoEvents())
    End Sub

End Class
