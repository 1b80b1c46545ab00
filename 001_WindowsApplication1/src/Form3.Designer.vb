<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.DataGridView3 = New System.Windows.Forms.DataGridView
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.SM_No = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SM_Composer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SM_Title = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SM_Path = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PL_No = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PL_Album = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PL_Artist = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PL_Title = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PL_Path = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VD_No = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VD_Album = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VD_Artist = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VD_Title = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VD_Path = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel2.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1042, 768)
        Me.Panel1.TabIndex = 0
        Me.Panel1.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.CheckBox1)
        Me.Panel2.Controls.Add(Me.DataGridView1)
        Me.Panel2.Controls.Add(Me.CheckBox2)
        Me.Panel2.Controls.Add(Me.DataGridView2)
        Me.Panel2.Controls.Add(Me.CheckBox3)
        Me.Panel2.Controls.Add(Me.DataGridView3)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Location = New System.Drawing.Point(100, 100)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(620, 560)
        Me.Panel2.TabIndex = 1
        Me.Panel2.Visible = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(10, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(400, 24)
        Me.Label4.Text = "Open from List"
        '
        'CheckBox1
        '
        Me.CheckBox1.ForeColor = System.Drawing.Color.White
        Me.CheckBox1.Location = New System.Drawing.Point(10, 38)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(300, 20)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "Open Sheet Music in sequence"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SM_No, Me.SM_Composer, Me.SM_Title, Me.SM_Path})
        Me.DataGridView1.Location = New System.Drawing.Point(10, 60)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(598, 130)
        Me.DataGridView1.TabIndex = 1
        '
        'CheckBox2
        '
        Me.CheckBox2.ForeColor = System.Drawing.Color.White
        Me.CheckBox2.Location = New System.Drawing.Point(10, 198)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(300, 20)
        Me.CheckBox2.TabIndex = 2
        Me.CheckBox2.Text = "Play Playlist in sequence"
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PL_No, Me.PL_Album, Me.PL_Artist, Me.PL_Title, Me.PL_Path})
        Me.DataGridView2.Location = New System.Drawing.Point(10, 220)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.RowHeadersVisible = False
        Me.DataGridView2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView2.Size = New System.Drawing.Size(598, 130)
        Me.DataGridView2.TabIndex = 3
        '
        'CheckBox3
        '
        Me.CheckBox3.ForeColor = System.Drawing.Color.White
        Me.CheckBox3.Location = New System.Drawing.Point(10, 358)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(300, 20)
        Me.CheckBox3.TabIndex = 4
        Me.CheckBox3.Text = "Play Videolist in sequence"
        '
        'DataGridView3
        '
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.VD_No, Me.VD_Album, Me.VD_Artist, Me.VD_Title, Me.VD_Path})
        Me.DataGridView3.Location = New System.Drawing.Point(10, 380)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.RowHeadersVisible = False
        Me.DataGridView3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView3.Size = New System.Drawing.Size(598, 130)
        Me.DataGridView3.TabIndex = 5
        '
        'SM_No
        '
        Me.SM_No.HeaderText = "No."
        Me.SM_No.Name = "SM_No"
        Me.SM_No.Width = 40
        '
        'SM_Composer
        '
        Me.SM_Composer.HeaderText = "Composer"
        Me.SM_Composer.Name = "SM_Composer"
        Me.SM_Composer.Width = 140
        '
        'SM_Title
        '
        Me.SM_Title.HeaderText = "Title"
        Me.SM_Title.Name = "SM_Title"
        Me.SM_Title.Width = 180
        '
        'SM_Path
        '
        Me.SM_Path.HeaderText = "Path"
        Me.SM_Path.Name = "SM_Path"
        Me.SM_Path.Width = 230
        '
        'PL_No
        '
        Me.PL_No.HeaderText = "No."
        Me.PL_No.Name = "PL_No"
        Me.PL_No.Width = 40
        '
        'PL_Album
        '
        Me.PL_Album.HeaderText = "Album"
        Me.PL_Album.Name = "PL_Album"
        Me.PL_Album.Width = 110
        '
        'PL_Artist
        '
        Me.PL_Artist.HeaderText = "Artist"
        Me.PL_Artist.Name = "PL_Artist"
        Me.PL_Artist.Width = 110
        '
        'PL_Title
        '
        Me.PL_Title.HeaderText = "Title"
        Me.PL_Title.Name = "PL_Title"
        Me.PL_Title.Width = 130
        '
        'PL_Path
        '
        Me.PL_Path.HeaderText = "Path"
        Me.PL_Path.Name = "PL_Path"
        Me.PL_Path.Width = 200
        '
        'VD_No
        '
        Me.VD_No.HeaderText = "No."
        Me.VD_No.Name = "VD_No"
        Me.VD_No.Width = 40
        '
        'VD_Album
        '
        Me.VD_Album.HeaderText = "Album"
        Me.VD_Album.Name = "VD_Album"
        Me.VD_Album.Width = 110
        '
        'VD_Artist
        '
        Me.VD_Artist.HeaderText = "Artist"
        Me.VD_Artist.Name = "VD_Artist"
        Me.VD_Artist.Width = 110
        '
        'VD_Title
        '
        Me.VD_Title.HeaderText = "Title"
        Me.VD_Title.Name = "VD_Title"
        Me.VD_Title.Width = 130
        '
        'VD_Path
        '
        Me.VD_Path.HeaderText = "Path"
        Me.VD_Path.Name = "VD_Path"
        Me.VD_Path.Width = 200
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(533, 520)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 28)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = False
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(400, 360)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(260, 40)
        Me.Label1.Text = "Music Lessons"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Image = My.Resources.Resources.PagePointer
        Me.Label2.Location = New System.Drawing.Point(300, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 40)
        Me.Label2.Visible = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Image = My.Resources.Resources.PagePointer
        Me.Label3.Location = New System.Drawing.Point(900, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 40)
        Me.Label3.Visible = False
        '
        'Form3
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1024, 768)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form3"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Lesson"
        Me.TopMost = True
        Me.Panel2.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents SM_No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SM_Composer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SM_Title As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SM_Path As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PL_No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PL_Album As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PL_Artist As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PL_Title As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PL_Path As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VD_No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VD_Album As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VD_Artist As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VD_Title As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VD_Path As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
