<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.DataGridView10 = New System.Windows.Forms.DataGridView
        Me.DataGridView11 = New System.Windows.Forms.DataGridView
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.TrackBar1 = New System.Windows.Forms.TrackBar
        Me.Label65 = New System.Windows.Forms.Label
        Me.TabControl3 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SinglePageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SingleTabsStyleToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AutoScrollToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.DoublePageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DoubleTabsStyleToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.BookStyleToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.FadingStyleToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MarkerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SoundToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Ticker321ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.SelectStaffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RightOnlyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LeftOnlyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RecorderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AudacitySoundRecorderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WindowsSoundRecorderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SignInToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ScheduleToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.PinNoteToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.FullScreenToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.WorkShopToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.MailToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.PrivateToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton17 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripButton24 = New System.Windows.Forms.ToolStripButton
        Me.TestPicture1 = New System.Windows.Forms.PictureBox
        Me.TestPicture2 = New System.Windows.Forms.PictureBox
        Me.TestPicture3 = New System.Windows.Forms.PictureBox
        Me.TestPicture4 = New System.Windows.Forms.PictureBox
        Me.TestPicture11 = New System.Windows.Forms.PictureBox
        Me.TestPicture22 = New System.Windows.Forms.PictureBox
        Me.TestPictureD = New System.Windows.Forms.PictureBox
        Me.TestPicture2D = New System.Windows.Forms.PictureBox
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Player = New AxWMPLib.AxWindowsMediaPlayer
        CType(Me.Player, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ViewToolStripMenuItem, Me.MarkerToolStripMenuItem, Me.RecorderToolStripMenuItem})
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Text = "&Open Sheet Music..."
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SinglePageToolStripMenuItem, Me.DoublePageToolStripMenuItem})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Text = "&View"
        '
        'SinglePageToolStripMenuItem
        '
        Me.SinglePageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SingleTabsStyleToolStripMenuItem1, Me.AutoScrollToolStripMenuItem1})
        Me.SinglePageToolStripMenuItem.Name = "SinglePageToolStripMenuItem"
        Me.SinglePageToolStripMenuItem.Text = "Single Page"
        '
        'SingleTabsStyleToolStripMenuItem1
        '
        Me.SingleTabsStyleToolStripMenuItem1.Name = "SingleTabsStyleToolStripMenuItem1"
        Me.SingleTabsStyleToolStripMenuItem1.Text = "Tabs"
        Me.SingleTabsStyleToolStripMenuItem1.CheckState = System.Windows.Forms.CheckState.Checked
        '
        'AutoScrollToolStripMenuItem1
        '
        Me.AutoScrollToolStripMenuItem1.Name = "AutoScrollToolStripMenuItem1"
        Me.AutoScrollToolStripMenuItem1.Text = "Scroll"
        '
        'DoublePageToolStripMenuItem
        '
        Me.DoublePageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DoubleTabsStyleToolStripMenuItem1, Me.BookStyleToolStripMenuItem1, Me.FadingStyleToolStripMenuItem1})
        Me.DoublePageToolStripMenuItem.Name = "DoublePageToolStripMenuItem"
        Me.DoublePageToolStripMenuItem.Text = "Double Page"
        '
        'DoubleTabsStyleToolStripMenuItem1
        '
        Me.DoubleTabsStyleToolStripMenuItem1.Name = "DoubleTabsStyleToolStripMenuItem1"
        Me.DoubleTabsStyleToolStripMenuItem1.Text = "Tabs"
        '
        'BookStyleToolStripMenuItem1
        '
        Me.BookStyleToolStripMenuItem1.Name = "BookStyleToolStripMenuItem1"
        Me.BookStyleToolStripMenuItem1.Text = "Book"
        '
        'FadingStyleToolStripMenuItem1
        '
        Me.FadingStyleToolStripMenuItem1.Name = "FadingStyleToolStripMenuItem1"
        Me.FadingStyleToolStripMenuItem1.Text = "Fading"
        '
        'MarkerToolStripMenuItem
        '
        Me.MarkerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SoundToolStripMenuItem, Me.Ticker321ToolStripMenuItem, Me.ToolStripMenuItem8, Me.SelectStaffToolStripMenuItem})
        Me.MarkerToolStripMenuItem.Name = "MarkerToolStripMenuItem"
        Me.MarkerToolStripMenuItem.Text = "&Marker"
        '
        'SoundToolStripMenuItem
        '
        Me.SoundToolStripMenuItem.CheckOnClick = True
        Me.SoundToolStripMenuItem.Name = "SoundToolStripMenuItem"
        Me.SoundToolStripMenuItem.Text = "Position Marker with Sound"
        '
        'Ticker321ToolStripMenuItem
        '
        Me.Ticker321ToolStripMenuItem.CheckOnClick = True
        Me.Ticker321ToolStripMenuItem.Name = "Ticker321ToolStripMenuItem"
        Me.Ticker321ToolStripMenuItem.Text = "Begin with Countdown"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.CheckOnClick = True
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Text = "Ignore Repeats"
        '
        'SelectStaffToolStripMenuItem
        '
        Me.SelectStaffToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RightOnlyToolStripMenuItem, Me.LeftOnlyToolStripMenuItem})
        Me.SelectStaffToolStripMenuItem.Name = "SelectStaffToolStripMenuItem"
        Me.SelectStaffToolStripMenuItem.Text = "Select Staff"
        '
        'RightOnlyToolStripMenuItem
        '
        Me.RightOnlyToolStripMenuItem.CheckOnClick = True
        Me.RightOnlyToolStripMenuItem.Name = "RightOnlyToolStripMenuItem"
        Me.RightOnlyToolStripMenuItem.Text = "Right Hand Only"
        '
        'LeftOnlyToolStripMenuItem
        '
        Me.LeftOnlyToolStripMenuItem.CheckOnClick = True
        Me.LeftOnlyToolStripMenuItem.Name = "LeftOnlyToolStripMenuItem"
        Me.LeftOnlyToolStripMenuItem.Text = "Left Hand Only"
        '
        'RecorderToolStripMenuItem
        '
        Me.RecorderToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AudacitySoundRecorderToolStripMenuItem, Me.WindowsSoundRecorderToolStripMenuItem})
        Me.RecorderToolStripMenuItem.Name = "RecorderToolStripMenuItem"
        Me.RecorderToolStripMenuItem.Text = "&Recorder"
        '
        'AudacitySoundRecorderToolStripMenuItem
        '
        Me.AudacitySoundRecorderToolStripMenuItem.Name = "AudacitySoundRecorderToolStripMenuItem"
        Me.AudacitySoundRecorderToolStripMenuItem.Text = "Audacity"
        '
        'WindowsSoundRecorderToolStripMenuItem
        '
        Me.WindowsSoundRecorderToolStripMenuItem.Name = "WindowsSoundRecorderToolStripMenuItem"
        Me.WindowsSoundRecorderToolStripMenuItem.Text = "Windows Sound Recorder"
        Me.WindowsSoundRecorderToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SignInToolStripButton, Me.ScheduleToolStripButton, Me.PinNoteToolStripButton, Me.FullScreenToolStripButton, Me.WorkShopToolStripButton, Me.MailToolStripButton, Me.PrivateToolStripButton, Me.ToolStripButton11, Me.ToolStripButton10, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripTextBox1, Me.ToolStripButton1, Me.ToolStripButton6, Me.ToolStripButton17, Me.ToolStripSplitButton1, Me.ToolStripLabel4, Me.ToolStripButton24})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'SignInToolStripButton
        '
        Me.SignInToolStripButton.Name = "SignInToolStripButton"
        Me.SignInToolStripButton.Text = "Sign In"
        Me.SignInToolStripButton.ToolTipText = "Sign In ..."
        '
        'ScheduleToolStripButton
        '
        Me.ScheduleToolStripButton.Name = "ScheduleToolStripButton"
        Me.ScheduleToolStripButton.Text = "Schedule"
        Me.ScheduleToolStripButton.ToolTipText = "Student Schedule"
        '
        'PinNoteToolStripButton
        '
        Me.PinNoteToolStripButton.Name = "PinNoteToolStripButton"
        Me.PinNoteToolStripButton.Text = "PinNote"
        Me.PinNoteToolStripButton.ToolTipText = "PinNote"
        '
        'FullScreenToolStripButton
        '
        Me.FullScreenToolStripButton.Name = "FullScreenToolStripButton"
        Me.FullScreenToolStripButton.Text = "Full Screen"
        Me.FullScreenToolStripButton.ToolTipText = "Lesson in Full Screen"
        '
        'WorkShopToolStripButton
        '
        Me.WorkShopToolStripButton.Name = "WorkShopToolStripButton"
        Me.WorkShopToolStripButton.Text = "Work Shop"
        Me.WorkShopToolStripButton.ToolTipText = "Work Shop"
        '
        'MailToolStripButton
        '
        Me.MailToolStripButton.Name = "MailToolStripButton"
        Me.MailToolStripButton.Text = "E-Mail"
        Me.MailToolStripButton.ToolTipText = "E-Mail"
        '
        'PrivateToolStripButton
        '
        Me.PrivateToolStripButton.Name = "PrivateToolStripButton"
        Me.PrivateToolStripButton.Text = "Private"
        Me.PrivateToolStripButton.ToolTipText = "Private"
        Me.PrivateToolStripButton.Visible = False
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Text = "Previous"
        Me.ToolStripButton11.ToolTipText = "Previous Page"
        Me.ToolStripButton11.Enabled = False
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Text = "Next"
        Me.ToolStripButton10.ToolTipText = "Next Page"
        Me.ToolStripButton10.Enabled = False
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "Zoom-in"
        Me.ToolStripButton4.ToolTipText = "Zoom-in"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Text = "Zoom-out"
        Me.ToolStripButton5.ToolTipText = "Zoom-out"
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Text = "100%"
        Me.ToolStripTextBox1.ReadOnly = True
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(50, 25)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "Mode"
        Me.ToolStripButton1.ToolTipText = "Page Change Mode"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Text = "Play"
        Me.ToolStripButton6.ToolTipText = "Start Position Marker"
        Me.ToolStripButton6.Enabled = False
        '
        'ToolStripButton17
        '
        Me.ToolStripButton17.Name = "ToolStripButton17"
        Me.ToolStripButton17.Text = "Pause"
        Me.ToolStripButton17.ToolTipText = "Pause Position Marker"
        Me.ToolStripButton17.Enabled = False
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Text = "120"
        Me.ToolStripSplitButton1.ToolTipText = "Beats per Minute"
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Text = ""
        Me.ToolStripLabel4.Image = My.Resources.Resources.Soundoff_icon
        '
        'ToolStripButton24
        '
        Me.ToolStripButton24.Name = "ToolStripButton24"
        Me.ToolStripButton24.Text = "Recorder"
        Me.ToolStripButton24.ToolTipText = "Windows Sound Recorder"
        Me.ToolStripButton24.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Left
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer1.Size = New System.Drawing.Size(300, 600)
        Me.SplitContainer1.SplitterDistance = 400
        Me.SplitContainer1.Panel1.Controls.Add(Me.DataGridView10)
        Me.SplitContainer1.Panel2.Controls.Add(Me.DataGridView11)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TextBox4)
        Me.SplitContainer1.Panel2.Controls.Add(Me.NumericUpDown1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TrackBar1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label65)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Player)
        '
        'DataGridView10
        '
        Me.DataGridView10.AllowUserToAddRows = False
        Me.DataGridView10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView10.Name = "DataGridView10"
        Me.DataGridView10.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'DataGridView11
        '
        Me.DataGridView11.Location = New System.Drawing.Point(3, 110)
        Me.DataGridView11.Name = "DataGridView11"
        Me.DataGridView11.Size = New System.Drawing.Size(290, 80)
        Me.DataGridView11.Visible = False
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(3, 80)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(290, 20)
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(3, 8)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {208, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDown1.Value = New Decimal(New Integer() {120, 0, 0, 0})
        '
        'TrackBar1
        '
        Me.TrackBar1.Location = New System.Drawing.Point(70, 3)
        Me.TrackBar1.Maximum = 50
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(160, 45)
        Me.TrackBar1.TickFrequency = 5
        Me.TrackBar1.Value = 25
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(240, 10)
        Me.Label65.Name = "Label65"
        Me.Label65.Text = "100%"
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPage1)
        Me.TabControl3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl3.Location = New System.Drawing.Point(300, 49)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(700, 600)
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.PictureBox3)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "Prologue"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.White
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox3.Name = "PictureBox3"
        '
        'TestPicture1
        '
        Me.TestPicture1.Name = "TestPicture1"
        Me.TestPicture1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.TestPicture1.Tag = "pg0"
        '
        'TestPicture2
        '
        Me.TestPicture2.Name = "TestPicture2"
        Me.TestPicture2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.TestPicture2.Tag = "pg0"
        '
        'TestPicture3
        '
        Me.TestPicture3.Name = "TestPicture3"
        Me.TestPicture3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.TestPicture3.Tag = "pg0"
        '
        'TestPicture4
        '
        Me.TestPicture4.Name = "TestPicture4"
        Me.TestPicture4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.TestPicture4.Tag = "pg0"
        '
        'TestPicture11
        '
        Me.TestPicture11.Name = "TestPicture11"
        Me.TestPicture11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.TestPicture11.Tag = "pg0"
        '
        'TestPicture22
        '
        Me.TestPicture22.Name = "TestPicture22"
        Me.TestPicture22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.TestPicture22.Tag = "pg0"
        '
        'TestPictureD
        '
        Me.TestPictureD.Name = "TestPictureD"
        Me.TestPictureD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.TestPictureD.Tag = "pg0"
        '
        'TestPicture2D
        '
        Me.TestPicture2D.Name = "TestPicture2D"
        Me.TestPicture2D.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.TestPicture2D.Tag = "pg0"
        '
        'Player
        '
        Me.Player.Location = New System.Drawing.Point(3, 150)
        Me.Player.Name = "Player"
        Me.Player.Size = New System.Drawing.Size(10, 10)
        Me.Player.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Sheet Music (*.tif;*.tiff)|*.tif;*.tiff|All files (*.*)|*.*"
        Me.OpenFileDialog1.Title = "Open Sheet Music"
        '
        'Form1
        '
        Me.ClientSize = New System.Drawing.Size(1280, 760)
        Me.Controls.Add(Me.TabControl3)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "Music Lessons"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.Player, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabControl3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents DataGridView10 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView11 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SinglePageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SingleTabsStyleToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoScrollToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DoublePageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DoubleTabsStyleToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BookStyleToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FadingStyleToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarkerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SoundToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ticker321ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectStaffToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RightOnlyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LeftOnlyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecorderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AudacitySoundRecorderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowsSoundRecorderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SignInToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ScheduleToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PinNoteToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FullScreenToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents WorkShopToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents MailToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrivateToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton17 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton24 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TestPicture1 As System.Windows.Forms.PictureBox
    Friend WithEvents TestPicture2 As System.Windows.Forms.PictureBox
    Friend WithEvents TestPicture3 As System.Windows.Forms.PictureBox
    Friend WithEvents TestPicture4 As System.Windows.Forms.PictureBox
    Friend WithEvents TestPicture11 As System.Windows.Forms.PictureBox
    Friend WithEvents TestPicture22 As System.Windows.Forms.PictureBox
    Friend WithEvents TestPictureD As System.Windows.Forms.PictureBox
    Friend WithEvents TestPicture2D As System.Windows.Forms.PictureBox
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents Timer6 As System.Windows.Forms.Timer
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Player As AxWMPLib.AxWindowsMediaPlayer

End Class
