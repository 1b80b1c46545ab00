<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form4
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form4))
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.PageDisplayOptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SingleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SingleTabsToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoScrollToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DoublePageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DoubleTabsToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FadingToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BookToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PageChangeOptionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MouseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectStaffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LeftHandOnlyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RightHandOnlyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.IgnoreRepToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeginWithCountdownToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PositionMarkerWithSoundToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ViewPagePointerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonPrevious = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonNext = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(984, 45)
        Me.ShapeContainer1.TabIndex = 1
        Me.ShapeContainer1.TabStop = False
        '
        'RectangleShape1
        '
        Me.RectangleShape1.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.RectangleShape1.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.RectangleShape1.CornerRadius = 2
        Me.RectangleShape1.FillColor = System.Drawing.SystemColors.MenuHighlight
        Me.RectangleShape1.FillGradientColor = System.Drawing.SystemColors.MenuHighlight
        Me.RectangleShape1.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Vertical
        Me.RectangleShape1.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.RectangleShape1.Location = New System.Drawing.Point(0, 0)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.SelectionColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.RectangleShape1.Size = New System.Drawing.Size(982, 44)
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
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripDropDownButton1, Me.ToolStripSeparator7, Me.ToolStripButton11, Me.ToolStripLabel2, Me.ToolStripButton12, Me.ToolStripSeparator4, Me.ToolStripButton5, Me.ToolStripLabel1, Me.ToolStripButton7, Me.ToolStripSeparator1, Me.ToolStripButtonPrevious, Me.ToolStripButton4, Me.ToolStripButtonNext, Me.ToolStripSeparator3, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripButton14, Me.ToolStripButton9, Me.ToolStripSeparator2, Me.ToolStripButton8, Me.ToolStripButton10, Me.ToolStripButton13, Me.ToolStripButton6})
        Me.ToolStrip1.Location = New System.Drawing.Point(2, 2)
        Me.ToolStrip1.MinimumSize = New System.Drawing.Size(0, 1)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(979, 41)
        Me.ToolStrip1.TabIndex = 2
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.AutoSize = False
        Me.ToolStripButton1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton1.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton1.Image = My.Resources.Resources.back_icon
        Me.ToolStripButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Margin = New System.Windows.Forms.Padding(3, 0, 0, 2)
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(70, 30)
        Me.ToolStripButton1.Text = "Return"
        Me.ToolStripButton1.ToolTipText = "Restore to Previous"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.AutoSize = False
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PageDisplayOptionsToolStripMenuItem, Me.PageChangeOptionToolStripMenuItem, Me.SelectStaffToolStripMenuItem, Me.ToolStripSeparator5, Me.IgnoreRepToolStripMenuItem, Me.BeginWithCountdownToolStripMenuItem, Me.PositionMarkerWithSoundToolStripMenuItem, Me.ToolStripSeparator6, Me.ViewPagePointerToolStripMenuItem})
        Me.ToolStripDropDownButton1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripDropDownButton1.ForeColor = System.Drawing.Color.White
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Margin = New System.Windows.Forms.Padding(1, 1, 0, 2)
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(63, 30)
        Me.ToolStripDropDownButton1.Text = "Settings"
        '
        'PageDisplayOptionsToolStripMenuItem
        '
        Me.PageDisplayOptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SingleToolStripMenuItem, Me.DoublePageToolStripMenuItem})
        Me.PageDisplayOptionsToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PageDisplayOptionsToolStripMenuItem.Name = "PageDisplayOptionsToolStripMenuItem"
        Me.PageDisplayOptionsToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.PageDisplayOptionsToolStripMenuItem.Text = "Page Display Options"
        '
        'SingleToolStripMenuItem
        '
        Me.SingleToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SingleTabsToolStripMenuItem4, Me.AutoScrollToolStripMenuItem4})
        Me.SingleToolStripMenuItem.Name = "SingleToolStripMenuItem"
        Me.SingleToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.SingleToolStripMenuItem.Text = "Single Page"
        '
        'SingleTabsToolStripMenuItem4
        '
        Me.SingleTabsToolStripMenuItem4.Checked = True
        Me.SingleTabsToolStripMenuItem4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SingleTabsToolStripMenuItem4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.SingleTabsToolStripMenuItem4.Image = My.Resources.Resources.Tabs
        Me.SingleTabsToolStripMenuItem4.Name = "SingleTabsToolStripMenuItem4"
        Me.SingleTabsToolStripMenuItem4.Size = New System.Drawing.Size(112, 22)
        Me.SingleTabsToolStripMenuItem4.Text = "Tabs..."
        '
        'AutoScrollToolStripMenuItem4
        '
        Me.AutoScrollToolStripMenuItem4.Image = My.Resources.Resources.Scroll
        Me.AutoScrollToolStripMenuItem4.Name = "AutoScrollToolStripMenuItem4"
        Me.AutoScrollToolStripMenuItem4.Size = New System.Drawing.Size(112, 22)
        Me.AutoScrollToolStripMenuItem4.Text = "Scroll..."
        '
        'DoublePageToolStripMenuItem
        '
        Me.DoublePageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DoubleTabsToolStripMenuItem4, Me.FadingToolStripMenuItem4, Me.BookToolStripMenuItem4})
        Me.DoublePageToolStripMenuItem.Name = "DoublePageToolStripMenuItem"
        Me.DoublePageToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.DoublePageToolStripMenuItem.Text = "Double Page"
        '
        'DoubleTabsToolStripMenuItem4
        '
        Me.DoubleTabsToolStripMenuItem4.Image = My.Resources.Resources.Tabs
        Me.DoubleTabsToolStripMenuItem4.Name = "DoubleTabsToolStripMenuItem4"
        Me.DoubleTabsToolStripMenuItem4.Size = New System.Drawing.Size(119, 22)
        Me.DoubleTabsToolStripMenuItem4.Text = "Tabs..."
        '
        'FadingToolStripMenuItem4
        '
        Me.FadingToolStripMenuItem4.Image = CType(resources.GetObject("FadingToolStripMenuItem4.Image"), System.Drawing.Image)
        Me.FadingToolStripMenuItem4.Name = "FadingToolStripMenuItem4"
        Me.FadingToolStripMenuItem4.Size = New System.Drawing.Size(119, 22)
        Me.FadingToolStripMenuItem4.Text = "Fading..."
        '
        'BookToolStripMenuItem4
        '
        Me.BookToolStripMenuItem4.Image = My.Resources.Resources.Book_open_icon
        Me.BookToolStripMenuItem4.Name = "BookToolStripMenuItem4"
        Me.BookToolStripMenuItem4.Size = New System.Drawing.Size(119, 22)
        Me.BookToolStripMenuItem4.Text = "Book..."
        '
        'PageChangeOptionToolStripMenuItem
        '
        Me.PageChangeOptionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MouseToolStripMenuItem, Me.UserToolStripMenuItem, Me.AutoToolStripMenuItem})
        Me.PageChangeOptionToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PageChangeOptionToolStripMenuItem.Name = "PageChangeOptionToolStripMenuItem"
        Me.PageChangeOptionToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.PageChangeOptionToolStripMenuItem.Text = "Page Change Option"
        '
        'MouseToolStripMenuItem
        '
        Me.MouseToolStripMenuItem.Checked = True
        Me.MouseToolStripMenuItem.CheckOnClick = True
        Me.MouseToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MouseToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MouseToolStripMenuItem.Image = My.Resources.Resources.Mouse_icon
        Me.MouseToolStripMenuItem.Name = "MouseToolStripMenuItem"
        Me.MouseToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.MouseToolStripMenuItem.Text = "Mouse..."
        '
        'UserToolStripMenuItem
        '
        Me.UserToolStripMenuItem.Image = My.Resources.Resources.User_Musician_icon
        Me.UserToolStripMenuItem.Name = "UserToolStripMenuItem"
        Me.UserToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.UserToolStripMenuItem.Text = "User..."
        '
        'AutoToolStripMenuItem
        '
        Me.AutoToolStripMenuItem.Image = My.Resources.Resources.AutoMode_icon
        Me.AutoToolStripMenuItem.Name = "AutoToolStripMenuItem"
        Me.AutoToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.AutoToolStripMenuItem.Text = "Autochange..."
        '
        'SelectStaffToolStripMenuItem
        '
        Me.SelectStaffToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LeftHandOnlyToolStripMenuItem, Me.RightHandOnlyToolStripMenuItem})
        Me.SelectStaffToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectStaffToolStripMenuItem.Name = "SelectStaffToolStripMenuItem"
        Me.SelectStaffToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.SelectStaffToolStripMenuItem.Text = "Select Staff"
        '
        'LeftHandOnlyToolStripMenuItem
        '
        Me.LeftHandOnlyToolStripMenuItem.CheckOnClick = True
        Me.LeftHandOnlyToolStripMenuItem.Name = "LeftHandOnlyToolStripMenuItem"
        Me.LeftHandOnlyToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.LeftHandOnlyToolStripMenuItem.Text = "Left Hand Only..."
        '
        'RightHandOnlyToolStripMenuItem
        '
        Me.RightHandOnlyToolStripMenuItem.CheckOnClick = True
        Me.RightHandOnlyToolStripMenuItem.Name = "RightHandOnlyToolStripMenuItem"
        Me.RightHandOnlyToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.RightHandOnlyToolStripMenuItem.Text = "Right Hand Only..."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(226, 6)
        '
        'IgnoreRepToolStripMenuItem
        '
        Me.IgnoreRepToolStripMenuItem.CheckOnClick = True
        Me.IgnoreRepToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IgnoreRepToolStripMenuItem.Name = "IgnoreRepToolStripMenuItem"
        Me.IgnoreRepToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.IgnoreRepToolStripMenuItem.Text = "Ignore Repeats..."
        '
        'BeginWithCountdownToolStripMenuItem
        '
        Me.BeginWithCountdownToolStripMenuItem.Checked = True
        Me.BeginWithCountdownToolStripMenuItem.CheckOnClick = True
        Me.BeginWithCountdownToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.BeginWithCountdownToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BeginWithCountdownToolStripMenuItem.Name = "BeginWithCountdownToolStripMenuItem"
        Me.BeginWithCountdownToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.BeginWithCountdownToolStripMenuItem.Text = "Begin with Countdown..."
        '
        'PositionMarkerWithSoundToolStripMenuItem
        '
        Me.PositionMarkerWithSoundToolStripMenuItem.Checked = True
        Me.PositionMarkerWithSoundToolStripMenuItem.CheckOnClick = True
        Me.PositionMarkerWithSoundToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PositionMarkerWithSoundToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PositionMarkerWithSoundToolStripMenuItem.Name = "PositionMarkerWithSoundToolStripMenuItem"
        Me.PositionMarkerWithSoundToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.PositionMarkerWithSoundToolStripMenuItem.Text = "Position Marker with Sound..."
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(226, 6)
        '
        'ViewPagePointerToolStripMenuItem
        '
        Me.ViewPagePointerToolStripMenuItem.CheckOnClick = True
        Me.ViewPagePointerToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ViewPagePointerToolStripMenuItem.Image = My.Resources.Resources.PagePointer
        Me.ViewPagePointerToolStripMenuItem.Name = "ViewPagePointerToolStripMenuItem"
        Me.ViewPagePointerToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.ViewPagePointerToolStripMenuItem.Text = "Show Page Pointer ..."
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 41)
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.AutoSize = False
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.Image = My.Resources.Resources.Volume_up_Res_Icon
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Margin = New System.Windows.Forms.Padding(1, 1, 0, 2)
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(30, 30)
        Me.ToolStripButton11.Text = "ToolStripButton11"
        Me.ToolStripButton11.ToolTipText = "Volume Up"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.AutoSize = False
        Me.ToolStripLabel2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripLabel2.ForeColor = System.Drawing.Color.White
        Me.ToolStripLabel2.Margin = New System.Windows.Forms.Padding(1, 1, 0, 2)
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(50, 30)
        Me.ToolStripLabel2.Text = "100%"
        Me.ToolStripLabel2.ToolTipText = "Current Volume Level"
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.AutoSize = False
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton12.Image = My.Resources.Resources.Volume_down_Res_Icon
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Margin = New System.Windows.Forms.Padding(1, 1, 0, 2)
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(30, 30)
        Me.ToolStripButton12.Text = "ToolStripButton12"
        Me.ToolStripButton12.ToolTipText = "Volume Down"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 41)
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.AutoSize = False
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = My.Resources.Resources.Zoom_in_icon
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(30, 30)
        Me.ToolStripButton5.Text = "ToolStripButton5"
        Me.ToolStripButton5.ToolTipText = "Zoom-in"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.AutoSize = False
        Me.ToolStripLabel1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripLabel1.ForeColor = System.Drawing.Color.White
        Me.ToolStripLabel1.Margin = New System.Windows.Forms.Padding(5, 1, 5, 2)
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(35, 30)
        Me.ToolStripLabel1.Text = "100%"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.AutoSize = False
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = My.Resources.Resources.Zoom_out_icon
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(30, 30)
        Me.ToolStripButton7.Text = "ToolStripButton7"
        Me.ToolStripButton7.ToolTipText = "Zoom-out"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 41)
        '
        'ToolStripButtonPrevious
        '
        Me.ToolStripButtonPrevious.AutoSize = False
        Me.ToolStripButtonPrevious.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButtonPrevious.ForeColor = System.Drawing.Color.White
        Me.ToolStripButtonPrevious.Image = My.Resources.Resources.PagePrevious_icon
        Me.ToolStripButtonPrevious.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButtonPrevious.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonPrevious.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripButtonPrevious.Name = "ToolStripButtonPrevious"
        Me.ToolStripButtonPrevious.Size = New System.Drawing.Size(80, 30)
        Me.ToolStripButtonPrevious.Text = "Previous"
        Me.ToolStripButtonPrevious.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButtonPrevious.ToolTipText = "Previous Page"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.AutoSize = False
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = My.Resources.Resources.Mouse_icon
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Margin = New System.Windows.Forms.Padding(5, 0, 5, 2)
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(30, 30)
        Me.ToolStripButton4.Text = "M"
        Me.ToolStripButton4.ToolTipText = "Page Turning Option"
        '
        'ToolStripButtonNext
        '
        Me.ToolStripButtonNext.AutoSize = False
        Me.ToolStripButtonNext.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButtonNext.ForeColor = System.Drawing.Color.White
        Me.ToolStripButtonNext.Image = My.Resources.Resources.PageNext_icon
        Me.ToolStripButtonNext.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButtonNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonNext.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripButtonNext.Name = "ToolStripButtonNext"
        Me.ToolStripButtonNext.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStripButtonNext.Size = New System.Drawing.Size(80, 30)
        Me.ToolStripButtonNext.Text = "Next"
        Me.ToolStripButtonNext.ToolTipText = "Next Page"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 41)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.AutoSize = False
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Enabled = False
        Me.ToolStripButton2.Image = My.Resources.Resources.B_playB_icon
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(30, 30)
        Me.ToolStripButton2.Text = "Play"
        Me.ToolStripButton2.ToolTipText = "Start Position Marker"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.AutoSize = False
        Me.ToolStripButton3.Enabled = False
        Me.ToolStripButton3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton3.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton3.Image = My.Resources.Resources.B_pauseB_icon
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Margin = New System.Windows.Forms.Padding(1, 0, 1, 2)
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(114, 30)
        Me.ToolStripButton3.Text = "  Marker Idle "
        Me.ToolStripButton3.ToolTipText = "Pouse Position Marker "
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.AutoSize = False
        Me.ToolStripButton14.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton14.Image = My.Resources.Resources.Audacity_icon
        Me.ToolStripButton14.Margin = New System.Windows.Forms.Padding(1, 1, 0, 2)
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(30, 30)
        Me.ToolStripButton14.ToolTipText = "Audacity Sound Recorder"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.AutoSize = False
        Me.ToolStripButton9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton9.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton9.Image = My.Resources.Resources.Clepsydra_icon
        Me.ToolStripButton9.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Margin = New System.Windows.Forms.Padding(1, 1, 0, 2)
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(88, 31)
        Me.ToolStripButton9.Text = "  BPM        "
        Me.ToolStripButton9.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolStripButton9.ToolTipText = "Beets per Minutes "
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 41)
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.AutoSize = False
        Me.ToolStripButton8.AutoToolTip = False
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = My.Resources.Resources.Metronome_icon
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Margin = New System.Windows.Forms.Padding(1, 1, 0, 2)
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(30, 30)
        Me.ToolStripButton8.Text = "Metronome"
        Me.ToolStripButton8.ToolTipText = "Virtual Metronome"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.AutoSize = False
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton10.Image = My.Resources.Resources.Schedule_Res_Icon
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Margin = New System.Windows.Forms.Padding(1, 1, 0, 2)
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(30, 30)
        Me.ToolStripButton10.Text = "ToolStripButton10"
        Me.ToolStripButton10.ToolTipText = "Date/Time Schedule"
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.AutoSize = False
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton13.Image = My.Resources.Resources.PagePointer
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(30, 30)
        Me.ToolStripButton13.Text = "ToolStripButton13"
        Me.ToolStripButton13.ToolTipText = "Show Page Pointer"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.AutoSize = False
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = My.Resources.Resources.Error_icon
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Margin = New System.Windows.Forms.Padding(4, 0, 0, 2)
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(30, 30)
        Me.ToolStripButton6.Text = "ToolStripButton6"
        Me.ToolStripButton6.ToolTipText = "Close Application"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.MenuText
        Me.Label1.Location = New System.Drawing.Point(2, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(978, 2)
        Me.Label1.TabIndex = 3
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.NumericUpDown1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NumericUpDown1.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.5!, System.Drawing.FontStyle.Bold)
        Me.NumericUpDown1.ForeColor = System.Drawing.Color.White
        Me.NumericUpDown1.Location = New System.Drawing.Point(760, 10)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {208, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NumericUpDown1.Size = New System.Drawing.Size(66, 24)
        Me.NumericUpDown1.TabIndex = 4
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown1.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        Me.NumericUpDown1.Value = New Decimal(New Integer() {120, 0, 0, 0})
        Me.NumericUpDown1.Visible = False
        '
        'Form4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(984, 45)
        Me.ControlBox = False
        Me.Controls.Add(Me.NumericUpDown1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(40, 5)
        Me.MinimumSize = New System.Drawing.Size(140, 22)
        Me.Name = "Form4"
        Me.Opacity = 0.05R
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TopMost = True
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
