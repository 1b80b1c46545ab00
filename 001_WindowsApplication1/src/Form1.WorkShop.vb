''' <summary>
''' The start of the work shop: Form3 full screen with the work-shop toolbar Form5 over it, and the
''' work shop's background tile kept in My.Settings.
''' </summary>
Partial Public Class Form1

    ''' <summary>
    ''' Restores the tile that Form5's Backgraund Tile menu saved, with the same index mapping.
    ''' </summary>
    Private Sub Form1_Load_WorkShop(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Form5_tile_index = My.Settings.Form5_tile_index
        Select Case Form5_tile_index
            Case 1 : Form5_tile_picture = My.Resources.Tile_PianoChelo
            Case 2 : Form5_tile_picture = My.Resources.Tile_Piano
            Case 3 : Form5_tile_picture = My.Resources.Tile_Vilola
            Case 4 : Form5_tile_picture = My.Resources.Tile_ViolaSmall
            Case 5 : Form5_tile_picture = My.Resources.Tile_Guitar
            Case 6 : Form5_tile_picture = My.Resources.Tile_Gray
            Case 7 : Form5_tile_picture = My.Resources.Tile_GraySmall
            Case Else : Form5_tile_picture = Nothing
        End Select
    End Sub

    ''' <summary>
    ''' Enters the work shop. The score area's place is kept as for the full-screen lesson; Form5 moves
    ''' TabControl3 into Form3.Panel1 when a sheet is opened from its collection.
    ''' </summary>
    Private Sub WorkShopToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WorkShopToolStripButton.Click
        tab3location = TabControl3.Location
        tab3size = New Point(TabControl3.Width, TabControl3.Height)
        Splitter1Distance = SplitContainer1.SplitterDistance
        tofullScreen = 1
        ' Form5 sizes the score area itself, one step at a time, as for an undocked control that
        ' follows no anchors; anchored to all sides it would grow with each resize of Form3.Panel1.
        TabControl3.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        If Form5_tile_picture Is Nothing Then
            Form3.BackgroundImageLayout = ImageLayout.None
        Else
            Form3.BackgroundImageLayout = ImageLayout.Tile
        End If
        Form3.BackgroundImage = Form5_tile_picture
        Form3.Show()
        ' Owned by Form3, the toolbar stays above it when Form5 brings Form3 to the front after opening a sheet.
        Form3.AddOwnedForm(Form5)
        Form5.Show()
    End Sub

End Class
