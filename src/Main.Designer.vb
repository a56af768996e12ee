Partial Class Main
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.MainGrid = New System.Windows.Forms.DataGridView()
        Me.Col_no = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Wdirectory = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_category = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Rank = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Alexa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Addedon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AutoCheck = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.BrowsDirectoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.AddDirectoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditDirectoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteDirectoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportAboutDirectoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ClearSubmitInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmb_main = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btn_check = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Com_PRCheck = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LabsTotal = New System.Windows.Forms.Label()
        Me.LabLTotal = New System.Windows.Forms.Label()
        Me.Labspr10 = New System.Windows.Forms.Label()
        Me.LabeTotal = New System.Windows.Forms.Label()
        Me.Labspr9 = New System.Windows.Forms.Label()
        Me.Labspr8 = New System.Windows.Forms.Label()
        Me.Labspr7 = New System.Windows.Forms.Label()
        Me.Labspr6 = New System.Windows.Forms.Label()
        Me.Labspr5 = New System.Windows.Forms.Label()
        Me.Labspr4 = New System.Windows.Forms.Label()
        Me.Labspr3 = New System.Windows.Forms.Label()
        Me.Labspr2 = New System.Windows.Forms.Label()
        Me.Labspr1 = New System.Windows.Forms.Label()
        Me.Labspr0 = New System.Windows.Forms.Label()
        Me.LabLpr10 = New System.Windows.Forms.Label()
        Me.LabLpr9 = New System.Windows.Forms.Label()
        Me.LabLpr8 = New System.Windows.Forms.Label()
        Me.LabLpr7 = New System.Windows.Forms.Label()
        Me.LabLpr6 = New System.Windows.Forms.Label()
        Me.LabLpr5 = New System.Windows.Forms.Label()
        Me.LabLpr4 = New System.Windows.Forms.Label()
        Me.LabLpr3 = New System.Windows.Forms.Label()
        Me.LabLpr2 = New System.Windows.Forms.Label()
        Me.LabLpr1 = New System.Windows.Forms.Label()
        Me.LabLpr0 = New System.Windows.Forms.Label()
        Me.Lab_pr10 = New System.Windows.Forms.Label()
        Me.Lab_pr9 = New System.Windows.Forms.Label()
        Me.Lab_pr8 = New System.Windows.Forms.Label()
        Me.Lab_pr7 = New System.Windows.Forms.Label()
        Me.Lab_pr6 = New System.Windows.Forms.Label()
        Me.Lab_pr5 = New System.Windows.Forms.Label()
        Me.Lab_pr4 = New System.Windows.Forms.Label()
        Me.Lab_pr3 = New System.Windows.Forms.Label()
        Me.Lab_pr2 = New System.Windows.Forms.Label()
        Me.Lab_pr1 = New System.Windows.Forms.Label()
        Me.Lab_pr0 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Txt_Pranklserver = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Txt_Pranklocal = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.PopupNotifier1 = New PopupNotifier()
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.BG = New System.ComponentModel.BackgroundWorker()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.SplitContainer1.Panel1.Controls.Add(Me.MainGrid)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button17)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button16)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button15)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button14)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PictureBox2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label9)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btn_check)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PictureBox1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Com_PRCheck)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label7)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LabsTotal)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LabLTotal)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Labspr10)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LabeTotal)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Labspr9)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Labspr8)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Labspr7)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Labspr6)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Labspr5)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Labspr4)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Labspr3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Labspr2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Labspr1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Labspr0)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LabLpr10)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LabLpr9)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LabLpr8)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LabLpr7)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LabLpr6)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LabLpr5)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LabLpr4)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LabLpr3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LabLpr2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LabLpr1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LabLpr0)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Lab_pr10)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Lab_pr9)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Lab_pr8)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Lab_pr7)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Lab_pr6)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Lab_pr5)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Lab_pr4)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Lab_pr3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Lab_pr2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Lab_pr1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Lab_pr0)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label5)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Txt_Pranklserver)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label4)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button12)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button7)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button11)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ProgressBar1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button9)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button10)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button8)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button6)
        Me.SplitContainer1.Panel2.Controls.Add(Me.WebBrowser1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button5)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Txt_Pranklocal)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ToolStrip1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1256, 716)
        Me.SplitContainer1.SplitterDistance = 301
        Me.SplitContainer1.TabIndex = 2
        '
        'MainGrid
        '
        Me.MainGrid.AllowUserToAddRows = False
        Me.MainGrid.AllowUserToDeleteRows = False
        Me.MainGrid.BackgroundColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.MainGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MainGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.MainGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_no, Me.Col_Wdirectory, Me.Col_category, Me.Col_Type, Me.Col_Rank, Me.Col_Alexa, Me.Col_Addedon, Me.AutoCheck})
        Me.MainGrid.ContextMenuStrip = Me.ContextMenuStrip1
        Me.MainGrid.Dock = System.Windows.Forms.DockStyle.Left
        Me.MainGrid.GridColor = System.Drawing.Color.CornflowerBlue
        Me.MainGrid.Location = New System.Drawing.Point(0, 0)
        Me.MainGrid.MultiSelect = False
        Me.MainGrid.Name = "MainGrid"
        Me.MainGrid.ReadOnly = True
        Me.MainGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.HelpProvider1.SetShowHelp(Me.MainGrid, True)
        Me.MainGrid.Size = New System.Drawing.Size(898, 301)
        Me.MainGrid.TabIndex = 13
        '
        'Col_no
        '
        Me.Col_no.DataPropertyName = "Site_ID"
        Me.Col_no.HeaderText = "ID"
        Me.Col_no.Name = "Col_no"
        Me.Col_no.ReadOnly = True
        Me.Col_no.Visible = False
        Me.Col_no.Width = 25
        '
        'Col_Wdirectory
        '
        Me.Col_Wdirectory.DataPropertyName = "Url"
        Me.Col_Wdirectory.FillWeight = 300.0!
        Me.Col_Wdirectory.HeaderText = "Web Directory"
        Me.Col_Wdirectory.MinimumWidth = 50
        Me.Col_Wdirectory.Name = "Col_Wdirectory"
        Me.Col_Wdirectory.ReadOnly = True
        Me.Col_Wdirectory.Width = 275
        '
        'Col_category
        '
        Me.Col_category.DataPropertyName = "Cat"
        Me.Col_category.HeaderText = "Category"
        Me.Col_category.Name = "Col_category"
        Me.Col_category.ReadOnly = True
        '
        'Col_Type
        '
        Me.Col_Type.DataPropertyName = "Type"
        Me.Col_Type.HeaderText = "Type"
        Me.Col_Type.Name = "Col_Type"
        Me.Col_Type.ReadOnly = True
        Me.Col_Type.Width = 75
        '
        'Col_Rank
        '
        Me.Col_Rank.DataPropertyName = "Prank"
        Me.Col_Rank.HeaderText = "Page Rank"
        Me.Col_Rank.Name = "Col_Rank"
        Me.Col_Rank.ReadOnly = True
        Me.Col_Rank.Width = 50
        '
        'Col_Alexa
        '
        Me.Col_Alexa.DataPropertyName = "Arank"
        Me.Col_Alexa.HeaderText = "Alexa Rank"
        Me.Col_Alexa.Name = "Col_Alexa"
        Me.Col_Alexa.ReadOnly = True
        Me.Col_Alexa.Visible = False
        Me.Col_Alexa.Width = 75
        '
        'Col_Addedon
        '
        Me.Col_Addedon.DataPropertyName = "AddON"
        Me.Col_Addedon.HeaderText = "Added On"
        Me.Col_Addedon.Name = "Col_Addedon"
        Me.Col_Addedon.ReadOnly = True
        Me.Col_Addedon.Visible = False
        '
        'AutoCheck
        '
        Me.AutoCheck.HeaderText = "Auto Check"
        Me.AutoCheck.Name = "AutoCheck"
        Me.AutoCheck.ReadOnly = True
        Me.AutoCheck.Width = 75
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BrowsDirectoryToolStripMenuItem, Me.ToolStripMenuItem1, Me.AddDirectoryToolStripMenuItem, Me.EditDirectoryToolStripMenuItem, Me.DeleteDirectoryToolStripMenuItem, Me.ReportAboutDirectoryToolStripMenuItem, Me.ToolStripMenuItem2, Me.ClearSubmitInfoToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(197, 148)
        '
        'BrowsDirectoryToolStripMenuItem
        '
        Me.BrowsDirectoryToolStripMenuItem.Name = "BrowsDirectoryToolStripMenuItem"
        Me.BrowsDirectoryToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.BrowsDirectoryToolStripMenuItem.Text = "Brows Directory"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(193, 6)
        '
        'AddDirectoryToolStripMenuItem
        '
        Me.AddDirectoryToolStripMenuItem.Name = "AddDirectoryToolStripMenuItem"
        Me.AddDirectoryToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.AddDirectoryToolStripMenuItem.Text = "Add Directory"
        '
        'EditDirectoryToolStripMenuItem
        '
        Me.EditDirectoryToolStripMenuItem.Name = "EditDirectoryToolStripMenuItem"
        Me.EditDirectoryToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.EditDirectoryToolStripMenuItem.Text = "Edit Directory"
        '
        'DeleteDirectoryToolStripMenuItem
        '
        Me.DeleteDirectoryToolStripMenuItem.Name = "DeleteDirectoryToolStripMenuItem"
        Me.DeleteDirectoryToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.DeleteDirectoryToolStripMenuItem.Text = "Delete Directory"
        '
        'ReportAboutDirectoryToolStripMenuItem
        '
        Me.ReportAboutDirectoryToolStripMenuItem.Name = "ReportAboutDirectoryToolStripMenuItem"
        Me.ReportAboutDirectoryToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.ReportAboutDirectoryToolStripMenuItem.Text = "Report About Directory"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(193, 6)
        Me.ToolStripMenuItem2.Visible = False
        '
        'ClearSubmitInfoToolStripMenuItem
        '
        Me.ClearSubmitInfoToolStripMenuItem.Name = "ClearSubmitInfoToolStripMenuItem"
        Me.ClearSubmitInfoToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.ClearSubmitInfoToolStripMenuItem.Text = "Clear Submit Info"
        Me.ClearSubmitInfoToolStripMenuItem.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox1.Location = New System.Drawing.Point(1033, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(223, 301)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Button13)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.RadioButton2)
        Me.GroupBox2.Controls.Add(Me.RadioButton1)
        Me.GroupBox2.Controls.Add(Me.Button4)
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.cmb_main)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 19)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(195, 276)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Tomato
        Me.Label10.Location = New System.Drawing.Point(10, 233)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(122, 18)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "Update Database"
        Me.Label10.Visible = False
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.Khaki
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.Location = New System.Drawing.Point(9, 139)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(165, 49)
        Me.Button13.TabIndex = 59
        Me.Button13.Text = "Check PageRank"
        Me.Button13.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ContextMenuStrip = Me.ContextMenuStrip2
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label8.Location = New System.Drawing.Point(16, 259)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(105, 13)
        Me.Label8.TabIndex = 58
        Me.Label8.Text = " Update Software"
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(108, 48)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ContextMenuStrip = Me.ContextMenuStrip2
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label6.Location = New System.Drawing.Point(143, 259)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 13)
        Me.Label6.TabIndex = 57
        Me.Label6.Text = "Help"
        Me.Label6.Visible = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(164, 239)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(117, 17)
        Me.RadioButton2.TabIndex = 6
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Online DataBase"
        Me.RadioButton2.UseVisualStyleBackColor = True
        Me.RadioButton2.Visible = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(10, 213)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(111, 17)
        Me.RadioButton1.TabIndex = 5
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Local DataBase"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.PeachPuff
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(6, 190)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(169, 18)
        Me.Button4.TabIndex = 4
        Me.Button4.Text = "Suggest Directory"
        Me.Button4.UseVisualStyleBackColor = False
        Me.Button4.Visible = False
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(10, 109)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(165, 26)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "Edit Project"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(10, 82)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(165, 26)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Delete Project"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(10, 53)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(165, 26)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Add Project"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cmb_main
        '
        Me.cmb_main.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_main.FormattingEnabled = True
        Me.cmb_main.Location = New System.Drawing.Point(10, 28)
        Me.cmb_main.Name = "cmb_main"
        Me.cmb_main.Size = New System.Drawing.Size(165, 21)
        Me.cmb_main.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 16)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Select Project"
        '
        'Button17
        '
        Me.Button17.AutoSize = True
        Me.Button17.BackColor = System.Drawing.Color.Coral
        Me.Button17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Button17.Location = New System.Drawing.Point(837, 68)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(159, 24)
        Me.Button17.TabIndex = 64
        Me.Button17.Text = "YouTube Video Directory"
        Me.Button17.UseVisualStyleBackColor = False
        Me.Button17.Visible = False
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.Coral
        Me.Button16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Button16.Location = New System.Drawing.Point(683, 68)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(138, 24)
        Me.Button16.TabIndex = 63
        Me.Button16.Text = "Buy Backlinks"
        Me.Button16.UseVisualStyleBackColor = False
        Me.Button16.Visible = False
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.Coral
        Me.Button15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Button15.Location = New System.Drawing.Point(533, 68)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(138, 24)
        Me.Button15.TabIndex = 62
        Me.Button15.Text = "Backlinks Checker"
        Me.Button15.UseVisualStyleBackColor = False
        Me.Button15.Visible = False
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.Coral
        Me.Button14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Button14.Location = New System.Drawing.Point(377, 68)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(138, 24)
        Me.Button14.TabIndex = 61
        Me.Button14.Text = "PageRank Checker"
        Me.Button14.UseVisualStyleBackColor = False
        Me.Button14.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = My.Resources.Resources.Med_sites
        Me.PictureBox2.InitialImage = My.Resources.Resources.Med_sites
        Me.PictureBox2.Location = New System.Drawing.Point(1089, 39)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(159, 58)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 59
        Me.PictureBox2.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label9.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label9.Location = New System.Drawing.Point(15, 72)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(102, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Select PageRank"
        '
        'btn_check
        '
        Me.btn_check.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.btn_check.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_check.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_check.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_check.ForeColor = System.Drawing.SystemColors.Menu
        Me.btn_check.Location = New System.Drawing.Point(236, 65)
        Me.btn_check.Name = "btn_check"
        Me.btn_check.Size = New System.Drawing.Size(109, 27)
        Me.btn_check.TabIndex = 15
        Me.btn_check.Text = "Submit"
        Me.btn_check.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.loading_gif_animation
        Me.PictureBox1.Location = New System.Drawing.Point(940, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(45, 44)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 56
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'Com_PRCheck
        '
        Me.Com_PRCheck.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Com_PRCheck.FormattingEnabled = True
        Me.Com_PRCheck.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.Com_PRCheck.Location = New System.Drawing.Point(159, 67)
        Me.Com_PRCheck.Name = "Com_PRCheck"
        Me.Com_PRCheck.Size = New System.Drawing.Size(57, 21)
        Me.Com_PRCheck.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Location = New System.Drawing.Point(374, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 13)
        Me.Label7.TabIndex = 55
        Me.Label7.Text = "Page Rank"
        '
        'LabsTotal
        '
        Me.LabsTotal.AutoSize = True
        Me.LabsTotal.BackColor = System.Drawing.Color.Transparent
        Me.LabsTotal.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabsTotal.ForeColor = System.Drawing.Color.DarkRed
        Me.LabsTotal.Location = New System.Drawing.Point(898, 45)
        Me.LabsTotal.Name = "LabsTotal"
        Me.LabsTotal.Size = New System.Drawing.Size(0, 13)
        Me.LabsTotal.TabIndex = 54
        '
        'LabLTotal
        '
        Me.LabLTotal.AutoSize = True
        Me.LabLTotal.BackColor = System.Drawing.Color.Transparent
        Me.LabLTotal.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabLTotal.ForeColor = System.Drawing.Color.Blue
        Me.LabLTotal.Location = New System.Drawing.Point(897, 26)
        Me.LabLTotal.Name = "LabLTotal"
        Me.LabLTotal.Size = New System.Drawing.Size(36, 13)
        Me.LabLTotal.TabIndex = 52
        Me.LabLTotal.Text = "Total"
        '
        'Labspr10
        '
        Me.Labspr10.AutoSize = True
        Me.Labspr10.BackColor = System.Drawing.Color.Transparent
        Me.Labspr10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Labspr10.ForeColor = System.Drawing.Color.DarkRed
        Me.Labspr10.Location = New System.Drawing.Point(853, 44)
        Me.Labspr10.Name = "Labspr10"
        Me.Labspr10.Size = New System.Drawing.Size(0, 13)
        Me.Labspr10.TabIndex = 50
        '
        'LabeTotal
        '
        Me.LabeTotal.AutoSize = True
        Me.LabeTotal.BackColor = System.Drawing.Color.Transparent
        Me.LabeTotal.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabeTotal.Location = New System.Drawing.Point(898, 8)
        Me.LabeTotal.Name = "LabeTotal"
        Me.LabeTotal.Size = New System.Drawing.Size(36, 13)
        Me.LabeTotal.TabIndex = 49
        Me.LabeTotal.Text = "Total"
        '
        'Labspr9
        '
        Me.Labspr9.AutoSize = True
        Me.Labspr9.BackColor = System.Drawing.Color.Transparent
        Me.Labspr9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Labspr9.ForeColor = System.Drawing.Color.DarkRed
        Me.Labspr9.Location = New System.Drawing.Point(817, 45)
        Me.Labspr9.Name = "Labspr9"
        Me.Labspr9.Size = New System.Drawing.Size(0, 13)
        Me.Labspr9.TabIndex = 47
        '
        'Labspr8
        '
        Me.Labspr8.AutoSize = True
        Me.Labspr8.BackColor = System.Drawing.Color.Transparent
        Me.Labspr8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Labspr8.ForeColor = System.Drawing.Color.DarkRed
        Me.Labspr8.Location = New System.Drawing.Point(783, 45)
        Me.Labspr8.Name = "Labspr8"
        Me.Labspr8.Size = New System.Drawing.Size(0, 13)
        Me.Labspr8.TabIndex = 46
        '
        'Labspr7
        '
        Me.Labspr7.AutoSize = True
        Me.Labspr7.BackColor = System.Drawing.Color.Transparent
        Me.Labspr7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Labspr7.ForeColor = System.Drawing.Color.DarkRed
        Me.Labspr7.Location = New System.Drawing.Point(747, 45)
        Me.Labspr7.Name = "Labspr7"
        Me.Labspr7.Size = New System.Drawing.Size(0, 13)
        Me.Labspr7.TabIndex = 45
        '
        'Labspr6
        '
        Me.Labspr6.AutoSize = True
        Me.Labspr6.BackColor = System.Drawing.Color.Transparent
        Me.Labspr6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Labspr6.ForeColor = System.Drawing.Color.DarkRed
        Me.Labspr6.Location = New System.Drawing.Point(713, 45)
        Me.Labspr6.Name = "Labspr6"
        Me.Labspr6.Size = New System.Drawing.Size(0, 13)
        Me.Labspr6.TabIndex = 44
        '
        'Labspr5
        '
        Me.Labspr5.AutoSize = True
        Me.Labspr5.BackColor = System.Drawing.Color.Transparent
        Me.Labspr5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Labspr5.ForeColor = System.Drawing.Color.DarkRed
        Me.Labspr5.Location = New System.Drawing.Point(680, 45)
        Me.Labspr5.Name = "Labspr5"
        Me.Labspr5.Size = New System.Drawing.Size(0, 13)
        Me.Labspr5.TabIndex = 43
        '
        'Labspr4
        '
        Me.Labspr4.AutoSize = True
        Me.Labspr4.BackColor = System.Drawing.Color.Transparent
        Me.Labspr4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Labspr4.ForeColor = System.Drawing.Color.DarkRed
        Me.Labspr4.Location = New System.Drawing.Point(643, 45)
        Me.Labspr4.Name = "Labspr4"
        Me.Labspr4.Size = New System.Drawing.Size(0, 13)
        Me.Labspr4.TabIndex = 42
        '
        'Labspr3
        '
        Me.Labspr3.AutoSize = True
        Me.Labspr3.BackColor = System.Drawing.Color.Transparent
        Me.Labspr3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Labspr3.ForeColor = System.Drawing.Color.DarkRed
        Me.Labspr3.Location = New System.Drawing.Point(604, 45)
        Me.Labspr3.Name = "Labspr3"
        Me.Labspr3.Size = New System.Drawing.Size(0, 13)
        Me.Labspr3.TabIndex = 41
        '
        'Labspr2
        '
        Me.Labspr2.AutoSize = True
        Me.Labspr2.BackColor = System.Drawing.Color.Transparent
        Me.Labspr2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Labspr2.ForeColor = System.Drawing.Color.DarkRed
        Me.Labspr2.Location = New System.Drawing.Point(570, 45)
        Me.Labspr2.Name = "Labspr2"
        Me.Labspr2.Size = New System.Drawing.Size(0, 13)
        Me.Labspr2.TabIndex = 40
        '
        'Labspr1
        '
        Me.Labspr1.AutoSize = True
        Me.Labspr1.BackColor = System.Drawing.Color.Transparent
        Me.Labspr1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Labspr1.ForeColor = System.Drawing.Color.DarkRed
        Me.Labspr1.Location = New System.Drawing.Point(535, 45)
        Me.Labspr1.Name = "Labspr1"
        Me.Labspr1.Size = New System.Drawing.Size(0, 13)
        Me.Labspr1.TabIndex = 39
        '
        'Labspr0
        '
        Me.Labspr0.AutoSize = True
        Me.Labspr0.BackColor = System.Drawing.Color.Transparent
        Me.Labspr0.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Labspr0.ForeColor = System.Drawing.Color.DarkRed
        Me.Labspr0.Location = New System.Drawing.Point(496, 44)
        Me.Labspr0.Name = "Labspr0"
        Me.Labspr0.Size = New System.Drawing.Size(0, 13)
        Me.Labspr0.TabIndex = 38
        '
        'LabLpr10
        '
        Me.LabLpr10.AutoSize = True
        Me.LabLpr10.BackColor = System.Drawing.Color.Transparent
        Me.LabLpr10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabLpr10.ForeColor = System.Drawing.Color.Blue
        Me.LabLpr10.Location = New System.Drawing.Point(852, 26)
        Me.LabLpr10.Name = "LabLpr10"
        Me.LabLpr10.Size = New System.Drawing.Size(36, 13)
        Me.LabLpr10.TabIndex = 37
        Me.LabLpr10.Text = "PR10"
        '
        'LabLpr9
        '
        Me.LabLpr9.AutoSize = True
        Me.LabLpr9.BackColor = System.Drawing.Color.Transparent
        Me.LabLpr9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabLpr9.ForeColor = System.Drawing.Color.Blue
        Me.LabLpr9.Location = New System.Drawing.Point(817, 26)
        Me.LabLpr9.Name = "LabLpr9"
        Me.LabLpr9.Size = New System.Drawing.Size(29, 13)
        Me.LabLpr9.TabIndex = 36
        Me.LabLpr9.Text = "PR9"
        '
        'LabLpr8
        '
        Me.LabLpr8.AutoSize = True
        Me.LabLpr8.BackColor = System.Drawing.Color.Transparent
        Me.LabLpr8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabLpr8.ForeColor = System.Drawing.Color.Blue
        Me.LabLpr8.Location = New System.Drawing.Point(782, 26)
        Me.LabLpr8.Name = "LabLpr8"
        Me.LabLpr8.Size = New System.Drawing.Size(29, 13)
        Me.LabLpr8.TabIndex = 35
        Me.LabLpr8.Text = "PR8"
        '
        'LabLpr7
        '
        Me.LabLpr7.AutoSize = True
        Me.LabLpr7.BackColor = System.Drawing.Color.Transparent
        Me.LabLpr7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabLpr7.ForeColor = System.Drawing.Color.Blue
        Me.LabLpr7.Location = New System.Drawing.Point(747, 26)
        Me.LabLpr7.Name = "LabLpr7"
        Me.LabLpr7.Size = New System.Drawing.Size(29, 13)
        Me.LabLpr7.TabIndex = 34
        Me.LabLpr7.Text = "PR7"
        '
        'LabLpr6
        '
        Me.LabLpr6.AutoSize = True
        Me.LabLpr6.BackColor = System.Drawing.Color.Transparent
        Me.LabLpr6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabLpr6.ForeColor = System.Drawing.Color.Blue
        Me.LabLpr6.Location = New System.Drawing.Point(712, 26)
        Me.LabLpr6.Name = "LabLpr6"
        Me.LabLpr6.Size = New System.Drawing.Size(29, 13)
        Me.LabLpr6.TabIndex = 33
        Me.LabLpr6.Text = "PR6"
        '
        'LabLpr5
        '
        Me.LabLpr5.AutoSize = True
        Me.LabLpr5.BackColor = System.Drawing.Color.Transparent
        Me.LabLpr5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabLpr5.ForeColor = System.Drawing.Color.Blue
        Me.LabLpr5.Location = New System.Drawing.Point(678, 26)
        Me.LabLpr5.Name = "LabLpr5"
        Me.LabLpr5.Size = New System.Drawing.Size(29, 13)
        Me.LabLpr5.TabIndex = 32
        Me.LabLpr5.Text = "PR5"
        '
        'LabLpr4
        '
        Me.LabLpr4.AutoSize = True
        Me.LabLpr4.BackColor = System.Drawing.Color.Transparent
        Me.LabLpr4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabLpr4.ForeColor = System.Drawing.Color.Blue
        Me.LabLpr4.Location = New System.Drawing.Point(642, 26)
        Me.LabLpr4.Name = "LabLpr4"
        Me.LabLpr4.Size = New System.Drawing.Size(29, 13)
        Me.LabLpr4.TabIndex = 31
        Me.LabLpr4.Text = "PR4"
        '
        'LabLpr3
        '
        Me.LabLpr3.AutoSize = True
        Me.LabLpr3.BackColor = System.Drawing.Color.Transparent
        Me.LabLpr3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabLpr3.ForeColor = System.Drawing.Color.Blue
        Me.LabLpr3.Location = New System.Drawing.Point(605, 26)
        Me.LabLpr3.Name = "LabLpr3"
        Me.LabLpr3.Size = New System.Drawing.Size(29, 13)
        Me.LabLpr3.TabIndex = 30
        Me.LabLpr3.Text = "PR3"
        '
        'LabLpr2
        '
        Me.LabLpr2.AutoSize = True
        Me.LabLpr2.BackColor = System.Drawing.Color.Transparent
        Me.LabLpr2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabLpr2.ForeColor = System.Drawing.Color.Blue
        Me.LabLpr2.Location = New System.Drawing.Point(570, 26)
        Me.LabLpr2.Name = "LabLpr2"
        Me.LabLpr2.Size = New System.Drawing.Size(29, 13)
        Me.LabLpr2.TabIndex = 29
        Me.LabLpr2.Text = "PR2"
        '
        'LabLpr1
        '
        Me.LabLpr1.AutoSize = True
        Me.LabLpr1.BackColor = System.Drawing.Color.Transparent
        Me.LabLpr1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabLpr1.ForeColor = System.Drawing.Color.Blue
        Me.LabLpr1.Location = New System.Drawing.Point(533, 26)
        Me.LabLpr1.Name = "LabLpr1"
        Me.LabLpr1.Size = New System.Drawing.Size(29, 13)
        Me.LabLpr1.TabIndex = 28
        Me.LabLpr1.Text = "PR1"
        '
        'LabLpr0
        '
        Me.LabLpr0.AutoSize = True
        Me.LabLpr0.BackColor = System.Drawing.Color.Transparent
        Me.LabLpr0.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabLpr0.ForeColor = System.Drawing.Color.Blue
        Me.LabLpr0.Location = New System.Drawing.Point(494, 25)
        Me.LabLpr0.Name = "LabLpr0"
        Me.LabLpr0.Size = New System.Drawing.Size(29, 13)
        Me.LabLpr0.TabIndex = 27
        Me.LabLpr0.Text = "PR0"
        '
        'Lab_pr10
        '
        Me.Lab_pr10.AutoSize = True
        Me.Lab_pr10.BackColor = System.Drawing.Color.Transparent
        Me.Lab_pr10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lab_pr10.Location = New System.Drawing.Point(852, 8)
        Me.Lab_pr10.Name = "Lab_pr10"
        Me.Lab_pr10.Size = New System.Drawing.Size(36, 13)
        Me.Lab_pr10.TabIndex = 26
        Me.Lab_pr10.Text = "PR10"
        '
        'Lab_pr9
        '
        Me.Lab_pr9.AutoSize = True
        Me.Lab_pr9.BackColor = System.Drawing.Color.Transparent
        Me.Lab_pr9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lab_pr9.Location = New System.Drawing.Point(817, 8)
        Me.Lab_pr9.Name = "Lab_pr9"
        Me.Lab_pr9.Size = New System.Drawing.Size(29, 13)
        Me.Lab_pr9.TabIndex = 25
        Me.Lab_pr9.Text = "PR9"
        '
        'Lab_pr8
        '
        Me.Lab_pr8.AutoSize = True
        Me.Lab_pr8.BackColor = System.Drawing.Color.Transparent
        Me.Lab_pr8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lab_pr8.Location = New System.Drawing.Point(782, 8)
        Me.Lab_pr8.Name = "Lab_pr8"
        Me.Lab_pr8.Size = New System.Drawing.Size(29, 13)
        Me.Lab_pr8.TabIndex = 24
        Me.Lab_pr8.Text = "PR8"
        '
        'Lab_pr7
        '
        Me.Lab_pr7.AutoSize = True
        Me.Lab_pr7.BackColor = System.Drawing.Color.Transparent
        Me.Lab_pr7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lab_pr7.Location = New System.Drawing.Point(747, 8)
        Me.Lab_pr7.Name = "Lab_pr7"
        Me.Lab_pr7.Size = New System.Drawing.Size(29, 13)
        Me.Lab_pr7.TabIndex = 23
        Me.Lab_pr7.Text = "PR7"
        '
        'Lab_pr6
        '
        Me.Lab_pr6.AutoSize = True
        Me.Lab_pr6.BackColor = System.Drawing.Color.Transparent
        Me.Lab_pr6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lab_pr6.Location = New System.Drawing.Point(712, 8)
        Me.Lab_pr6.Name = "Lab_pr6"
        Me.Lab_pr6.Size = New System.Drawing.Size(29, 13)
        Me.Lab_pr6.TabIndex = 22
        Me.Lab_pr6.Text = "PR6"
        '
        'Lab_pr5
        '
        Me.Lab_pr5.AutoSize = True
        Me.Lab_pr5.BackColor = System.Drawing.Color.Transparent
        Me.Lab_pr5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lab_pr5.Location = New System.Drawing.Point(678, 8)
        Me.Lab_pr5.Name = "Lab_pr5"
        Me.Lab_pr5.Size = New System.Drawing.Size(29, 13)
        Me.Lab_pr5.TabIndex = 21
        Me.Lab_pr5.Text = "PR5"
        '
        'Lab_pr4
        '
        Me.Lab_pr4.AutoSize = True
        Me.Lab_pr4.BackColor = System.Drawing.Color.Transparent
        Me.Lab_pr4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lab_pr4.Location = New System.Drawing.Point(642, 8)
        Me.Lab_pr4.Name = "Lab_pr4"
        Me.Lab_pr4.Size = New System.Drawing.Size(29, 13)
        Me.Lab_pr4.TabIndex = 20
        Me.Lab_pr4.Text = "PR4"
        '
        'Lab_pr3
        '
        Me.Lab_pr3.AutoSize = True
        Me.Lab_pr3.BackColor = System.Drawing.Color.Transparent
        Me.Lab_pr3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lab_pr3.Location = New System.Drawing.Point(605, 8)
        Me.Lab_pr3.Name = "Lab_pr3"
        Me.Lab_pr3.Size = New System.Drawing.Size(29, 13)
        Me.Lab_pr3.TabIndex = 19
        Me.Lab_pr3.Text = "PR3"
        '
        'Lab_pr2
        '
        Me.Lab_pr2.AutoSize = True
        Me.Lab_pr2.BackColor = System.Drawing.Color.Transparent
        Me.Lab_pr2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lab_pr2.Location = New System.Drawing.Point(570, 8)
        Me.Lab_pr2.Name = "Lab_pr2"
        Me.Lab_pr2.Size = New System.Drawing.Size(29, 13)
        Me.Lab_pr2.TabIndex = 18
        Me.Lab_pr2.Text = "PR2"
        '
        'Lab_pr1
        '
        Me.Lab_pr1.AutoSize = True
        Me.Lab_pr1.BackColor = System.Drawing.Color.Transparent
        Me.Lab_pr1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lab_pr1.Location = New System.Drawing.Point(533, 8)
        Me.Lab_pr1.Name = "Lab_pr1"
        Me.Lab_pr1.Size = New System.Drawing.Size(29, 13)
        Me.Lab_pr1.TabIndex = 17
        Me.Lab_pr1.Text = "PR1"
        '
        'Lab_pr0
        '
        Me.Lab_pr0.AutoSize = True
        Me.Lab_pr0.BackColor = System.Drawing.Color.Transparent
        Me.Lab_pr0.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lab_pr0.Location = New System.Drawing.Point(494, 8)
        Me.Lab_pr0.Name = "Lab_pr0"
        Me.Lab_pr0.Size = New System.Drawing.Size(29, 13)
        Me.Lab_pr0.TabIndex = 16
        Me.Lab_pr0.Text = "PR0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(1096, -2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "PR0"
        Me.Label5.Visible = False
        '
        'Txt_Pranklserver
        '
        Me.Txt_Pranklserver.Location = New System.Drawing.Point(1141, -5)
        Me.Txt_Pranklserver.Name = "Txt_Pranklserver"
        Me.Txt_Pranklserver.Size = New System.Drawing.Size(10, 21)
        Me.Txt_Pranklserver.TabIndex = 14
        Me.Txt_Pranklserver.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.ForeColor = System.Drawing.Color.DarkRed
        Me.Label4.Location = New System.Drawing.Point(374, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Online Database"
        Me.Label4.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(374, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Local Database "
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(991, 4)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(166, 29)
        Me.Button12.TabIndex = 13
        Me.Button12.Text = "Button12"
        Me.Button12.UseVisualStyleBackColor = True
        Me.Button12.Visible = False
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(1150, 1)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(27, 10)
        Me.Button7.TabIndex = 4
        Me.Button7.Text = "Add Info."
        Me.Button7.UseVisualStyleBackColor = True
        Me.Button7.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(1008, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 13)
        Me.Label2.TabIndex = 9
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.PeachPuff
        Me.Button11.BackgroundImage = My.Resources.Resources.refresh_icon
        Me.Button11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button11.Location = New System.Drawing.Point(246, 1)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(52, 43)
        Me.Button11.TabIndex = 11
        Me.Button11.Tag = "refresh"
        Me.ToolTip1.SetToolTip(Me.Button11, "Refresh")
        Me.Button11.UseVisualStyleBackColor = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(1163, 9)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(86, 20)
        Me.ProgressBar1.TabIndex = 10
        Me.ProgressBar1.UseWaitCursor = True
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.PeachPuff
        Me.Button9.BackgroundImage = My.Resources.Resources._Stop
        Me.Button9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button9.Location = New System.Drawing.Point(189, 0)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(51, 44)
        Me.Button9.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.Button9, "Stop")
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.SystemColors.Control
        Me.Button10.BackgroundImage = My.Resources.Resources.forward_icon
        Me.Button10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button10.Location = New System.Drawing.Point(132, 0)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(51, 44)
        Me.Button10.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.Button10, "Forward")
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.SystemColors.Control
        Me.Button8.BackgroundImage = My.Resources.Resources.back_icon
        Me.Button8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button8.Location = New System.Drawing.Point(75, 0)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(51, 44)
        Me.Button8.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.Button8, "Back")
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.SystemColors.Control
        Me.Button6.BackgroundImage = My.Resources.Resources.home
        Me.Button6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button6.Location = New System.Drawing.Point(18, -1)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(51, 44)
        Me.Button6.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.Button6, "Home")
        Me.Button6.UseVisualStyleBackColor = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 103)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(1256, 308)
        Me.WebBrowser1.TabIndex = 10
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.PeachPuff
        Me.Button5.BackgroundImage = My.Resources.Resources.accept
        Me.Button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Button5.Location = New System.Drawing.Point(304, 0)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(51, 44)
        Me.Button5.TabIndex = 12
        Me.Button5.Text = "Fill"
        Me.ToolTip1.SetToolTip(Me.Button5, "Fill")
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Txt_Pranklocal
        '
        Me.Txt_Pranklocal.Location = New System.Drawing.Point(1128, -5)
        Me.Txt_Pranklocal.Name = "Txt_Pranklocal"
        Me.Txt_Pranklocal.Size = New System.Drawing.Size(10, 21)
        Me.Txt_Pranklocal.TabIndex = 2
        Me.Txt_Pranklocal.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.ToolStripButton1, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripButton7, Me.ToolStripLabel1, Me.ToolStripButton10, Me.ToolStripButton12, Me.ToolStripButton11, Me.ToolStripButton9, Me.ToolStripButton8, Me.ToolStripLabel2})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Table
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1256, 103)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 4)
        Me.ToolStripButton2.Text = "ToolStripButton2"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 4)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 4)
        Me.ToolStripButton3.Text = "ToolStripButton3"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 4)
        Me.ToolStripButton4.Text = "ToolStripButton4"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 4)
        Me.ToolStripButton5.Text = "ToolStripButton5"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(23, 4)
        Me.ToolStripButton6.Text = "ToolStripButton6"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(23, 4)
        Me.ToolStripButton7.Text = "ToolStripButton7"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(95, 13)
        Me.ToolStripLabel1.Text = "ToolStripLabel1"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(23, 4)
        Me.ToolStripButton10.Text = "ToolStripButton6"
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(23, 4)
        Me.ToolStripButton12.Text = "ToolStripButton6"
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(23, 4)
        Me.ToolStripButton11.Text = "ToolStripButton6"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(23, 4)
        Me.ToolStripButton9.Text = "ToolStripButton6"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(23, 4)
        Me.ToolStripButton8.Text = "ToolStripButton6"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.BackgroundImage = My.Resources.Resources.Med_sites
        Me.ToolStripLabel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStripLabel2.IsLink = True
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(0, 0)
        '
        'PopupNotifier1
        '
        Me.PopupNotifier1.BodyColor = System.Drawing.Color.LightSkyBlue
        Me.PopupNotifier1.ButtonHoverColor = System.Drawing.Color.GreenYellow
        Me.PopupNotifier1.ContentColor = System.Drawing.Color.Black
        Me.PopupNotifier1.ContentFont = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PopupNotifier1.ContentText = "A New Update is available, To Start Updating your Software Click Here."
        Me.PopupNotifier1.HeaderColor = System.Drawing.Color.Orange
        Me.PopupNotifier1.Image = Nothing
        Me.PopupNotifier1.ImagePosition = New System.Drawing.Point(12, 21)
        Me.PopupNotifier1.ImageSize = New System.Drawing.Size(32, 32)
        Me.PopupNotifier1.LinkHoverColor = System.Drawing.Color.Black
        Me.PopupNotifier1.OptionsMenu = Nothing
        Me.PopupNotifier1.Size = New System.Drawing.Size(400, 100)
        Me.PopupNotifier1.TextPadding = New System.Windows.Forms.Padding(0)
        Me.PopupNotifier1.TitleColor = System.Drawing.Color.Blue
        Me.PopupNotifier1.TitleFont = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.PopupNotifier1.TitleText = "SolroDor "
        '
        'Main
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1256, 716)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.name = "Main"
        Me.Text = "SolroDor"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ContextMenuStrip2.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
