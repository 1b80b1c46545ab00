Partial Class Form5
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form5))
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.SheetMusicLibraryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackgroundAudioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VideoPlayerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton17 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.SelectDisplayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SinglePageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SingleTabsModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoScrollToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DoublePageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DoubleTabsModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FadingStyleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BookStyleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PageChangeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MouseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutomaticToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewPagePointerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.LoadInSequenceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScreenOptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrologueScreenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackgroundTileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PianoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PianoCheloToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViolaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViolaLightToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GitarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GrayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraySmallToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RemoveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RemoveToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RemoveToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripButton19 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.ContextMenuStrip3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(990, 45)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        'RectangleShape1
        '
        Me.RectangleShape1.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.RectangleShape1.CornerRadius = 2
        Me.RectangleShape1.FillColor = System.Drawing.SystemColors.MenuHighlight
        Me.RectangleShape1.FillGradientColor = System.Drawing.SystemColors.MenuHighlight
        Me.RectangleShape1.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.ForwardDiagonal
        Me.RectangleShape1.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.RectangleShape1.Location = New System.Drawing.Point(0, 0)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.SelectionColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.RectangleShape1.Size = New System.Drawing.Size(988, 43)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStrip1.CanOverflow = False
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton3, Me.ToolStripButton18, Me.ToolStripButton6, Me.ToolStripButton7, Me.ToolStripButton2, Me.ToolStripLabel1, Me.ToolStripButton8, Me.ToolStripLabel2, Me.ToolStripButton9, Me.ToolStripButton4, Me.ToolStripButton10, Me.ToolStripButton5, Me.ToolStripButton16, Me.ToolStripLabel3, Me.ToolStripButton17, Me.ToolStripDropDownButton1, Me.ToolStripButton19, Me.ToolStripButton12, Me.ToolStripButton13, Me.ToolStripButton14, Me.ToolStripButton15, Me.ToolStripButton11})
        Me.ToolStrip1.Location = New System.Drawing.Point(2, 2)
        Me.ToolStrip1.MinimumSize = New System.Drawing.Size(0, 1)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(985, 32)
        Me.ToolStrip1.TabIndex = 1
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.AutoSize = False
        Me.ToolStripButton1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton1.ForeColor = System.Drawing.SystemColors.Window
        Me.ToolStripButton1.Image = My.Resources.Resources.back_icon
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(33, 31)
        Me.ToolStripButton1.Text = "Return"
        Me.ToolStripButton1.ToolTipText = "Return Home"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.AutoSize = False
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SheetMusicLibraryToolStripMenuItem, Me.BackgroundAudioToolStripMenuItem, Me.VideoPlayerToolStripMenuItem})
        Me.ToolStripButton3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton3.ForeColor = System.Drawing.SystemColors.Window
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(58, 31)
        Me.ToolStripButton3.Text = "  Select"
        Me.ToolStripButton3.ToolTipText = "Select Work"
        '
        'SheetMusicLibraryToolStripMenuItem
        '
        Me.SheetMusicLibraryToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SheetMusicLibraryToolStripMenuItem.Image = My.Resources.Resources.FolderSMusic_icon
        Me.SheetMusicLibraryToolStripMenuItem.Name = "SheetMusicLibraryToolStripMenuItem"
        Me.SheetMusicLibraryToolStripMenuItem.Size = New System.Drawing.Size(177, 26)
        Me.SheetMusicLibraryToolStripMenuItem.Text = "Sheet Music"
        Me.SheetMusicLibraryToolStripMenuItem.ToolTipText = "Click to Open Library"
        '
        'BackgroundAudioToolStripMenuItem
        '
        Me.BackgroundAudioToolStripMenuItem.Enabled = False
        Me.BackgroundAudioToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BackgroundAudioToolStripMenuItem.Image = My.Resources.Resources.Disc_icon
        Me.BackgroundAudioToolStripMenuItem.Name = "BackgroundAudioToolStripMenuItem"
        Me.BackgroundAudioToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.BackgroundAudioToolStripMenuItem.Text = "Background Music"
        Me.BackgroundAudioToolStripMenuItem.ToolTipText = "Click to Open Library"
        '
        'VideoPlayerToolStripMenuItem
        '
        Me.VideoPlayerToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VideoPlayerToolStripMenuItem.Image = My.Resources.Resources.Video_Res_icon
        Me.VideoPlayerToolStripMenuItem.Name = "VideoPlayerToolStripMenuItem"
        Me.VideoPlayerToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.VideoPlayerToolStripMenuItem.Text = "Videos"
        Me.VideoPlayerToolStripMenuItem.ToolTipText = "Click to Open Library"
        '
        'ToolStripButton18
        '
        Me.ToolStripButton18.AutoSize = False
        Me.ToolStripButton18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton18.Enabled = False
        Me.ToolStripButton18.Image = CType(resources.GetObject("ToolStripButton18.Image"), System.Drawing.Image)
        Me.ToolStripButton18.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton18.Name = "ToolStripButton18"
        Me.ToolStripButton18.Size = New System.Drawing.Size(31, 31)
        Me.ToolStripButton18.ToolTipText = "Open Next from List"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.AutoSize = False
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Enabled = False
        Me.ToolStripButton6.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.ToolStripButton6.Image = My.Resources.Resources.Play_icon
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Margin = New System.Windows.Forms.Padding(0)
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(33, 31)
        Me.ToolStripButton6.ToolTipText = "Play Backgraund Music"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.AutoSize = False
        Me.ToolStripButton7.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Enabled = False
        Me.ToolStripButton7.Image = My.Resources.Resources.Stop_icon
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(33, 31)
        Me.ToolStripButton7.ToolTipText = "Stop Backgraund Music"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.AutoSize = False
        Me.ToolStripButton2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripButton2.ForeColor = System.Drawing.Color.DarkGray
        Me.ToolStripButton2.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(80, 29)
        Me.ToolStripButton2.Text = "Idel"
        Me.ToolStripButton2.ToolTipText = "Current Media"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.AutoSize = False
        Me.ToolStripLabel1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripLabel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel1.ForeColor = System.Drawing.Color.DarkGray
        Me.ToolStripLabel1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(40, 29)
        Me.ToolStripLabel1.Text = "00:00"
        Me.ToolStripLabel1.ToolTipText = "Current Position"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.AutoSize = False
        Me.ToolStripButton8.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = My.Resources.Resources.Volume_up_Res_Icon
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Bisque
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(33, 31)
        Me.ToolStripButton8.Text = "ToolStripButton8"
        Me.ToolStripButton8.ToolTipText = "Volume Up"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.AutoSize = False
        Me.ToolStripLabel2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripLabel2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel2.ForeColor = System.Drawing.SystemColors.Window
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(52, 29)
        Me.ToolStripLabel2.Text = "50%"
        Me.ToolStripLabel2.ToolTipText = "Current Volume Level"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.AutoSize = False
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = My.Resources.Resources.Volume_down_Res_Icon
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(33, 31)
        Me.ToolStripButton9.Text = "ToolStripButton9"
        Me.ToolStripButton9.ToolTipText = "Volume Down"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Enabled = False
        Me.ToolStripButton4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton4.ForeColor = System.Drawing.SystemColors.Window
        Me.ToolStripButton4.Image = My.Resources.Resources.PagePrevious_icon
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(79, 31)
        Me.ToolStripButton4.Text = "Previous"
        Me.ToolStripButton4.ToolTipText = "Previous Page"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.AutoSize = False
        Me.ToolStripButton10.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.ToolStripButton10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton10.Font = New System.Drawing.Font("Lucida Fax", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton10.ForeColor = System.Drawing.Color.OrangeRed
        Me.ToolStripButton10.Image = My.Resources.Resources.Mouse_icon
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(33, 31)
        Me.ToolStripButton10.Text = "M"
        Me.ToolStripButton10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton10.ToolTipText = "Page Turning Option"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Enabled = False
        Me.ToolStripButton5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton5.ForeColor = System.Drawing.SystemColors.Window
        Me.ToolStripButton5.Image = My.Resources.Resources.PageNext_icon
        Me.ToolStripButton5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Orchid
        Me.ToolStripButton5.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(74, 31)
        Me.ToolStripButton5.Text = "   Next  "
        Me.ToolStripButton5.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolStripButton5.ToolTipText = "Next Page "
        '
        'ToolStripButton16
        '
        Me.ToolStripButton16.AutoSize = False
        Me.ToolStripButton16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton16.Image = My.Resources.Resources.Zoom_in_icon
        Me.ToolStripButton16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton16.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.ToolStripButton16.Name = "ToolStripButton16"
        Me.ToolStripButton16.Size = New System.Drawing.Size(30, 31)
        Me.ToolStripButton16.Text = "ToolStripButton16"
        Me.ToolStripButton16.ToolTipText = "Zoom-in"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.AutoSize = False
        Me.ToolStripLabel3.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripLabel3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel3.ForeColor = System.Drawing.Color.White
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(35, 31)
        Me.ToolStripLabel3.Text = "100%"
        '
        'ToolStripButton17
        '
        Me.ToolStripButton17.AutoSize = False
        Me.ToolStripButton17.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton17.Image = My.Resources.Resources.Zoom_out_icon
        Me.ToolStripButton17.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton17.Name = "ToolStripButton17"
        Me.ToolStripButton17.Size = New System.Drawing.Size(30, 31)
        Me.ToolStripButton17.Text = "ToolStripButton17"
        Me.ToolStripButton17.ToolTipText = "Zoom-out"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectDisplayToolStripMenuItem, Me.PageChangeToolStripMenuItem, Me.ViewPagePointerToolStripMenuItem, Me.ToolStripSeparator5, Me.LoadInSequenceToolStripMenuItem, Me.ScreenOptionsToolStripMenuItem})
        Me.ToolStripDropDownButton1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripDropDownButton1.ForeColor = System.Drawing.SystemColors.Window
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(66, 31)
        Me.ToolStripDropDownButton1.Text = "Settings"
        Me.ToolStripDropDownButton1.ToolTipText = "Display Settings"
        '
        'SelectDisplayToolStripMenuItem
        '
        Me.SelectDisplayToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SinglePageToolStripMenuItem, Me.DoublePageToolStripMenuItem})
        Me.SelectDisplayToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectDisplayToolStripMenuItem.Name = "SelectDisplayToolStripMenuItem"
        Me.SelectDisplayToolStripMenuItem.Size = New System.Drawing.Size(193, 26)
        Me.SelectDisplayToolStripMenuItem.Text = "Page Display Options"
        '
        'SinglePageToolStripMenuItem
        '
        Me.SinglePageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SingleTabsModeToolStripMenuItem, Me.AutoScrollToolStripMenuItem})
        Me.SinglePageToolStripMenuItem.Name = "SinglePageToolStripMenuItem"
        Me.SinglePageToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.SinglePageToolStripMenuItem.Text = "Single Page"
        '
        'SingleTabsModeToolStripMenuItem
        '
        Me.SingleTabsModeToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.SingleTabsModeToolStripMenuItem.Checked = True
        Me.SingleTabsModeToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SingleTabsModeToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.SingleTabsModeToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.SingleTabsModeToolStripMenuItem.Image = CType(resources.GetObject("SingleTabsModeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SingleTabsModeToolStripMenuItem.Name = "SingleTabsModeToolStripMenuItem"
        Me.SingleTabsModeToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.SingleTabsModeToolStripMenuItem.Text = "Tabs ..."
        '
        'AutoScrollToolStripMenuItem
        '
        Me.AutoScrollToolStripMenuItem.Image = CType(resources.GetObject("AutoScrollToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AutoScrollToolStripMenuItem.Name = "AutoScrollToolStripMenuItem"
        Me.AutoScrollToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.AutoScrollToolStripMenuItem.Text = "Scroll ..."
        '
        'DoublePageToolStripMenuItem
        '
        Me.DoublePageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DoubleTabsModeToolStripMenuItem, Me.FadingStyleToolStripMenuItem, Me.BookStyleToolStripMenuItem})
        Me.DoublePageToolStripMenuItem.Name = "DoublePageToolStripMenuItem"
        Me.DoublePageToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.DoublePageToolStripMenuItem.Text = "Double Page"
        '
        'DoubleTabsModeToolStripMenuItem
        '
        Me.DoubleTabsModeToolStripMenuItem.Image = CType(resources.GetObject("DoubleTabsModeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DoubleTabsModeToolStripMenuItem.Name = "DoubleTabsModeToolStripMenuItem"
        Me.DoubleTabsModeToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.DoubleTabsModeToolStripMenuItem.Text = "Tabs ..."
        '
        'FadingStyleToolStripMenuItem
        '
        Me.FadingStyleToolStripMenuItem.Image = CType(resources.GetObject("FadingStyleToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FadingStyleToolStripMenuItem.Name = "FadingStyleToolStripMenuItem"
        Me.FadingStyleToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.FadingStyleToolStripMenuItem.Text = "Fading ..."
        '
        'BookStyleToolStripMenuItem
        '
        Me.BookStyleToolStripMenuItem.Image = CType(resources.GetObject("BookStyleToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BookStyleToolStripMenuItem.Name = "BookStyleToolStripMenuItem"
        Me.BookStyleToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.BookStyleToolStripMenuItem.Text = "Book ..."
        '
        'PageChangeToolStripMenuItem
        '
        Me.PageChangeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MouseToolStripMenuItem, Me.UserToolStripMenuItem, Me.AutomaticToolStripMenuItem})
        Me.PageChangeToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PageChangeToolStripMenuItem.Name = "PageChangeToolStripMenuItem"
        Me.PageChangeToolStripMenuItem.Size = New System.Drawing.Size(193, 26)
        Me.PageChangeToolStripMenuItem.Text = "Page Change Options"
        '
        'MouseToolStripMenuItem
        '
        Me.MouseToolStripMenuItem.Checked = True
        Me.MouseToolStripMenuItem.CheckOnClick = True
        Me.MouseToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MouseToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MouseToolStripMenuItem.Image = CType(resources.GetObject("MouseToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MouseToolStripMenuItem.Name = "MouseToolStripMenuItem"
        Me.MouseToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.MouseToolStripMenuItem.Text = "Mouse..."
        '
        'UserToolStripMenuItem
        '
        Me.UserToolStripMenuItem.Image = CType(resources.GetObject("UserToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UserToolStripMenuItem.Name = "UserToolStripMenuItem"
        Me.UserToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.UserToolStripMenuItem.Text = "User..."
        '
        'AutomaticToolStripMenuItem
        '
        Me.AutomaticToolStripMenuItem.CheckOnClick = True
        Me.AutomaticToolStripMenuItem.Image = CType(resources.GetObject("AutomaticToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AutomaticToolStripMenuItem.Name = "AutomaticToolStripMenuItem"
        Me.AutomaticToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.AutomaticToolStripMenuItem.Text = "Autochange..."
        '
        'ViewPagePointerToolStripMenuItem
        '
        Me.ViewPagePointerToolStripMenuItem.CheckOnClick = True
        Me.ViewPagePointerToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ViewPagePointerToolStripMenuItem.Image = My.Resources.Resources.PagePointer
        Me.ViewPagePointerToolStripMenuItem.Name = "ViewPagePointerToolStripMenuItem"
        Me.ViewPagePointerToolStripMenuItem.Size = New System.Drawing.Size(193, 26)
        Me.ViewPagePointerToolStripMenuItem.Text = "Show Page Pointer..."
        Me.ViewPagePointerToolStripMenuItem.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(190, 6)
        '
        'LoadInSequenceToolStripMenuItem
        '
        Me.LoadInSequenceToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoadInSequenceToolStripMenuItem.Name = "LoadInSequenceToolStripMenuItem"
        Me.LoadInSequenceToolStripMenuItem.Size = New System.Drawing.Size(193, 26)
        Me.LoadInSequenceToolStripMenuItem.Text = "Open from List...."
        '
        'ScreenOptionsToolStripMenuItem
        '
        Me.ScreenOptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrologueScreenToolStripMenuItem, Me.BackgroundTileToolStripMenuItem})
        Me.ScreenOptionsToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScreenOptionsToolStripMenuItem.Name = "ScreenOptionsToolStripMenuItem"
        Me.ScreenOptionsToolStripMenuItem.Size = New System.Drawing.Size(193, 26)
        Me.ScreenOptionsToolStripMenuItem.Text = "Screen Options"
        '
        'PrologueScreenToolStripMenuItem
        '
        Me.PrologueScreenToolStripMenuItem.Name = "PrologueScreenToolStripMenuItem"
        Me.PrologueScreenToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.PrologueScreenToolStripMenuItem.Text = "Prologue Screen..."
        '
        'BackgroundTileToolStripMenuItem
        '
        Me.BackgroundTileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.PianoToolStripMenuItem, Me.PianoCheloToolStripMenuItem, Me.ViolaToolStripMenuItem, Me.ViolaLightToolStripMenuItem, Me.GitarToolStripMenuItem, Me.GrayToolStripMenuItem, Me.GraySmallToolStripMenuItem})
        Me.BackgroundTileToolStripMenuItem.Name = "BackgroundTileToolStripMenuItem"
        Me.BackgroundTileToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.BackgroundTileToolStripMenuItem.Text = "Backgraund Tile..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = My.Resources.Resources.Redo_icon
        Me.ToolStripMenuItem1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(191, 56)
        Me.ToolStripMenuItem1.Text = "Restore Original"
        '
        'PianoToolStripMenuItem
        '
        Me.PianoToolStripMenuItem.Image = My.Resources.Resources.Tile_Piano
        Me.PianoToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PianoToolStripMenuItem.Name = "PianoToolStripMenuItem"
        Me.PianoToolStripMenuItem.Size = New System.Drawing.Size(191, 56)
        Me.PianoToolStripMenuItem.Text = "Piano"
        '
        'PianoCheloToolStripMenuItem
        '
        Me.PianoCheloToolStripMenuItem.Image = My.Resources.Resources.Tile_PianoChelo
        Me.PianoCheloToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PianoCheloToolStripMenuItem.Name = "PianoCheloToolStripMenuItem"
        Me.PianoCheloToolStripMenuItem.Size = New System.Drawing.Size(191, 56)
        Me.PianoCheloToolStripMenuItem.Text = "Piano-Chelo"
        '
        'ViolaToolStripMenuItem
        '
        Me.ViolaToolStripMenuItem.Image = My.Resources.Resources.Tile_Vilola
        Me.ViolaToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ViolaToolStripMenuItem.Name = "ViolaToolStripMenuItem"
        Me.ViolaToolStripMenuItem.Size = New System.Drawing.Size(191, 56)
        Me.ViolaToolStripMenuItem.Text = "Viola"
        '
        'ViolaLightToolStripMenuItem
        '
        Me.ViolaLightToolStripMenuItem.Image = My.Resources.Resources.Tile_ViolaSmall
        Me.ViolaLightToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ViolaLightToolStripMenuItem.Name = "ViolaLightToolStripMenuItem"
        Me.ViolaLightToolStripMenuItem.Size = New System.Drawing.Size(191, 56)
        Me.ViolaLightToolStripMenuItem.Text = "Viola-Light"
        '
        'GitarToolStripMenuItem
        '
        Me.GitarToolStripMenuItem.Image = My.Resources.Resources.Tile_Guitar
        Me.GitarToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.GitarToolStripMenuItem.Name = "GitarToolStripMenuItem"
        Me.GitarToolStripMenuItem.Size = New System.Drawing.Size(191, 56)
        Me.GitarToolStripMenuItem.Text = "Gitar"
        '
        'GrayToolStripMenuItem
        '
        Me.GrayToolStripMenuItem.Image = My.Resources.Resources.Tile_Gray
        Me.GrayToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.GrayToolStripMenuItem.Name = "GrayToolStripMenuItem"
        Me.GrayToolStripMenuItem.Size = New System.Drawing.Size(191, 56)
        Me.GrayToolStripMenuItem.Text = "Gray Large"
        '
        'GraySmallToolStripMenuItem
        '
        Me.GraySmallToolStripMenuItem.Image = My.Resources.Resources.Tile_GraySmall
        Me.GraySmallToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.GraySmallToolStripMenuItem.Name = "GraySmallToolStripMenuItem"
        Me.GraySmallToolStripMenuItem.Size = New System.Drawing.Size(191, 56)
        Me.GraySmallToolStripMenuItem.Text = "Gray-Small"
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.AutoSize = False
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton12.Image = My.Resources.Resources.PagePointer
        Me.ToolStripButton12.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(30, 31)
        Me.ToolStripButton12.Text = "ToolStripButton12"
        Me.ToolStripButton12.ToolTipText = "Show Page Pointer"
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.AutoSize = False
        Me.ToolStripButton13.AutoToolTip = False
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton13.Image = My.Resources.Resources.Metronome_icon
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(30, 31)
        Me.ToolStripButton13.Text = "Metronome"
        Me.ToolStripButton13.ToolTipText = "Virtual Metronome "
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.AutoSize = False
        Me.ToolStripButton14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton14.Image = My.Resources.Resources.Schedule_Res_Icon
        Me.ToolStripButton14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(30, 31)
        Me.ToolStripButton14.Text = "ToolStripButton14"
        Me.ToolStripButton14.ToolTipText = "Date/Time Schedules"
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.AutoSize = False
        Me.ToolStripButton15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton15.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton15.Image = My.Resources.Resources.GlobeBrowser_icon
        Me.ToolStripButton15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton15.Margin = New System.Windows.Forms.Padding(2, 1, 0, 2)
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Size = New System.Drawing.Size(60, 31)
        Me.ToolStripButton15.Text = "Web "
        Me.ToolStripButton15.ToolTipText = "Web Browser"
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.AutoSize = False
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.Image = My.Resources.Resources.Error_icon
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(30, 31)
        Me.ToolStripButton11.Text = "ToolStripButton11"
        Me.ToolStripButton11.ToolTipText = "Close Application"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Lavender
        Me.Label1.Location = New System.Drawing.Point(130, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(180, 3)
        Me.Label1.TabIndex = 2
        Me.Label1.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.Label2.Location = New System.Drawing.Point(2, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(985, 10)
        Me.Label2.TabIndex = 3
        '
        'Timer1
        '
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label10.Location = New System.Drawing.Point(345, 33)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(4, 4)
        Me.Label10.TabIndex = 4
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Window
        Me.Label20.Location = New System.Drawing.Point(350, 33)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(4, 4)
        Me.Label20.TabIndex = 5
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.Window
        Me.Label30.Location = New System.Drawing.Point(355, 33)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(4, 4)
        Me.Label30.TabIndex = 6
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.SystemColors.Window
        Me.Label40.Location = New System.Drawing.Point(360, 33)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(4, 4)
        Me.Label40.TabIndex = 7
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.SystemColors.Window
        Me.Label50.Location = New System.Drawing.Point(365, 33)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(4, 4)
        Me.Label50.TabIndex = 8
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.SystemColors.Window
        Me.Label60.Location = New System.Drawing.Point(370, 33)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(4, 4)
        Me.Label60.TabIndex = 9
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.SystemColors.Window
        Me.Label70.Location = New System.Drawing.Point(375, 33)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(4, 4)
        Me.Label70.TabIndex = 10
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.SystemColors.Window
        Me.Label80.Location = New System.Drawing.Point(380, 33)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(4, 4)
        Me.Label80.TabIndex = 11
        '
        'Label90
        '
        Me.Label90.BackColor = System.Drawing.SystemColors.Window
        Me.Label90.Location = New System.Drawing.Point(385, 33)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(4, 4)
        Me.Label90.TabIndex = 12
        '
        'Label100
        '
        Me.Label100.BackColor = System.Drawing.SystemColors.Window
        Me.Label100.Location = New System.Drawing.Point(390, 33)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(4, 4)
        Me.Label100.TabIndex = 13
        '
        'Timer2
        '
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.Window
        Me.Label3.Location = New System.Drawing.Point(192, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 29)
        Me.Label3.TabIndex = 14
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RemoveToolStripMenuItem, Me.SaveToolStripMenuItem, Me.ToolStripSeparator1, Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.ToolStripSeparator2})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(127, 126)
        '
        'RemoveToolStripMenuItem
        '
        Me.RemoveToolStripMenuItem.Name = "RemoveToolStripMenuItem"
        Me.RemoveToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.RemoveToolStripMenuItem.Text = "Remove..."
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Image = CType(resources.GetObject("SaveToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.SaveToolStripMenuItem.Text = "Save..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(123, 6)
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Enabled = False
        Me.CutToolStripMenuItem.Image = CType(resources.GetObject("CutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.CutToolStripMenuItem.Text = "Cut..."
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Enabled = False
        Me.CopyToolStripMenuItem.Image = CType(resources.GetObject("CopyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.CopyToolStripMenuItem.Text = "Copy..."
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Enabled = False
        Me.PasteToolStripMenuItem.Image = CType(resources.GetObject("PasteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.PasteToolStripMenuItem.Text = "Paste..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(123, 6)
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RemoveToolStripMenuItem1, Me.SaveToolStripMenuItem1, Me.ToolStripSeparator3, Me.CutToolStripMenuItem1, Me.CopyToolStripMenuItem1, Me.PasteToolStripMenuItem1})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(127, 120)
        '
        'RemoveToolStripMenuItem1
        '
        Me.RemoveToolStripMenuItem1.Name = "RemoveToolStripMenuItem1"
        Me.RemoveToolStripMenuItem1.Size = New System.Drawing.Size(126, 22)
        Me.RemoveToolStripMenuItem1.Text = "Remove..."
        '
        'SaveToolStripMenuItem1
        '
        Me.SaveToolStripMenuItem1.Image = CType(resources.GetObject("SaveToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.SaveToolStripMenuItem1.Name = "SaveToolStripMenuItem1"
        Me.SaveToolStripMenuItem1.Size = New System.Drawing.Size(126, 22)
        Me.SaveToolStripMenuItem1.Text = "Save..."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(123, 6)
        '
        'CutToolStripMenuItem1
        '
        Me.CutToolStripMenuItem1.Enabled = False
        Me.CutToolStripMenuItem1.Image = CType(resources.GetObject("CutToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.CutToolStripMenuItem1.Name = "CutToolStripMenuItem1"
        Me.CutToolStripMenuItem1.Size = New System.Drawing.Size(126, 22)
        Me.CutToolStripMenuItem1.Text = "Cut..."
        '
        'CopyToolStripMenuItem1
        '
        Me.CopyToolStripMenuItem1.Enabled = False
        Me.CopyToolStripMenuItem1.Image = CType(resources.GetObject("CopyToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.CopyToolStripMenuItem1.Name = "CopyToolStripMenuItem1"
        Me.CopyToolStripMenuItem1.Size = New System.Drawing.Size(126, 22)
        Me.CopyToolStripMenuItem1.Text = "Copy..."
        '
        'PasteToolStripMenuItem1
        '
        Me.PasteToolStripMenuItem1.Enabled = False
        Me.PasteToolStripMenuItem1.Image = CType(resources.GetObject("PasteToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.PasteToolStripMenuItem1.Name = "PasteToolStripMenuItem1"
        Me.PasteToolStripMenuItem1.Size = New System.Drawing.Size(126, 22)
        Me.PasteToolStripMenuItem1.Text = "Paste..."
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RemoveToolStripMenuItem2, Me.SaveToolStripMenuItem2, Me.ToolStripSeparator4, Me.CutToolStripMenuItem2, Me.CopyToolStripMenuItem2, Me.PasteToolStripMenuItem2})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip3"
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(127, 120)
        '
        'RemoveToolStripMenuItem2
        '
        Me.RemoveToolStripMenuItem2.Name = "RemoveToolStripMenuItem2"
        Me.RemoveToolStripMenuItem2.Size = New System.Drawing.Size(126, 22)
        Me.RemoveToolStripMenuItem2.Text = "Remove..."
        '
        'SaveToolStripMenuItem2
        '
        Me.SaveToolStripMenuItem2.Image = CType(resources.GetObject("SaveToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.SaveToolStripMenuItem2.Name = "SaveToolStripMenuItem2"
        Me.SaveToolStripMenuItem2.Size = New System.Drawing.Size(126, 22)
        Me.SaveToolStripMenuItem2.Text = "Save..."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(123, 6)
        '
        'CutToolStripMenuItem2
        '
        Me.CutToolStripMenuItem2.Enabled = False
        Me.CutToolStripMenuItem2.Image = CType(resources.GetObject("CutToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.CutToolStripMenuItem2.Name = "CutToolStripMenuItem2"
        Me.CutToolStripMenuItem2.Size = New System.Drawing.Size(126, 22)
        Me.CutToolStripMenuItem2.Text = "Cut..."
        '
        'CopyToolStripMenuItem2
        '
        Me.CopyToolStripMenuItem2.Enabled = False
        Me.CopyToolStripMenuItem2.Image = CType(resources.GetObject("CopyToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.CopyToolStripMenuItem2.Name = "CopyToolStripMenuItem2"
        Me.CopyToolStripMenuItem2.Size = New System.Drawing.Size(126, 22)
        Me.CopyToolStripMenuItem2.Text = "Copy..."
        '
        'PasteToolStripMenuItem2
        '
        Me.PasteToolStripMenuItem2.Enabled = False
        Me.PasteToolStripMenuItem2.Image = CType(resources.GetObject("PasteToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.PasteToolStripMenuItem2.Name = "PasteToolStripMenuItem2"
        Me.PasteToolStripMenuItem2.Size = New System.Drawing.Size(126, 22)
        Me.PasteToolStripMenuItem2.Text = "Paste..."
        '
        'Timer3
        '
        '
        'Timer4
        '
        '
        'ToolStripButton19
        '
        Me.ToolStripButton19.AutoSize = False
        Me.ToolStripButton19.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton19.Image = My.Resources.Resources.Audacity_icon
        Me.ToolStripButton19.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton19.Name = "ToolStripButton19"
        Me.ToolStripButton19.Size = New System.Drawing.Size(30, 31)
        Me.ToolStripButton19.Text = "ToolStripButton19"
        '
        'Form5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(990, 45)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label100)
        Me.Controls.Add(Me.Label90)
        Me.Controls.Add(Me.Label80)
        Me.Controls.Add(Me.Label70)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(40, 20)
        Me.MinimumSize = New System.Drawing.Size(140, 22)
        Me.Name = "Form5"
        Me.Opacity = 0.95
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TopMost = True
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ContextMenuStrip3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
