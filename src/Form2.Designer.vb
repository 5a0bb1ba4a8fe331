Partial Class Form2
    Inherits System.Windows.Forms.Form

    'NOTE: THE FOLLOWING PROCEDURE IS REQUIRED BY THE WINDOWS FORM DESIGNER
    'IT CAN BE MODIFIED USING THE WINDOWS FORM DESIGNER.  
    'DO NOT MODIFY IT USING THE CODE EDITOR.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle57 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle58 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle59 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle60 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle61 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle62 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle63 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle64 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle2 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle3 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle4 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle5 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle6 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle7 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle8 = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddDirectoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.cEncode = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.cFilename = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cDuration = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cFramerate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cResolution = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cColorSpace = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cBitrate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cSize = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cOutput = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.cProgress = New Dalritec.DataGridViewPercentageColumn()
        Me.cCancel = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.tbClose = New System.Windows.Forms.PictureBox()
        Me.PicBorderTopGrid = New System.Windows.Forms.PictureBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CPUCores = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmbCommonPreset = New System.Windows.Forms.ComboBox()
        Me.BtnUnselect = New System.Windows.Forms.Button()
        Me.BtnSelectAll = New System.Windows.Forms.Button()
        Me.BtnEncode = New System.Windows.Forms.Button()
        Me.tbMinimize = New System.Windows.Forms.PictureBox()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewPercentageColumn1 = New Dalritec.DataGridViewPercentageColumn()
        Me.tiProgress = New System.Windows.Forms.Timer(Me.components)
        Me.PnlDetails = New System.Windows.Forms.Panel()
        Me.PnlPresetFpsVelocity = New System.Windows.Forms.Panel()
        Me.Velocity = New System.Windows.Forms.NumericUpDown()
        Me.FPS = New System.Windows.Forms.NumericUpDown()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LblPreset = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PnlOutput = New System.Windows.Forms.Panel()
        Me.TxtDestinationFile = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.BtnSetOutputFile = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ResizeB3 = New System.Windows.Forms.PictureBox()
        Me.ResizeB2 = New System.Windows.Forms.PictureBox()
        Me.ResizeB1 = New System.Windows.Forms.PictureBox()
        Me.ResizeA3 = New System.Windows.Forms.PictureBox()
        Me.ResizeA2 = New System.Windows.Forms.PictureBox()
        Me.ResizeA1 = New System.Windows.Forms.PictureBox()
        Me.ResizeB = New System.Windows.Forms.PictureBox()
        Me.ResizeA = New System.Windows.Forms.PictureBox()
        Me.ThumbnailEnd = New System.Windows.Forms.PictureBox()
        Me.ThumbnailStart = New System.Windows.Forms.PictureBox()
        Me.LblTime2Value = New System.Windows.Forms.Label()
        Me.LblTime2 = New System.Windows.Forms.Label()
        Me.LblTime1Value = New System.Windows.Forms.Label()
        Me.LblTime1 = New System.Windows.Forms.Label()
        Me.LblTime3Value = New System.Windows.Forms.Label()
        Me.LblTime3 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.HScrollBar2 = New CustomScrollBar.ScrollBarEx()
        Me.HScrollBar1 = New CustomScrollBar.ScrollBarEx()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.LblTimeEnd = New System.Windows.Forms.Label()
        Me.LblFrameEnd = New System.Windows.Forms.Label()
        Me.FrameEnd = New System.Windows.Forms.NumericUpDown()
        Me.LblTimeStart = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.FrameStart = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.TIThumbnail = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.tbMaximize = New System.Windows.Forms.PictureBox()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBorderTopGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.CPUCores, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMinimize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDetails.SuspendLayout()
        Me.PnlPresetFpsVelocity.SuspendLayout()
        CType(Me.Velocity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FPS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlOutput.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.ResizeB3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResizeB2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResizeB1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResizeA3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResizeA2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResizeA1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResizeB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResizeA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ThumbnailEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ThumbnailStart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.FrameEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FrameStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMaximize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(6, 2, 0, 8)
        Me.MenuStrip1.Size = New System.Drawing.Size(916, 29)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddToolStripMenuItem, Me.AddDirectoryToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 19)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'AddToolStripMenuItem
        '
        Me.AddToolStripMenuItem.Name = "AddToolStripMenuItem"
        Me.AddToolStripMenuItem.ShortcutKeyDisplayString = "Ctrl + O"
        Me.AddToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.AddToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.AddToolStripMenuItem.Text = "Add / Open File/s"
        '
        'AddDirectoryToolStripMenuItem
        '
        Me.AddDirectoryToolStripMenuItem.Name = "AddDirectoryToolStripMenuItem"
        Me.AddDirectoryToolStripMenuItem.ShortcutKeyDisplayString = "Ctrl + D"
        Me.AddDirectoryToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.AddDirectoryToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.AddDirectoryToolStripMenuItem.Text = "Add Directory"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Margin = New System.Windows.Forms.Padding(400, 0, 0, 0)
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(52, 19)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowDrop = True
        Me.DataGridView1.AllowUserToAddRows = False
        DataGridViewCellStyle56.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle56.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle56.SelectionBackColor = System.Drawing.Color.Black
        DataGridViewCellStyle56.SelectionForeColor = System.Drawing.Color.White
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle56
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cEncode, Me.cFilename, Me.cDuration, Me.cFramerate, Me.cResolution, Me.cColorSpace, Me.cBitrate, Me.cSize, Me.cOutput, Me.cProgress, Me.cCancel})
        Me.DataGridView1.Location = New System.Drawing.Point(-1, 61)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        DataGridViewCellStyle57.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle57.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle57.SelectionBackColor = System.Drawing.Color.Black
        DataGridViewCellStyle57.SelectionForeColor = System.Drawing.Color.White
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle57
        Me.DataGridView1.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DataGridView1.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.DataGridView1.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Maroon
        Me.DataGridView1.Size = New System.Drawing.Size(1050, 120)
        Me.DataGridView1.TabIndex = 4
        '
        'cEncode
        '
        Me.cEncode.HeaderText = ""
        Me.cEncode.Name = "cEncode"
        Me.cEncode.Width = 25
        '
        'cFilename
        '
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.cFilename.DefaultCellStyle = DataGridViewCellStyle58
        Me.cFilename.HeaderText = "Filename"
        Me.cFilename.Name = "cFilename"
        Me.cFilename.ReadOnly = True
        Me.cFilename.Width = 280
        '
        'cDuration
        '
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cDuration.DefaultCellStyle = DataGridViewCellStyle59
        Me.cDuration.HeaderText = "Duration"
        Me.cDuration.Name = "cDuration"
        Me.cDuration.ReadOnly = True
        Me.cDuration.Width = 70
        '
        'cFramerate
        '
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cFramerate.DefaultCellStyle = DataGridViewCellStyle60
        Me.cFramerate.HeaderText = "Framerate"
        Me.cFramerate.Name = "cFramerate"
        Me.cFramerate.ReadOnly = True
        Me.cFramerate.Width = 70
        '
        'cResolution
        '
        DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cResolution.DefaultCellStyle = DataGridViewCellStyle61
        Me.cResolution.HeaderText = "Resolution"
        Me.cResolution.Name = "cResolution"
        Me.cResolution.ReadOnly = True
        Me.cResolution.Width = 70
        '
        'cColorSpace
        '
        Me.cColorSpace.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.cColorSpace.DefaultCellStyle = DataGridViewCellStyle62
        Me.cColorSpace.FillWeight = 85.0!
        Me.cColorSpace.HeaderText = "Color Space"
        Me.cColorSpace.Name = "cColorSpace"
        Me.cColorSpace.ReadOnly = True
        Me.cColorSpace.Width = 90
        '
        'cBitrate
        '
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cBitrate.DefaultCellStyle = DataGridViewCellStyle63
        Me.cBitrate.HeaderText = "Bitrate"
        Me.cBitrate.Name = "cBitrate"
        Me.cBitrate.ReadOnly = True
        Me.cBitrate.Width = 70
        '
        'cSize
        '
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cSize.DefaultCellStyle = DataGridViewCellStyle64
        Me.cSize.HeaderText = "Size"
        Me.cSize.Name = "cSize"
        Me.cSize.ReadOnly = True
        Me.cSize.Width = 60
        '
        'cOutput
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cOutput.DefaultCellStyle = DataGridViewCellStyle1
        Me.cOutput.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.cOutput.DisplayStyleForCurrentCellOnly = True
        Me.cOutput.HeaderText = "OUTPUT"
        Me.cOutput.Items.AddRange(New Object() {"PRORES 4444", "PRORES 422", "AVID DNxHD"})
        Me.cOutput.Name = "cOutput"
        Me.cOutput.Width = 140
        '
        'cProgress
        '
        Me.cProgress.HeaderText = ""
        Me.cProgress.Name = "cProgress"
        Me.cProgress.ReadOnly = True
        Me.cProgress.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cProgress.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'cCancel
        '
        Me.cCancel.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.cCancel.HeaderText = ""
        Me.cCancel.Name = "cCancel"
        Me.cCancel.Text = "Cancel"
        Me.cCancel.Width = 70
        '
        'tbClose
        '
        Me.tbClose.Image = My.Resources.Resources.tb_close
        Me.tbClose.Location = New System.Drawing.Point(859, 4)
        Me.tbClose.Name = "tbClose"
        Me.tbClose.Size = New System.Drawing.Size(31, 17)
        Me.tbClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.tbClose.TabIndex = 10
        Me.tbClose.TabStop = False
        '
        'PicBorderTopGrid
        '
        Me.PicBorderTopGrid.Image = My.Resources.Resources.border
        Me.PicBorderTopGrid.Location = New System.Drawing.Point(1, 56)
        Me.PicBorderTopGrid.Name = "PicBorderTopGrid"
        Me.PicBorderTopGrid.Size = New System.Drawing.Size(900, 6)
        Me.PicBorderTopGrid.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBorderTopGrid.TabIndex = 11
        Me.PicBorderTopGrid.TabStop = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Filter = "Supported Video Sources (*.avi;*.wmv;*.mp4;*.flv;*.asf;*.flac;*.vob;*.mts;*.m2ts;" & _
            "*.3gp;*.mov)|*.avi;*.wmv;*.mp4;*.flv;*.asf;*.flac;*.vob;*.mts;*.m2ts;*.3gp;*.mov"
        Me.OpenFileDialog1.Multiselect = True
        '
        'label1
        '
        Me.label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.ForeColor = System.Drawing.Color.White
        Me.label1.Location = New System.Drawing.Point(0, 29)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(916, 19)
        Me.label1.TabIndex = 7
        Me.label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CPUCores)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.CmbCommonPreset)
        Me.GroupBox1.Controls.Add(Me.BtnUnselect)
        Me.GroupBox1.Controls.Add(Me.BtnSelectAll)
        Me.GroupBox1.Controls.Add(Me.BtnEncode)
        Me.GroupBox1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBox1.Location = New System.Drawing.Point(0, 386)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(916, 44)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        '
        'CPUCores
        '
        Me.CPUCores.Location = New System.Drawing.Point(656, 13)
        Me.CPUCores.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.CPUCores.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.CPUCores.Name = "CPUCores"
        Me.CPUCores.Size = New System.Drawing.Size(43, 20)
        Me.CPUCores.TabIndex = 20
        Me.CPUCores.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CPUCores.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(593, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 13)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "CPU Cores"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(230, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 17)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = " Common Preset   "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbCommonPreset
        '
        Me.CmbCommonPreset.BackColor = System.Drawing.Color.White
        Me.CmbCommonPreset.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCommonPreset.FormattingEnabled = True
        Me.CmbCommonPreset.Items.AddRange(New Object() {"PRORES 4444", "PRORES 422", "AVID DNxHD"})
        Me.CmbCommonPreset.Location = New System.Drawing.Point(329, 12)
        Me.CmbCommonPreset.Name = "CmbCommonPreset"
        Me.CmbCommonPreset.Size = New System.Drawing.Size(248, 21)
        Me.CmbCommonPreset.TabIndex = 17
        '
        'BtnUnselect
        '
        Me.BtnUnselect.Location = New System.Drawing.Point(114, 11)
        Me.BtnUnselect.Name = "BtnUnselect"
        Me.BtnUnselect.Size = New System.Drawing.Size(100, 23)
        Me.BtnUnselect.TabIndex = 16
        Me.BtnUnselect.Text = "Unselect"
        Me.BtnUnselect.UseVisualStyleBackColor = True
        '
        'BtnSelectAll
        '
        Me.BtnSelectAll.Location = New System.Drawing.Point(10, 11)
        Me.BtnSelectAll.Name = "BtnSelectAll"
        Me.BtnSelectAll.Size = New System.Drawing.Size(100, 23)
        Me.BtnSelectAll.TabIndex = 15
        Me.BtnSelectAll.Text = "Select all"
        Me.BtnSelectAll.UseVisualStyleBackColor = True
        '
        'BtnEncode
        '
        Me.BtnEncode.Location = New System.Drawing.Point(759, 7)
        Me.BtnEncode.Name = "BtnEncode"
        Me.BtnEncode.Size = New System.Drawing.Size(131, 30)
        Me.BtnEncode.TabIndex = 14
        Me.BtnEncode.Text = "Encode"
        Me.BtnEncode.UseVisualStyleBackColor = True
        '
        'tbMinimize
        '
        Me.tbMinimize.Image = My.Resources.Resources.tb_minimize
        Me.tbMinimize.Location = New System.Drawing.Point(789, 4)
        Me.tbMinimize.Name = "tbMinimize"
        Me.tbMinimize.Size = New System.Drawing.Size(31, 17)
        Me.tbMinimize.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.tbMinimize.TabIndex = 15
        Me.tbMinimize.TabStop = False
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn1.HeaderText = "Filename"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 300
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn2.HeaderText = "Duration"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 70
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn3.HeaderText = "Framerate"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 70
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn4.HeaderText = "Resolution"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 70
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn5.FillWeight = 85.0!
        Me.DataGridViewTextBoxColumn5.HeaderText = "Color Space"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn6.HeaderText = "Bitrate"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 70
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn7.HeaderText = "Size"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 60
        '
        'DataGridViewPercentageColumn1
        '
        Me.DataGridViewPercentageColumn1.HeaderText = ""
        Me.DataGridViewPercentageColumn1.Name = "DataGridViewPercentageColumn1"
        Me.DataGridViewPercentageColumn1.ReadOnly = True
        Me.DataGridViewPercentageColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewPercentageColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'tiProgress
        '
        Me.tiProgress.Interval = 1000
        '
        'PnlDetails
        '
        Me.PnlDetails.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PnlDetails.Controls.Add(Me.PnlPresetFpsVelocity)
        Me.PnlDetails.Controls.Add(Me.PnlOutput)
        Me.PnlDetails.Controls.Add(Me.Panel1)
        Me.PnlDetails.Controls.Add(Me.Panel2)
        Me.PnlDetails.Controls.Add(Me.ComboBox2)
        Me.PnlDetails.Controls.Add(Me.Label13)
        Me.PnlDetails.Controls.Add(Me.Label12)
        Me.PnlDetails.Controls.Add(Me.PictureBox4)
        Me.PnlDetails.Controls.Add(Me.Label11)
        Me.PnlDetails.Controls.Add(Me.Label10)
        Me.PnlDetails.Controls.Add(Me.PictureBox3)
        Me.PnlDetails.Controls.Add(Me.ComboBox1)
        Me.PnlDetails.Controls.Add(Me.Label9)
        Me.PnlDetails.Controls.Add(Me.Label8)
        Me.PnlDetails.Controls.Add(Me.Label6)
        Me.PnlDetails.Controls.Add(Me.Label5)
        Me.PnlDetails.Controls.Add(Me.PictureBox2)
        Me.PnlDetails.Controls.Add(Me.PictureBox5)
        Me.PnlDetails.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDetails.Location = New System.Drawing.Point(0, 200)
        Me.PnlDetails.Name = "PnlDetails"
        Me.PnlDetails.Size = New System.Drawing.Size(916, 186)
        Me.PnlDetails.TabIndex = 16
        '
        'PnlPresetFpsVelocity
        '
        Me.PnlPresetFpsVelocity.Controls.Add(Me.Velocity)
        Me.PnlPresetFpsVelocity.Controls.Add(Me.FPS)
        Me.PnlPresetFpsVelocity.Controls.Add(Me.Label15)
        Me.PnlPresetFpsVelocity.Controls.Add(Me.Label7)
        Me.PnlPresetFpsVelocity.Controls.Add(Me.LblPreset)
        Me.PnlPresetFpsVelocity.Controls.Add(Me.Label3)
        Me.PnlPresetFpsVelocity.Enabled = False
        Me.PnlPresetFpsVelocity.Location = New System.Drawing.Point(2, 2)
        Me.PnlPresetFpsVelocity.Name = "PnlPresetFpsVelocity"
        Me.PnlPresetFpsVelocity.Size = New System.Drawing.Size(505, 31)
        Me.PnlPresetFpsVelocity.TabIndex = 46
        '
        'Velocity
        '
        Me.Velocity.Location = New System.Drawing.Point(388, 6)
        Me.Velocity.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.Velocity.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.Velocity.Name = "Velocity"
        Me.Velocity.Size = New System.Drawing.Size(46, 20)
        Me.Velocity.TabIndex = 38
        Me.Velocity.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'FPS
        '
        Me.FPS.Location = New System.Drawing.Point(279, 6)
        Me.FPS.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.FPS.Name = "FPS"
        Me.FPS.Size = New System.Drawing.Size(40, 20)
        Me.FPS.TabIndex = 36
        Me.FPS.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(338, 9)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(44, 13)
        Me.Label15.TabIndex = 34
        Me.Label15.Text = "Velocity"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(246, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 13)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "FPS"
        '
        'LblPreset
        '
        Me.LblPreset.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.LblPreset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPreset.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblPreset.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LblPreset.ForeColor = System.Drawing.Color.Silver
        Me.LblPreset.Location = New System.Drawing.Point(95, 5)
        Me.LblPreset.Name = "LblPreset"
        Me.LblPreset.Size = New System.Drawing.Size(145, 21)
        Me.LblPreset.TabIndex = 31
        Me.LblPreset.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(3, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 13)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "Selected Preset : "
        '
        'PnlOutput
        '
        Me.PnlOutput.Controls.Add(Me.TxtDestinationFile)
        Me.PnlOutput.Controls.Add(Me.Label20)
        Me.PnlOutput.Controls.Add(Me.BtnSetOutputFile)
        Me.PnlOutput.Controls.Add(Me.Label18)
        Me.PnlOutput.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlOutput.Location = New System.Drawing.Point(0, 106)
        Me.PnlOutput.Name = "PnlOutput"
        Me.PnlOutput.Size = New System.Drawing.Size(508, 24)
        Me.PnlOutput.TabIndex = 44
        Me.PnlOutput.Visible = False
        '
        'TxtDestinationFile
        '
        Me.TxtDestinationFile.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.TxtDestinationFile.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtDestinationFile.ForeColor = System.Drawing.Color.Silver
        Me.TxtDestinationFile.Location = New System.Drawing.Point(100, 7)
        Me.TxtDestinationFile.Name = "TxtDestinationFile"
        Me.TxtDestinationFile.Size = New System.Drawing.Size(250, 13)
        Me.TxtDestinationFile.TabIndex = 53
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.Label20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label20.Location = New System.Drawing.Point(95, 3)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(255, 22)
        Me.Label20.TabIndex = 52
        '
        'BtnSetOutputFile
        '
        Me.BtnSetOutputFile.Location = New System.Drawing.Point(350, 1)
        Me.BtnSetOutputFile.Name = "BtnSetOutputFile"
        Me.BtnSetOutputFile.Size = New System.Drawing.Size(62, 23)
        Me.BtnSetOutputFile.TabIndex = 50
        Me.BtnSetOutputFile.Text = "Set"
        Me.BtnSetOutputFile.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(27, 7)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(68, 13)
        Me.Label18.TabIndex = 49
        Me.Label18.Text = "Output file : "
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ResizeB3)
        Me.Panel1.Controls.Add(Me.ResizeB2)
        Me.Panel1.Controls.Add(Me.ResizeB1)
        Me.Panel1.Controls.Add(Me.ResizeA3)
        Me.Panel1.Controls.Add(Me.ResizeA2)
        Me.Panel1.Controls.Add(Me.ResizeA1)
        Me.Panel1.Controls.Add(Me.ResizeB)
        Me.Panel1.Controls.Add(Me.ResizeA)
        Me.Panel1.Controls.Add(Me.ThumbnailEnd)
        Me.Panel1.Controls.Add(Me.ThumbnailStart)
        Me.Panel1.Controls.Add(Me.LblTime2Value)
        Me.Panel1.Controls.Add(Me.LblTime2)
        Me.Panel1.Controls.Add(Me.LblTime1Value)
        Me.Panel1.Controls.Add(Me.LblTime1)
        Me.Panel1.Controls.Add(Me.LblTime3Value)
        Me.Panel1.Controls.Add(Me.LblTime3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(508, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(408, 130)
        Me.Panel1.TabIndex = 43
        '
        'ResizeB3
        '
        Me.ResizeB3.BackColor = System.Drawing.Color.Gray
        Me.ResizeB3.Location = New System.Drawing.Point(368, 158)
        Me.ResizeB3.Name = "ResizeB3"
        Me.ResizeB3.Size = New System.Drawing.Size(8, 8)
        Me.ResizeB3.TabIndex = 55
        Me.ResizeB3.TabStop = False
        '
        'ResizeB2
        '
        Me.ResizeB2.BackColor = System.Drawing.Color.Gray
        Me.ResizeB2.Location = New System.Drawing.Point(355, 158)
        Me.ResizeB2.Name = "ResizeB2"
        Me.ResizeB2.Size = New System.Drawing.Size(8, 8)
        Me.ResizeB2.TabIndex = 56
        Me.ResizeB2.TabStop = False
        '
        'ResizeB1
        '
        Me.ResizeB1.BackColor = System.Drawing.Color.Black
        Me.ResizeB1.Location = New System.Drawing.Point(342, 158)
        Me.ResizeB1.Name = "ResizeB1"
        Me.ResizeB1.Size = New System.Drawing.Size(8, 8)
        Me.ResizeB1.TabIndex = 54
        Me.ResizeB1.TabStop = False
        '
        'ResizeA3
        '
        Me.ResizeA3.BackColor = System.Drawing.Color.Gray
        Me.ResizeA3.Location = New System.Drawing.Point(179, 158)
        Me.ResizeA3.Name = "ResizeA3"
        Me.ResizeA3.Size = New System.Drawing.Size(8, 8)
        Me.ResizeA3.TabIndex = 53
        Me.ResizeA3.TabStop = False
        '
        'ResizeA2
        '
        Me.ResizeA2.BackColor = System.Drawing.Color.Gray
        Me.ResizeA2.Location = New System.Drawing.Point(166, 158)
        Me.ResizeA2.Name = "ResizeA2"
        Me.ResizeA2.Size = New System.Drawing.Size(8, 8)
        Me.ResizeA2.TabIndex = 53
        Me.ResizeA2.TabStop = False
        '
        'ResizeA1
        '
        Me.ResizeA1.BackColor = System.Drawing.Color.Black
        Me.ResizeA1.Location = New System.Drawing.Point(153, 158)
        Me.ResizeA1.Name = "ResizeA1"
        Me.ResizeA1.Size = New System.Drawing.Size(8, 8)
        Me.ResizeA1.TabIndex = 52
        Me.ResizeA1.TabStop = False
        '
        'ResizeB
        '
        Me.ResizeB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResizeB.Image = CType(resources.GetObject("ResizeB.Image"), System.Drawing.Image)
        Me.ResizeB.Location = New System.Drawing.Point(383, 61)
        Me.ResizeB.Name = "ResizeB"
        Me.ResizeB.Size = New System.Drawing.Size(19, 20)
        Me.ResizeB.TabIndex = 51
        Me.ResizeB.TabStop = False
        '
        'ResizeA
        '
        Me.ResizeA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResizeA.Image = CType(resources.GetObject("ResizeA.Image"), System.Drawing.Image)
        Me.ResizeA.Location = New System.Drawing.Point(383, 35)
        Me.ResizeA.Name = "ResizeA"
        Me.ResizeA.Size = New System.Drawing.Size(19, 20)
        Me.ResizeA.TabIndex = 50
        Me.ResizeA.TabStop = False
        '
        'ThumbnailEnd
        '
        Me.ThumbnailEnd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ThumbnailEnd.Location = New System.Drawing.Point(192, 30)
        Me.ThumbnailEnd.Name = "ThumbnailEnd"
        Me.ThumbnailEnd.Size = New System.Drawing.Size(185, 127)
        Me.ThumbnailEnd.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ThumbnailEnd.TabIndex = 49
        Me.ThumbnailEnd.TabStop = False
        '
        'ThumbnailStart
        '
        Me.ThumbnailStart.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ThumbnailStart.Location = New System.Drawing.Point(3, 30)
        Me.ThumbnailStart.Name = "ThumbnailStart"
        Me.ThumbnailStart.Size = New System.Drawing.Size(185, 127)
        Me.ThumbnailStart.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ThumbnailStart.TabIndex = 48
        Me.ThumbnailStart.TabStop = False
        '
        'LblTime2Value
        '
        Me.LblTime2Value.AutoSize = True
        Me.LblTime2Value.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTime2Value.ForeColor = System.Drawing.Color.White
        Me.LblTime2Value.Location = New System.Drawing.Point(202, 11)
        Me.LblTime2Value.Name = "LblTime2Value"
        Me.LblTime2Value.Size = New System.Drawing.Size(47, 13)
        Me.LblTime2Value.TabIndex = 38
        Me.LblTime2Value.Text = "00'00'00"
        '
        'LblTime2
        '
        Me.LblTime2.AutoSize = True
        Me.LblTime2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTime2.ForeColor = System.Drawing.Color.White
        Me.LblTime2.Location = New System.Drawing.Point(143, 10)
        Me.LblTime2.Name = "LblTime2"
        Me.LblTime2.Size = New System.Drawing.Size(60, 13)
        Me.LblTime2.TabIndex = 37
        Me.LblTime2.Text = "Remaining:"
        '
        'LblTime1Value
        '
        Me.LblTime1Value.AutoSize = True
        Me.LblTime1Value.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTime1Value.ForeColor = System.Drawing.Color.White
        Me.LblTime1Value.Location = New System.Drawing.Point(85, 10)
        Me.LblTime1Value.Name = "LblTime1Value"
        Me.LblTime1Value.Size = New System.Drawing.Size(47, 13)
        Me.LblTime1Value.TabIndex = 36
        Me.LblTime1Value.Text = "00'00'00"
        '
        'LblTime1
        '
        Me.LblTime1.AutoSize = True
        Me.LblTime1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTime1.ForeColor = System.Drawing.Color.White
        Me.LblTime1.Location = New System.Drawing.Point(15, 9)
        Me.LblTime1.Name = "LblTime1"
        Me.LblTime1.Size = New System.Drawing.Size(71, 13)
        Me.LblTime1.TabIndex = 35
        Me.LblTime1.Text = "Elapsed time:"
        '
        'LblTime3Value
        '
        Me.LblTime3Value.AutoSize = True
        Me.LblTime3Value.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTime3Value.ForeColor = System.Drawing.Color.White
        Me.LblTime3Value.Location = New System.Drawing.Point(335, 11)
        Me.LblTime3Value.Name = "LblTime3Value"
        Me.LblTime3Value.Size = New System.Drawing.Size(51, 13)
        Me.LblTime3Value.TabIndex = 34
        Me.LblTime3Value.Text = "00:00:00"
        '
        'LblTime3
        '
        Me.LblTime3.AutoSize = True
        Me.LblTime3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTime3.ForeColor = System.Drawing.Color.White
        Me.LblTime3.Location = New System.Drawing.Point(259, 10)
        Me.LblTime3.Name = "LblTime3"
        Me.LblTime3.Size = New System.Drawing.Size(73, 13)
        Me.LblTime3.TabIndex = 33
        Me.LblTime3.Text = "Completed in:"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.HScrollBar2)
        Me.Panel2.Controls.Add(Me.HScrollBar1)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Enabled = False
        Me.Panel2.Location = New System.Drawing.Point(0, 130)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(916, 56)
        Me.Panel2.TabIndex = 42
        '
        'HScrollBar2
        '
        Me.HScrollBar2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.HScrollBar2.Location = New System.Drawing.Point(95, 29)
        Me.HScrollBar2.Maximum = 1000000000
        Me.HScrollBar2.Name = "HScrollBar2"
        Me.HScrollBar2.Orientation = CustomScrollBar.ScrollBarOrientation.Horizontal
        Me.HScrollBar2.Size = New System.Drawing.Size(649, 19)
        Me.HScrollBar2.TabIndex = 51
        '
        'HScrollBar1
        '
        Me.HScrollBar1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.HScrollBar1.Location = New System.Drawing.Point(95, 5)
        Me.HScrollBar1.Maximum = 1000000000
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Orientation = CustomScrollBar.ScrollBarOrientation.Horizontal
        Me.HScrollBar1.Size = New System.Drawing.Size(649, 19)
        Me.HScrollBar1.TabIndex = 44
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.LblTimeEnd)
        Me.Panel3.Controls.Add(Me.LblFrameEnd)
        Me.Panel3.Controls.Add(Me.FrameEnd)
        Me.Panel3.Controls.Add(Me.LblTimeStart)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.FrameStart)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(749, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(167, 56)
        Me.Panel3.TabIndex = 50
        '
        'LblTimeEnd
        '
        Me.LblTimeEnd.AutoSize = True
        Me.LblTimeEnd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTimeEnd.ForeColor = System.Drawing.Color.White
        Me.LblTimeEnd.Location = New System.Drawing.Point(97, 32)
        Me.LblTimeEnd.Name = "LblTimeEnd"
        Me.LblTimeEnd.Size = New System.Drawing.Size(65, 13)
        Me.LblTimeEnd.TabIndex = 54
        Me.LblTimeEnd.Text = "( 00:00:00 )"
        '
        'LblFrameEnd
        '
        Me.LblFrameEnd.AutoSize = True
        Me.LblFrameEnd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFrameEnd.ForeColor = System.Drawing.Color.White
        Me.LblFrameEnd.Location = New System.Drawing.Point(60, 31)
        Me.LblFrameEnd.Name = "LblFrameEnd"
        Me.LblFrameEnd.Size = New System.Drawing.Size(35, 13)
        Me.LblFrameEnd.TabIndex = 53
        Me.LblFrameEnd.Text = "frame"
        '
        'FrameEnd
        '
        Me.FrameEnd.Location = New System.Drawing.Point(2, 29)
        Me.FrameEnd.Name = "FrameEnd"
        Me.FrameEnd.Size = New System.Drawing.Size(54, 20)
        Me.FrameEnd.TabIndex = 52
        '
        'LblTimeStart
        '
        Me.LblTimeStart.AutoSize = True
        Me.LblTimeStart.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTimeStart.ForeColor = System.Drawing.Color.White
        Me.LblTimeStart.Location = New System.Drawing.Point(97, 7)
        Me.LblTimeStart.Name = "LblTimeStart"
        Me.LblTimeStart.Size = New System.Drawing.Size(65, 13)
        Me.LblTimeStart.TabIndex = 51
        Me.LblTimeStart.Text = "( 00:00:00 )"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(60, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(35, 13)
        Me.Label17.TabIndex = 50
        Me.Label17.Text = "frame"
        '
        'FrameStart
        '
        Me.FrameStart.Location = New System.Drawing.Point(2, 4)
        Me.FrameStart.Name = "FrameStart"
        Me.FrameStart.Size = New System.Drawing.Size(54, 20)
        Me.FrameStart.TabIndex = 49
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(20, 31)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(72, 13)
        Me.Label21.TabIndex = 45
        Me.Label21.Text = "End position :"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(14, 6)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(78, 13)
        Me.Label16.TabIndex = 40
        Me.Label16.Text = "Start position :"
        '
        'ComboBox2
        '
        Me.ComboBox2.BackColor = System.Drawing.Color.White
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"  1.33:1  (4:3) ", "  1.41:1", "  1.44:1            IMAX 70mm", "    1.5:1  (3:2)   Classic 35 mm film", "    1.6:1  (8:5)", "1.618:1            The golden ratio", "  1.66:1  (5:3)   EU Widescreen; native Super16mm", "  1.77:1 (16:9)  HD Video Standard", "  1.85:1            US widescreen cinema", "  2.39:1            Widescreen cinema standard"})
        Me.ComboBox2.Location = New System.Drawing.Point(97, 66)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(246, 21)
        Me.ComboBox2.TabIndex = 25
        Me.ComboBox2.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(33, 68)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 13)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "Aspect ratio"
        Me.Label13.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(98, 44)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(137, 13)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "RESOLUTION SELECTOR"
        Me.Label12.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Black
        Me.PictureBox4.Location = New System.Drawing.Point(27, 59)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(320, 2)
        Me.PictureBox4.TabIndex = 22
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Visible = False
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(196, 122)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(46, 21)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "1080"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label11.Visible = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(98, 122)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(46, 21)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "1920"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label10.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Black
        Me.PictureBox3.Location = New System.Drawing.Point(28, 36)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(320, 2)
        Me.PictureBox3.TabIndex = 19
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.Color.White
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"PRORES 4444", "PRORES 422", "AVID DNxHD"})
        Me.ComboBox1.Location = New System.Drawing.Point(97, 92)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(145, 21)
        Me.ComboBox1.TabIndex = 18
        Me.ComboBox1.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Gray
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(154, 126)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(36, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "height"
        Me.Label9.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Gray
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(60, 126)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "width"
        Me.Label8.Visible = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(660, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(241, 21)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "D: \Temp\Bach.mov"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(600, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Output: "
        Me.Label5.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Black
        Me.PictureBox2.Location = New System.Drawing.Point(695, 75)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(195, 140)
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Gray
        Me.PictureBox5.Location = New System.Drawing.Point(36, 117)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(246, 32)
        Me.PictureBox5.TabIndex = 26
        Me.PictureBox5.TabStop = False
        Me.PictureBox5.Visible = False
        '
        'TIThumbnail
        '
        Me.TIThumbnail.Interval = 200
        '
        'tbMaximize
        '
        Me.tbMaximize.Image = My.Resources.Resources.tb_maximize
        Me.tbMaximize.Location = New System.Drawing.Point(824, 4)
        Me.tbMaximize.Name = "tbMaximize"
        Me.tbMaximize.Size = New System.Drawing.Size(31, 17)
        Me.tbMaximize.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.tbMaximize.TabIndex = 17
        Me.tbMaximize.TabStop = False
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.bg
        Me.ClientSize = New System.Drawing.Size(916, 430)
        Me.Controls.Add(Me.tbMaximize)
        Me.Controls.Add(Me.PnlDetails)
        Me.Controls.Add(Me.tbMinimize)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PicBorderTopGrid)
        Me.Controls.Add(Me.tbClose)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(850, 450)
        Me.Name = "Form2"
        Me.Text = "Form1"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBorderTopGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.CPUCores, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMinimize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDetails.ResumeLayout(False)
        Me.PnlDetails.PerformLayout()
        Me.PnlPresetFpsVelocity.ResumeLayout(False)
        Me.PnlPresetFpsVelocity.PerformLayout()
        CType(Me.Velocity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FPS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlOutput.ResumeLayout(False)
        Me.PnlOutput.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.ResizeB3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResizeB2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResizeB1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResizeA3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResizeA2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResizeA1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResizeB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResizeA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ThumbnailEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ThumbnailStart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.FrameEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FrameStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMaximize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
