Partial Class MainWindow
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim CheckBoxProperties1 As PresentationControls.CheckBoxProperties
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainWindow))
        CheckBoxProperties1 = New PresentationControls.CheckBoxProperties()
        DataGridViewCellStyle3 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle4 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle5 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle6 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle7 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle8 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle9 = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.cProgres = New DataGridViewPercentageColumn()
        Me.cCancel = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.tbClose = New System.Windows.Forms.PictureBox()
        Me.PicBorderTopGrid = New System.Windows.Forms.PictureBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnClearAllRowsPresets = New System.Windows.Forms.Button()
        Me.CPUCores = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.CmbCommonPreset = New System.Windows.Forms.ComboBox()
        Me.BtnUnselect = New System.Windows.Forms.Button()
        Me.BtnSelectAll = New System.Windows.Forms.Button()
        Me.BtnEncode = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbMinimize = New System.Windows.Forms.PictureBox()
        Me.tiProgress = New System.Windows.Forms.Timer(Me.components)
        Me.PnlDetails = New System.Windows.Forms.Panel()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.chkCineform = New System.Windows.Forms.CheckBox()
        Me.chkXAVC = New System.Windows.Forms.CheckBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.lGamma = New System.Windows.Forms.PictureBox()
        Me.lBrightness = New System.Windows.Forms.PictureBox()
        Me.lContrast = New System.Windows.Forms.PictureBox()
        Me.lSaturation = New System.Windows.Forms.PictureBox()
        Me.ResizeM2 = New System.Windows.Forms.PictureBox()
        Me.ResizeM1 = New System.Windows.Forms.PictureBox()
        Me.ResizePB3 = New System.Windows.Forms.PictureBox()
        Me.ResizePB2 = New System.Windows.Forms.PictureBox()
        Me.ResizePB1 = New System.Windows.Forms.PictureBox()
        Me.ResizePA3 = New System.Windows.Forms.PictureBox()
        Me.ResizePA2 = New System.Windows.Forms.PictureBox()
        Me.ResizePA1 = New System.Windows.Forms.PictureBox()
        Me.chkMP = New System.Windows.Forms.CheckBox()
        Me.lblSaturation = New System.Windows.Forms.Label()
        Me.kSaturation = New AuSharp.Knob()
        Me.PreviewMP = New System.Windows.Forms.PictureBox()
        Me.lblContrast = New System.Windows.Forms.Label()
        Me.lblBrightness = New System.Windows.Forms.Label()
        Me.lblGamma = New System.Windows.Forms.Label()
        Me.kContrast = New AuSharp.Knob()
        Me.kGamma = New AuSharp.Knob()
        Me.kBrightness = New AuSharp.Knob()
        Me.LblResH = New System.Windows.Forms.Label()
        Me.lblResW = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CmbResolutions = New PresentationControls.CheckBoxComboBox()
        Me.ChkAspectToAll = New System.Windows.Forms.CheckBox()
        Me.CmbAspectRatio = New System.Windows.Forms.ComboBox()
        Me.chkDeinterlace = New System.Windows.Forms.CheckBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.ChkMatrixToAll = New System.Windows.Forms.CheckBox()
        Me.ChkMatrixToDefault = New System.Windows.Forms.CheckBox()
        Me.cmbColormatrix = New System.Windows.Forms.ComboBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.PnlPresetFpsVelocity = New System.Windows.Forms.Panel()
        Me.Velocity = New System.Windows.Forms.NumericUpDown()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.LblRaw = New System.Windows.Forms.Label()
        Me.FPS = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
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
        Me.pnlCF = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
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
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.HScrollBar2OLD = New CustomScrollBar.ScrollBarEx()
        Me.HScrollBar1OLD = New CustomScrollBar.ScrollBarEx()
        Me.TIThumbnail = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.tbMaximize = New System.Windows.Forms.PictureBox()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewPercentageColumn1 = New DataGridViewPercentageColumn()
        Me.DataGridViewPercentageColumn2 = New DataGridViewPercentageColumn()
        Me.DataGridViewPercentageColumn3 = New DataGridViewPercentageColumn()
        Me.DataGridViewPercentageColumn4 = New DataGridViewPercentageColumn()
        Me.DataGridViewPercentageColumn5 = New DataGridViewPercentageColumn()
        Me.DataGridViewPercentageColumn6 = New DataGridViewPercentageColumn()
        Me.DataGridViewPercentageColumn7 = New DataGridViewPercentageColumn()
        Me.DataGridViewPercentageColumn8 = New DataGridViewPercentageColumn()
        Me.DataGridViewPercentageColumn9 = New DataGridViewPercentageColumn()
        Me.DataGridViewPercentageColumn10 = New DataGridViewPercentageColumn()
        Me.DataGridViewPercentageColumn11 = New DataGridViewPercentageColumn()
        Me.DataGridViewPercentageColumn12 = New DataGridViewPercentageColumn()
        Me.DataGridViewPercentageColumn13 = New DataGridViewPercentageColumn()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddDirectoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddSecuenceOfImagesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuRegister = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.picBar = New System.Windows.Forms.PictureBox()
        Me.tiForm = New System.Windows.Forms.Timer(Me.components)
        Me.tiCheckh265 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlPreviews = New System.Windows.Forms.Panel()
        Me.pnlPreview2 = New System.Windows.Forms.Panel()
        Me.picPreview2 = New System.Windows.Forms.PictureBox()
        Me.pnlPreview1 = New System.Windows.Forms.Panel()
        Me.picPreview1 = New System.Windows.Forms.PictureBox()
        Me.tiValidar = New System.Windows.Forms.Timer(Me.components)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBorderTopGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.CPUCores, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMinimize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDetails.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.lGamma, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lBrightness, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lContrast, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lSaturation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResizeM2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResizeM1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResizePB3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResizePB2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResizePB1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResizePA3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResizePA2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResizePA1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PreviewMP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlPresetFpsVelocity.SuspendLayout()
        CType(Me.Velocity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FPS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlOutput.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlCF.SuspendLayout()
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
        CType(Me.tbMaximize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.picBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPreviews.SuspendLayout()
        Me.pnlPreview2.SuspendLayout()
        CType(Me.picPreview2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPreview1.SuspendLayout()
        CType(Me.picPreview1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowDrop = True
        Me.DataGridView1.AllowUserToAddRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cEncode, Me.cFilename, Me.cDuration, Me.cFramerate, Me.cResolution, Me.cColorSpace, Me.cBitrate, Me.cSize, Me.cOutput, Me.cProgres, Me.cCancel})
        Me.DataGridView1.Location = New System.Drawing.Point(-1, 61)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle2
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
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.cFilename.DefaultCellStyle = DataGridViewCellStyle3
        Me.cFilename.HeaderText = "Filename"
        Me.cFilename.Name = "cFilename"
        Me.cFilename.ReadOnly = True
        Me.cFilename.Width = 280
        '
        'cDuration
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cDuration.DefaultCellStyle = DataGridViewCellStyle4
        Me.cDuration.HeaderText = "Duration"
        Me.cDuration.Name = "cDuration"
        Me.cDuration.ReadOnly = True
        Me.cDuration.Width = 70
        '
        'cFramerate
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cFramerate.DefaultCellStyle = DataGridViewCellStyle5
        Me.cFramerate.HeaderText = "Framerate"
        Me.cFramerate.Name = "cFramerate"
        Me.cFramerate.ReadOnly = True
        Me.cFramerate.Width = 70
        '
        'cResolution
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cResolution.DefaultCellStyle = DataGridViewCellStyle6
        Me.cResolution.HeaderText = "Resolution"
        Me.cResolution.Name = "cResolution"
        Me.cResolution.ReadOnly = True
        Me.cResolution.Width = 70
        '
        'cColorSpace
        '
        Me.cColorSpace.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.cColorSpace.DefaultCellStyle = DataGridViewCellStyle7
        Me.cColorSpace.FillWeight = 85.0!
        Me.cColorSpace.HeaderText = "Color Space"
        Me.cColorSpace.Name = "cColorSpace"
        Me.cColorSpace.ReadOnly = True
        Me.cColorSpace.Width = 90
        '
        'cBitrate
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cBitrate.DefaultCellStyle = DataGridViewCellStyle8
        Me.cBitrate.HeaderText = "Bitrate"
        Me.cBitrate.Name = "cBitrate"
        Me.cBitrate.ReadOnly = True
        Me.cBitrate.Width = 70
        '
        'cSize
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cSize.DefaultCellStyle = DataGridViewCellStyle9
        Me.cSize.HeaderText = "Size"
        Me.cSize.Name = "cSize"
        Me.cSize.ReadOnly = True
        Me.cSize.Width = 60
        '
        'cOutput
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cOutput.DefaultCellStyle = DataGridViewCellStyle10
        Me.cOutput.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.cOutput.DisplayStyleForCurrentCellOnly = True
        Me.cOutput.HeaderText = "OUTPUT"
        Me.cOutput.Items.AddRange(New Object() {"PRORES 4444", "PRORES 422", "AVID DNxHD"})
        Me.cOutput.Name = "cOutput"
        Me.cOutput.Width = 140
        '
        'cProgres
        '
        Me.cProgres.HeaderText = ""
        Me.cProgres.Name = "cProgres"
        Me.cProgres.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cProgres.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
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
        Me.OpenFileDialog1.Filter = resources.GetString("OpenFileDialog1.Filter")
        Me.OpenFileDialog1.Multiselect = True
        '
        'label1
        '
        Me.label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(21, Byte), Integer))
        Me.label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.ForeColor = System.Drawing.Color.White
        Me.label1.Location = New System.Drawing.Point(0, 37)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(1274, 19)
        Me.label1.TabIndex = 7
        Me.label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnClearAllRowsPresets)
        Me.GroupBox1.Controls.Add(Me.CPUCores)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.CmbCommonPreset)
        Me.GroupBox1.Controls.Add(Me.BtnUnselect)
        Me.GroupBox1.Controls.Add(Me.BtnSelectAll)
        Me.GroupBox1.Controls.Add(Me.BtnEncode)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBox1.Location = New System.Drawing.Point(0, 504)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1274, 44)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        '
        'btnClearAllRowsPresets
        '
        Me.btnClearAllRowsPresets.Location = New System.Drawing.Point(583, 11)
        Me.btnClearAllRowsPresets.Name = "btnClearAllRowsPresets"
        Me.btnClearAllRowsPresets.Size = New System.Drawing.Size(75, 23)
        Me.btnClearAllRowsPresets.TabIndex = 23
        Me.btnClearAllRowsPresets.Text = "Clear"
        Me.btnClearAllRowsPresets.UseVisualStyleBackColor = True
        '
        'CPUCores
        '
        Me.CPUCores.Location = New System.Drawing.Point(757, 13)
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
        Me.Label14.Location = New System.Drawing.Point(694, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 13)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "CPU Cores"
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
        Me.BtnEncode.Location = New System.Drawing.Point(824, 7)
        Me.BtnEncode.Name = "BtnEncode"
        Me.BtnEncode.Size = New System.Drawing.Size(131, 30)
        Me.BtnEncode.TabIndex = 14
        Me.BtnEncode.Text = "Encode"
        Me.BtnEncode.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(231, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(438, 30)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "   Add preset to all"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'tiProgress
        '
        Me.tiProgress.Interval = 1000
        '
        'PnlDetails
        '
        Me.PnlDetails.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PnlDetails.Controls.Add(Me.TextBox1)
        Me.PnlDetails.Controls.Add(Me.chkCineform)
        Me.PnlDetails.Controls.Add(Me.chkXAVC)
        Me.PnlDetails.Controls.Add(Me.Panel6)
        Me.PnlDetails.Controls.Add(Me.LblResH)
        Me.PnlDetails.Controls.Add(Me.lblResW)
        Me.PnlDetails.Controls.Add(Me.Label9)
        Me.PnlDetails.Controls.Add(Me.Label8)
        Me.PnlDetails.Controls.Add(Me.PictureBox5)
        Me.PnlDetails.Controls.Add(Me.Panel5)
        Me.PnlDetails.Controls.Add(Me.chkDeinterlace)
        Me.PnlDetails.Controls.Add(Me.Panel4)
        Me.PnlDetails.Controls.Add(Me.PictureBox1)
        Me.PnlDetails.Controls.Add(Me.Label22)
        Me.PnlDetails.Controls.Add(Me.PnlPresetFpsVelocity)
        Me.PnlDetails.Controls.Add(Me.PnlOutput)
        Me.PnlDetails.Controls.Add(Me.Panel1)
        Me.PnlDetails.Controls.Add(Me.Panel2)
        Me.PnlDetails.Controls.Add(Me.Label12)
        Me.PnlDetails.Controls.Add(Me.PictureBox4)
        Me.PnlDetails.Controls.Add(Me.Label6)
        Me.PnlDetails.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDetails.Location = New System.Drawing.Point(0, 267)
        Me.PnlDetails.Name = "PnlDetails"
        Me.PnlDetails.Size = New System.Drawing.Size(1274, 237)
        Me.PnlDetails.TabIndex = 16
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(130, 31)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 72
        Me.TextBox1.Text = "1:1:0:1"
        Me.TextBox1.Visible = False
        '
        'chkCineform
        '
        Me.chkCineform.AutoSize = True
        Me.chkCineform.Enabled = False
        Me.chkCineform.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.chkCineform.Location = New System.Drawing.Point(236, 134)
        Me.chkCineform.Name = "chkCineform"
        Me.chkCineform.Size = New System.Drawing.Size(134, 17)
        Me.chkCineform.TabIndex = 71
        Me.chkCineform.Text = "Source is Cineform AVI"
        Me.chkCineform.UseVisualStyleBackColor = True
        '
        'chkXAVC
        '
        Me.chkXAVC.AutoSize = True
        Me.chkXAVC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.chkXAVC.Location = New System.Drawing.Point(100, 134)
        Me.chkXAVC.Name = "chkXAVC"
        Me.chkXAVC.Size = New System.Drawing.Size(128, 17)
        Me.chkXAVC.TabIndex = 70
        Me.chkXAVC.Text = "Source is Sony XAVC"
        Me.chkXAVC.UseVisualStyleBackColor = True
        Me.chkXAVC.Visible = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.Panel6.Controls.Add(Me.lGamma)
        Me.Panel6.Controls.Add(Me.lBrightness)
        Me.Panel6.Controls.Add(Me.lContrast)
        Me.Panel6.Controls.Add(Me.lSaturation)
        Me.Panel6.Controls.Add(Me.ResizeM2)
        Me.Panel6.Controls.Add(Me.ResizeM1)
        Me.Panel6.Controls.Add(Me.ResizePB3)
        Me.Panel6.Controls.Add(Me.ResizePB2)
        Me.Panel6.Controls.Add(Me.ResizePB1)
        Me.Panel6.Controls.Add(Me.ResizePA3)
        Me.Panel6.Controls.Add(Me.ResizePA2)
        Me.Panel6.Controls.Add(Me.ResizePA1)
        Me.Panel6.Controls.Add(Me.chkMP)
        Me.Panel6.Controls.Add(Me.lblSaturation)
        Me.Panel6.Controls.Add(Me.kSaturation)
        Me.Panel6.Controls.Add(Me.PreviewMP)
        Me.Panel6.Controls.Add(Me.lblContrast)
        Me.Panel6.Controls.Add(Me.lblBrightness)
        Me.Panel6.Controls.Add(Me.lblGamma)
        Me.Panel6.Controls.Add(Me.kContrast)
        Me.Panel6.Controls.Add(Me.kGamma)
        Me.Panel6.Controls.Add(Me.kBrightness)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel6.Location = New System.Drawing.Point(585, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(281, 157)
        Me.Panel6.TabIndex = 69
        '
        'lGamma
        '
        Me.lGamma.BackColor = System.Drawing.Color.Gray
        Me.lGamma.Location = New System.Drawing.Point(65, 30)
        Me.lGamma.Name = "lGamma"
        Me.lGamma.Size = New System.Drawing.Size(8, 8)
        Me.lGamma.TabIndex = 66
        Me.lGamma.TabStop = False
        Me.ToolTip1.SetToolTip(Me.lGamma, "Click to switch to default value")
        '
        'lBrightness
        '
        Me.lBrightness.BackColor = System.Drawing.Color.Gray
        Me.lBrightness.Location = New System.Drawing.Point(126, 30)
        Me.lBrightness.Name = "lBrightness"
        Me.lBrightness.Size = New System.Drawing.Size(8, 8)
        Me.lBrightness.TabIndex = 65
        Me.lBrightness.TabStop = False
        '
        'lContrast
        '
        Me.lContrast.BackColor = System.Drawing.Color.Gray
        Me.lContrast.Location = New System.Drawing.Point(188, 30)
        Me.lContrast.Name = "lContrast"
        Me.lContrast.Size = New System.Drawing.Size(8, 8)
        Me.lContrast.TabIndex = 64
        Me.lContrast.TabStop = False
        '
        'lSaturation
        '
        Me.lSaturation.BackColor = System.Drawing.Color.Gray
        Me.lSaturation.Location = New System.Drawing.Point(252, 30)
        Me.lSaturation.Name = "lSaturation"
        Me.lSaturation.Size = New System.Drawing.Size(8, 8)
        Me.lSaturation.TabIndex = 63
        Me.lSaturation.TabStop = False
        '
        'ResizeM2
        '
        Me.ResizeM2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResizeM2.Image = CType(resources.GetObject("ResizeM2.Image"), System.Drawing.Image)
        Me.ResizeM2.Location = New System.Drawing.Point(217, 133)
        Me.ResizeM2.Name = "ResizeM2"
        Me.ResizeM2.Size = New System.Drawing.Size(19, 20)
        Me.ResizeM2.TabIndex = 62
        Me.ResizeM2.TabStop = False
        '
        'ResizeM1
        '
        Me.ResizeM1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResizeM1.Image = CType(resources.GetObject("ResizeM1.Image"), System.Drawing.Image)
        Me.ResizeM1.Location = New System.Drawing.Point(146, 133)
        Me.ResizeM1.Name = "ResizeM1"
        Me.ResizeM1.Size = New System.Drawing.Size(19, 20)
        Me.ResizeM1.TabIndex = 61
        Me.ResizeM1.TabStop = False
        '
        'ResizePB3
        '
        Me.ResizePB3.BackColor = System.Drawing.Color.Gray
        Me.ResizePB3.Location = New System.Drawing.Point(267, 146)
        Me.ResizePB3.Name = "ResizePB3"
        Me.ResizePB3.Size = New System.Drawing.Size(8, 8)
        Me.ResizePB3.TabIndex = 59
        Me.ResizePB3.TabStop = False
        '
        'ResizePB2
        '
        Me.ResizePB2.BackColor = System.Drawing.Color.Gray
        Me.ResizePB2.Location = New System.Drawing.Point(254, 146)
        Me.ResizePB2.Name = "ResizePB2"
        Me.ResizePB2.Size = New System.Drawing.Size(8, 8)
        Me.ResizePB2.TabIndex = 60
        Me.ResizePB2.TabStop = False
        '
        'ResizePB1
        '
        Me.ResizePB1.BackColor = System.Drawing.Color.Black
        Me.ResizePB1.Location = New System.Drawing.Point(241, 146)
        Me.ResizePB1.Name = "ResizePB1"
        Me.ResizePB1.Size = New System.Drawing.Size(8, 8)
        Me.ResizePB1.TabIndex = 58
        Me.ResizePB1.TabStop = False
        '
        'ResizePA3
        '
        Me.ResizePA3.BackColor = System.Drawing.Color.Gray
        Me.ResizePA3.Location = New System.Drawing.Point(196, 146)
        Me.ResizePA3.Name = "ResizePA3"
        Me.ResizePA3.Size = New System.Drawing.Size(8, 8)
        Me.ResizePA3.TabIndex = 56
        Me.ResizePA3.TabStop = False
        '
        'ResizePA2
        '
        Me.ResizePA2.BackColor = System.Drawing.Color.Gray
        Me.ResizePA2.Location = New System.Drawing.Point(183, 146)
        Me.ResizePA2.Name = "ResizePA2"
        Me.ResizePA2.Size = New System.Drawing.Size(8, 8)
        Me.ResizePA2.TabIndex = 57
        Me.ResizePA2.TabStop = False
        '
        'ResizePA1
        '
        Me.ResizePA1.BackColor = System.Drawing.Color.Black
        Me.ResizePA1.Location = New System.Drawing.Point(170, 146)
        Me.ResizePA1.Name = "ResizePA1"
        Me.ResizePA1.Size = New System.Drawing.Size(8, 8)
        Me.ResizePA1.TabIndex = 55
        Me.ResizePA1.TabStop = False
        '
        'chkMP
        '
        Me.chkMP.AutoSize = True
        Me.chkMP.ForeColor = System.Drawing.Color.Silver
        Me.chkMP.Location = New System.Drawing.Point(10, 138)
        Me.chkMP.Name = "chkMP"
        Me.chkMP.Size = New System.Drawing.Size(59, 17)
        Me.chkMP.TabIndex = 54
        Me.chkMP.Text = "Enable"
        Me.ToolTip1.SetToolTip(Me.chkMP, "If unchecked, you still be able to see changes on 2nd preview monitor but the enc" &
        "oder will not apply that adjustments to ")
        Me.chkMP.UseVisualStyleBackColor = True
        '
        'lblSaturation
        '
        Me.lblSaturation.BackColor = System.Drawing.Color.Black
        Me.lblSaturation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSaturation.ForeColor = System.Drawing.Color.Gray
        Me.lblSaturation.Location = New System.Drawing.Point(202, 12)
        Me.lblSaturation.Name = "lblSaturation"
        Me.lblSaturation.Size = New System.Drawing.Size(60, 15)
        Me.lblSaturation.TabIndex = 53
        Me.lblSaturation.Text = "0 %"
        Me.lblSaturation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'kSaturation
        '
        Me.kSaturation.BackColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.kSaturation.Enabled = False
        Me.kSaturation.ForeColor = System.Drawing.Color.White
        Me.kSaturation.KnobBorderStyle = AuSharp.KnobStyle.[Single]
        Me.kSaturation.KnobColor = System.Drawing.Color.WhiteSmoke
        Me.kSaturation.KnobRadius = 16
        Me.kSaturation.Location = New System.Drawing.Point(202, 28)
        Me.kSaturation.MarkerColor = System.Drawing.Color.Black
        Me.kSaturation.Maximum = 200
        Me.kSaturation.Name = "kSaturation"
        Me.kSaturation.Size = New System.Drawing.Size(60, 90)
        Me.kSaturation.TabIndex = 52
        Me.kSaturation.Text = "Saturation"
        Me.kSaturation.TextKnobRelation = AuSharp.TextKnobRelation.Knobcentric
        Me.kSaturation.TickColor = System.Drawing.Color.Gray
        Me.kSaturation.Value = 100
        '
        'PreviewMP
        '
        Me.PreviewMP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PreviewMP.Image = CType(resources.GetObject("PreviewMP.Image"), System.Drawing.Image)
        Me.PreviewMP.Location = New System.Drawing.Point(70, 125)
        Me.PreviewMP.Name = "PreviewMP"
        Me.PreviewMP.Size = New System.Drawing.Size(45, 32)
        Me.PreviewMP.TabIndex = 51
        Me.PreviewMP.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PreviewMP, "Click to open / close the Preview Monitors")
        '
        'lblContrast
        '
        Me.lblContrast.BackColor = System.Drawing.Color.Black
        Me.lblContrast.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblContrast.ForeColor = System.Drawing.Color.Gray
        Me.lblContrast.Location = New System.Drawing.Point(140, 12)
        Me.lblContrast.Name = "lblContrast"
        Me.lblContrast.Size = New System.Drawing.Size(60, 15)
        Me.lblContrast.TabIndex = 10
        Me.lblContrast.Text = "0 %"
        Me.lblContrast.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBrightness
        '
        Me.lblBrightness.BackColor = System.Drawing.Color.Black
        Me.lblBrightness.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBrightness.ForeColor = System.Drawing.Color.Gray
        Me.lblBrightness.Location = New System.Drawing.Point(78, 12)
        Me.lblBrightness.Name = "lblBrightness"
        Me.lblBrightness.Size = New System.Drawing.Size(60, 15)
        Me.lblBrightness.TabIndex = 9
        Me.lblBrightness.Text = "0 %"
        Me.lblBrightness.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGamma
        '
        Me.lblGamma.BackColor = System.Drawing.Color.Black
        Me.lblGamma.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGamma.ForeColor = System.Drawing.Color.Gray
        Me.lblGamma.Location = New System.Drawing.Point(15, 12)
        Me.lblGamma.Name = "lblGamma"
        Me.lblGamma.Size = New System.Drawing.Size(60, 15)
        Me.lblGamma.TabIndex = 8
        Me.lblGamma.Text = "1.0"
        Me.lblGamma.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'kContrast
        '
        Me.kContrast.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.kContrast.Enabled = False
        Me.kContrast.ForeColor = System.Drawing.Color.White
        Me.kContrast.KnobBorderStyle = AuSharp.KnobStyle.[Single]
        Me.kContrast.KnobColor = System.Drawing.Color.WhiteSmoke
        Me.kContrast.KnobRadius = 16
        Me.kContrast.Location = New System.Drawing.Point(140, 28)
        Me.kContrast.MarkerColor = System.Drawing.Color.Black
        Me.kContrast.Maximum = 200
        Me.kContrast.Name = "kContrast"
        Me.kContrast.Size = New System.Drawing.Size(60, 90)
        Me.kContrast.TabIndex = 6
        Me.kContrast.Text = "Contrast"
        Me.kContrast.TextKnobRelation = AuSharp.TextKnobRelation.Knobcentric
        Me.kContrast.TickColor = System.Drawing.Color.Gray
        Me.kContrast.Value = 100
        '
        'kGamma
        '
        Me.kGamma.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.kGamma.Enabled = False
        Me.kGamma.ForeColor = System.Drawing.Color.White
        Me.kGamma.KnobBorderStyle = AuSharp.KnobStyle.[Single]
        Me.kGamma.KnobColor = System.Drawing.Color.WhiteSmoke
        Me.kGamma.KnobRadius = 16
        Me.kGamma.Location = New System.Drawing.Point(15, 29)
        Me.kGamma.MarkerColor = System.Drawing.Color.Black
        Me.kGamma.Maximum = 20
        Me.kGamma.Name = "kGamma"
        Me.kGamma.Size = New System.Drawing.Size(60, 90)
        Me.kGamma.TabIndex = 5
        Me.kGamma.Text = "Gamma"
        Me.kGamma.TextKnobRelation = AuSharp.TextKnobRelation.Knobcentric
        Me.kGamma.TickColor = System.Drawing.Color.Gray
        Me.kGamma.Value = 10
        '
        'kBrightness
        '
        Me.kBrightness.BackColor = System.Drawing.Color.DimGray
        Me.kBrightness.Enabled = False
        Me.kBrightness.ForeColor = System.Drawing.Color.White
        Me.kBrightness.KnobBorderStyle = AuSharp.KnobStyle.[Single]
        Me.kBrightness.KnobColor = System.Drawing.Color.WhiteSmoke
        Me.kBrightness.KnobRadius = 16
        Me.kBrightness.Location = New System.Drawing.Point(78, 28)
        Me.kBrightness.MarkerColor = System.Drawing.Color.Black
        Me.kBrightness.Minimum = -100
        Me.kBrightness.Name = "kBrightness"
        Me.kBrightness.Size = New System.Drawing.Size(60, 90)
        Me.kBrightness.TabIndex = 4
        Me.kBrightness.Text = "Brightness"
        Me.kBrightness.TextKnobRelation = AuSharp.TextKnobRelation.Knobcentric
        Me.kBrightness.TickColor = System.Drawing.Color.Gray
        '
        'LblResH
        '
        Me.LblResH.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblResH.Enabled = False
        Me.LblResH.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblResH.ForeColor = System.Drawing.Color.Black
        Me.LblResH.Location = New System.Drawing.Point(699, 94)
        Me.LblResH.Name = "LblResH"
        Me.LblResH.Size = New System.Drawing.Size(46, 21)
        Me.LblResH.TabIndex = 67
        Me.LblResH.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblResH.Visible = False
        '
        'lblResW
        '
        Me.lblResW.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblResW.Enabled = False
        Me.lblResW.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResW.ForeColor = System.Drawing.Color.Black
        Me.lblResW.Location = New System.Drawing.Point(605, 94)
        Me.lblResW.Name = "lblResW"
        Me.lblResW.Size = New System.Drawing.Size(46, 21)
        Me.lblResW.TabIndex = 66
        Me.lblResW.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblResW.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Gray
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(657, 100)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(36, 13)
        Me.Label9.TabIndex = 65
        Me.Label9.Text = "height"
        Me.Label9.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Gray
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(567, 100)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 13)
        Me.Label8.TabIndex = 64
        Me.Label8.Text = "width"
        Me.Label8.Visible = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Gray
        Me.PictureBox5.Location = New System.Drawing.Point(555, 91)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(200, 26)
        Me.PictureBox5.TabIndex = 68
        Me.PictureBox5.TabStop = False
        Me.PictureBox5.Visible = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Silver
        Me.Panel5.Controls.Add(Me.CheckBox1)
        Me.Panel5.Controls.Add(Me.CmbResolutions)
        Me.Panel5.Controls.Add(Me.ChkAspectToAll)
        Me.Panel5.Controls.Add(Me.CmbAspectRatio)
        Me.Panel5.Location = New System.Drawing.Point(219, 60)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(330, 61)
        Me.Panel5.TabIndex = 55
        Me.Panel5.Visible = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox1.Location = New System.Drawing.Point(12, 7)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(149, 17)
        Me.CheckBox1.TabIndex = 67
        Me.CheckBox1.Text = "Change output resolutions"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CmbResolutions
        '
        CheckBoxProperties1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmbResolutions.CheckBoxProperties = CheckBoxProperties1
        Me.CmbResolutions.DisplayMemberSingleItem = ""
        Me.CmbResolutions.FormattingEnabled = True
        Me.CmbResolutions.Items.AddRange(New Object() {"720 x 480", "720 x 576", "HDTV 720" & Global.Microsoft.VisualBasic.ChrW(9) & ": 1280x 720", "HDTV 1080    " & Global.Microsoft.VisualBasic.ChrW(9) & ": 1920×1080", ("UHDTV 2160 " & Global.Microsoft.VisualBasic.ChrW(9) & ": 3840×2160"), ("UHDTV 4320 " & Global.Microsoft.VisualBasic.ChrW(9) & ": 7680×4320"), ("2K DCI" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & ": 2048×1080"), ("4K DCI " & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & ": 4096×2160")})
        Me.CmbResolutions.Location = New System.Drawing.Point(155, 31)
        Me.CmbResolutions.Name = "CmbResolutions"
        Me.CmbResolutions.Size = New System.Drawing.Size(165, 21)
        Me.CmbResolutions.TabIndex = 66
        '
        'ChkAspectToAll
        '
        Me.ChkAspectToAll.AutoSize = True
        Me.ChkAspectToAll.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ChkAspectToAll.Location = New System.Drawing.Point(219, 8)
        Me.ChkAspectToAll.Name = "ChkAspectToAll"
        Me.ChkAspectToAll.Size = New System.Drawing.Size(78, 17)
        Me.ChkAspectToAll.TabIndex = 65
        Me.ChkAspectToAll.Text = "Apply to All"
        Me.ChkAspectToAll.UseVisualStyleBackColor = True
        '
        'CmbAspectRatio
        '
        Me.CmbAspectRatio.BackColor = System.Drawing.Color.White
        Me.CmbAspectRatio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbAspectRatio.Enabled = False
        Me.CmbAspectRatio.FormattingEnabled = True
        Me.CmbAspectRatio.Items.AddRange(New Object() {"  1.33:1  (4:3) ", "  1.41:1", "  1.44:1            IMAX 70mm", "    1.5:1  (3:2)   Classic 35 mm film", "    1.6:1  (8:5)", "1.618:1            The golden ratio", "  1.66:1  (5:3)   EU Widescreen; native Super16mm", "  1.77:1 (16:9)  HD Video Standard", "  1.85:1            US widescreen cinema", "  2.39:1            Widescreen cinema standard"})
        Me.CmbAspectRatio.Location = New System.Drawing.Point(11, 32)
        Me.CmbAspectRatio.Name = "CmbAspectRatio"
        Me.CmbAspectRatio.Size = New System.Drawing.Size(138, 21)
        Me.CmbAspectRatio.TabIndex = 62
        '
        'chkDeinterlace
        '
        Me.chkDeinterlace.AutoSize = True
        Me.chkDeinterlace.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.chkDeinterlace.Location = New System.Drawing.Point(8, 134)
        Me.chkDeinterlace.Name = "chkDeinterlace"
        Me.chkDeinterlace.Size = New System.Drawing.Size(80, 17)
        Me.chkDeinterlace.TabIndex = 43
        Me.chkDeinterlace.Text = "Deinterlace"
        Me.chkDeinterlace.UseVisualStyleBackColor = True
        Me.chkDeinterlace.Visible = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Silver
        Me.Panel4.Controls.Add(Me.ChkMatrixToAll)
        Me.Panel4.Controls.Add(Me.ChkMatrixToDefault)
        Me.Panel4.Controls.Add(Me.cmbColormatrix)
        Me.Panel4.Location = New System.Drawing.Point(10, 60)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(203, 61)
        Me.Panel4.TabIndex = 52
        '
        'ChkMatrixToAll
        '
        Me.ChkMatrixToAll.AutoSize = True
        Me.ChkMatrixToAll.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ChkMatrixToAll.Location = New System.Drawing.Point(101, 36)
        Me.ChkMatrixToAll.Name = "ChkMatrixToAll"
        Me.ChkMatrixToAll.Size = New System.Drawing.Size(78, 17)
        Me.ChkMatrixToAll.TabIndex = 55
        Me.ChkMatrixToAll.Text = "Apply to All"
        Me.ChkMatrixToAll.UseVisualStyleBackColor = True
        '
        'ChkMatrixToDefault
        '
        Me.ChkMatrixToDefault.AutoSize = True
        Me.ChkMatrixToDefault.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ChkMatrixToDefault.Location = New System.Drawing.Point(7, 36)
        Me.ChkMatrixToDefault.Name = "ChkMatrixToDefault"
        Me.ChkMatrixToDefault.Size = New System.Drawing.Size(91, 17)
        Me.ChkMatrixToDefault.TabIndex = 54
        Me.ChkMatrixToDefault.Text = "Set as default"
        Me.ChkMatrixToDefault.UseVisualStyleBackColor = True
        '
        'cmbColormatrix
        '
        Me.cmbColormatrix.Enabled = False
        Me.cmbColormatrix.FormattingEnabled = True
        Me.cmbColormatrix.Items.AddRange(New Object() {"Do not apply colormatrix conv.", "601 > 709", "709 > 601", "SMPTE240M > 709", "SMPTE240M > 601", "FCC > 709", "FCC > 601"})
        Me.cmbColormatrix.Location = New System.Drawing.Point(7, 7)
        Me.cmbColormatrix.Name = "cmbColormatrix"
        Me.cmbColormatrix.Size = New System.Drawing.Size(187, 21)
        Me.cmbColormatrix.TabIndex = 53
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Black
        Me.PictureBox1.Location = New System.Drawing.Point(8, 54)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 2)
        Me.PictureBox1.TabIndex = 48
        Me.PictureBox1.TabStop = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Enabled = False
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(8, 39)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(56, 13)
        Me.Label22.TabIndex = 47
        Me.Label22.Text = "Advanced"
        '
        'PnlPresetFpsVelocity
        '
        Me.PnlPresetFpsVelocity.Controls.Add(Me.Velocity)
        Me.PnlPresetFpsVelocity.Controls.Add(Me.Label19)
        Me.PnlPresetFpsVelocity.Controls.Add(Me.LblRaw)
        Me.PnlPresetFpsVelocity.Controls.Add(Me.FPS)
        Me.PnlPresetFpsVelocity.Controls.Add(Me.Label4)
        Me.PnlPresetFpsVelocity.Controls.Add(Me.Label15)
        Me.PnlPresetFpsVelocity.Controls.Add(Me.Label7)
        Me.PnlPresetFpsVelocity.Controls.Add(Me.LblPreset)
        Me.PnlPresetFpsVelocity.Controls.Add(Me.Label3)
        Me.PnlPresetFpsVelocity.Enabled = False
        Me.PnlPresetFpsVelocity.Location = New System.Drawing.Point(2, 2)
        Me.PnlPresetFpsVelocity.Name = "PnlPresetFpsVelocity"
        Me.PnlPresetFpsVelocity.Size = New System.Drawing.Size(543, 31)
        Me.PnlPresetFpsVelocity.TabIndex = 46
        '
        'Velocity
        '
        Me.Velocity.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.Velocity.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Velocity.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Velocity.Location = New System.Drawing.Point(372, 8)
        Me.Velocity.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.Velocity.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.Velocity.Name = "Velocity"
        Me.Velocity.Size = New System.Drawing.Size(41, 16)
        Me.Velocity.TabIndex = 42
        Me.Velocity.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label19.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label19.ForeColor = System.Drawing.Color.Silver
        Me.Label19.Location = New System.Drawing.Point(369, 5)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(47, 21)
        Me.Label19.TabIndex = 41
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblRaw
        '
        Me.LblRaw.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.LblRaw.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblRaw.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblRaw.Enabled = False
        Me.LblRaw.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LblRaw.ForeColor = System.Drawing.Color.Silver
        Me.LblRaw.Location = New System.Drawing.Point(424, 5)
        Me.LblRaw.Name = "LblRaw"
        Me.LblRaw.Size = New System.Drawing.Size(106, 22)
        Me.LblRaw.TabIndex = 55
        Me.LblRaw.Text = "Images Seq."
        Me.LblRaw.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FPS
        '
        Me.FPS.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.FPS.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FPS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.FPS.Location = New System.Drawing.Point(275, 8)
        Me.FPS.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.FPS.Name = "FPS"
        Me.FPS.Size = New System.Drawing.Size(40, 16)
        Me.FPS.TabIndex = 40
        Me.FPS.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label4.ForeColor = System.Drawing.Color.Silver
        Me.Label4.Location = New System.Drawing.Point(272, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 21)
        Me.Label4.TabIndex = 39
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(322, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(44, 13)
        Me.Label15.TabIndex = 34
        Me.Label15.Text = "Velocity"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(242, 9)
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
        Me.PnlOutput.Location = New System.Drawing.Point(0, 157)
        Me.PnlOutput.Name = "PnlOutput"
        Me.PnlOutput.Size = New System.Drawing.Size(866, 24)
        Me.PnlOutput.TabIndex = 44
        '
        'TxtDestinationFile
        '
        Me.TxtDestinationFile.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.TxtDestinationFile.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtDestinationFile.Enabled = False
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
        Me.Panel1.Controls.Add(Me.pnlCF)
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
        Me.Panel1.Location = New System.Drawing.Point(866, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(408, 181)
        Me.Panel1.TabIndex = 43
        '
        'pnlCF
        '
        Me.pnlCF.Controls.Add(Me.Label2)
        Me.pnlCF.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCF.Location = New System.Drawing.Point(0, 0)
        Me.pnlCF.Name = "pnlCF"
        Me.pnlCF.Size = New System.Drawing.Size(408, 28)
        Me.pnlCF.TabIndex = 57
        Me.pnlCF.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(15, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(245, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Please wait, converting file to encodeable format .."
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
        Me.Panel2.Location = New System.Drawing.Point(0, 181)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1274, 56)
        Me.Panel2.TabIndex = 42
        '
        'HScrollBar2
        '
        Me.HScrollBar2.Location = New System.Drawing.Point(95, 29)
        Me.HScrollBar2.Name = "HScrollBar2"
        Me.HScrollBar2.Orientation = CustomScrollBar.ScrollBarOrientation.Horizontal
        Me.HScrollBar2.Size = New System.Drawing.Size(640, 19)
        Me.HScrollBar2.TabIndex = 52
        '
        'HScrollBar1
        '
        Me.HScrollBar1.Location = New System.Drawing.Point(95, 5)
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Orientation = CustomScrollBar.ScrollBarOrientation.Horizontal
        Me.HScrollBar1.Size = New System.Drawing.Size(640, 19)
        Me.HScrollBar1.TabIndex = 51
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
        Me.Panel3.Location = New System.Drawing.Point(1107, 0)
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
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Enabled = False
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(227, 39)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(229, 13)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "Resolution && Aspect Ratio Up/Down Converter"
        Me.Label12.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Black
        Me.PictureBox4.Location = New System.Drawing.Point(222, 54)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(320, 2)
        Me.PictureBox4.TabIndex = 22
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Visible = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(435, 130)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(241, 21)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "D: \Temp\Bach.mov"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.Visible = False
        '
        'HScrollBar2OLD
        '
        Me.HScrollBar2OLD.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.HScrollBar2OLD.Location = New System.Drawing.Point(95, 29)
        Me.HScrollBar2OLD.Maximum = 1000000000
        Me.HScrollBar2OLD.Name = "HScrollBar2OLD"
        Me.HScrollBar2OLD.Orientation = CustomScrollBar.ScrollBarOrientation.Horizontal
        Me.HScrollBar2OLD.Size = New System.Drawing.Size(649, 19)
        Me.HScrollBar2OLD.TabIndex = 51
        '
        'HScrollBar1OLD
        '
        Me.HScrollBar1OLD.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.HScrollBar1OLD.Location = New System.Drawing.Point(95, 5)
        Me.HScrollBar1OLD.Maximum = 1000000000
        Me.HScrollBar1OLD.Name = "HScrollBar1OLD"
        Me.HScrollBar1OLD.Orientation = CustomScrollBar.ScrollBarOrientation.Horizontal
        Me.HScrollBar1OLD.Size = New System.Drawing.Size(649, 19)
        Me.HScrollBar1OLD.TabIndex = 44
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
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn1.HeaderText = "Filename"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 280
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn2.HeaderText = "Duration"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 70
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn3.HeaderText = "Framerate"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 70
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn4.HeaderText = "Resolution"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 70
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn5.FillWeight = 85.0!
        Me.DataGridViewTextBoxColumn5.HeaderText = "Color Space"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTextBoxColumn6.HeaderText = "Bitrate"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 70
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn7.HeaderText = "Size"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 60
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Column1"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewPercentageColumn1
        '
        Me.DataGridViewPercentageColumn1.HeaderText = ""
        Me.DataGridViewPercentageColumn1.Name = "DataGridViewPercentageColumn1"
        Me.DataGridViewPercentageColumn1.ReadOnly = True
        Me.DataGridViewPercentageColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewPercentageColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewPercentageColumn2
        '
        Me.DataGridViewPercentageColumn2.HeaderText = ""
        Me.DataGridViewPercentageColumn2.Name = "DataGridViewPercentageColumn2"
        Me.DataGridViewPercentageColumn2.ReadOnly = True
        Me.DataGridViewPercentageColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewPercentageColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewPercentageColumn3
        '
        Me.DataGridViewPercentageColumn3.HeaderText = ""
        Me.DataGridViewPercentageColumn3.Name = "DataGridViewPercentageColumn3"
        Me.DataGridViewPercentageColumn3.ReadOnly = True
        Me.DataGridViewPercentageColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewPercentageColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewPercentageColumn4
        '
        Me.DataGridViewPercentageColumn4.HeaderText = ""
        Me.DataGridViewPercentageColumn4.Name = "DataGridViewPercentageColumn4"
        Me.DataGridViewPercentageColumn4.ReadOnly = True
        Me.DataGridViewPercentageColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewPercentageColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewPercentageColumn5
        '
        Me.DataGridViewPercentageColumn5.HeaderText = ""
        Me.DataGridViewPercentageColumn5.Name = "DataGridViewPercentageColumn5"
        Me.DataGridViewPercentageColumn5.ReadOnly = True
        Me.DataGridViewPercentageColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewPercentageColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewPercentageColumn6
        '
        Me.DataGridViewPercentageColumn6.HeaderText = ""
        Me.DataGridViewPercentageColumn6.Name = "DataGridViewPercentageColumn6"
        Me.DataGridViewPercentageColumn6.ReadOnly = True
        Me.DataGridViewPercentageColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewPercentageColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewPercentageColumn7
        '
        Me.DataGridViewPercentageColumn7.HeaderText = ""
        Me.DataGridViewPercentageColumn7.Name = "DataGridViewPercentageColumn7"
        Me.DataGridViewPercentageColumn7.ReadOnly = True
        Me.DataGridViewPercentageColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewPercentageColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewPercentageColumn8
        '
        Me.DataGridViewPercentageColumn8.HeaderText = ""
        Me.DataGridViewPercentageColumn8.Name = "DataGridViewPercentageColumn8"
        Me.DataGridViewPercentageColumn8.ReadOnly = True
        Me.DataGridViewPercentageColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewPercentageColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewPercentageColumn9
        '
        Me.DataGridViewPercentageColumn9.HeaderText = ""
        Me.DataGridViewPercentageColumn9.Name = "DataGridViewPercentageColumn9"
        Me.DataGridViewPercentageColumn9.ReadOnly = True
        Me.DataGridViewPercentageColumn9.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewPercentageColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewPercentageColumn10
        '
        Me.DataGridViewPercentageColumn10.HeaderText = ""
        Me.DataGridViewPercentageColumn10.Name = "DataGridViewPercentageColumn10"
        Me.DataGridViewPercentageColumn10.ReadOnly = True
        Me.DataGridViewPercentageColumn10.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewPercentageColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewPercentageColumn11
        '
        Me.DataGridViewPercentageColumn11.HeaderText = ""
        Me.DataGridViewPercentageColumn11.Name = "DataGridViewPercentageColumn11"
        Me.DataGridViewPercentageColumn11.ReadOnly = True
        Me.DataGridViewPercentageColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewPercentageColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewPercentageColumn12
        '
        Me.DataGridViewPercentageColumn12.HeaderText = ""
        Me.DataGridViewPercentageColumn12.Name = "DataGridViewPercentageColumn12"
        Me.DataGridViewPercentageColumn12.ReadOnly = True
        Me.DataGridViewPercentageColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewPercentageColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewPercentageColumn13
        '
        Me.DataGridViewPercentageColumn13.HeaderText = ""
        Me.DataGridViewPercentageColumn13.Name = "DataGridViewPercentageColumn13"
        Me.DataGridViewPercentageColumn13.ReadOnly = True
        Me.DataGridViewPercentageColumn13.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewPercentageColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddToolStripMenuItem, Me.AddDirectoryToolStripMenuItem, Me.AddSecuenceOfImagesToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 19)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'AddToolStripMenuItem
        '
        Me.AddToolStripMenuItem.Name = "AddToolStripMenuItem"
        Me.AddToolStripMenuItem.ShortcutKeyDisplayString = "Ctrl + O"
        Me.AddToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.AddToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.AddToolStripMenuItem.Text = "Add / Open File/s"
        '
        'AddDirectoryToolStripMenuItem
        '
        Me.AddDirectoryToolStripMenuItem.Name = "AddDirectoryToolStripMenuItem"
        Me.AddDirectoryToolStripMenuItem.ShortcutKeyDisplayString = "Ctrl + D"
        Me.AddDirectoryToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.AddDirectoryToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.AddDirectoryToolStripMenuItem.Text = "Add Directory"
        '
        'AddSecuenceOfImagesToolStripMenuItem
        '
        Me.AddSecuenceOfImagesToolStripMenuItem.Enabled = False
        Me.AddSecuenceOfImagesToolStripMenuItem.Name = "AddSecuenceOfImagesToolStripMenuItem"
        Me.AddSecuenceOfImagesToolStripMenuItem.ShortcutKeyDisplayString = "Ctrl + R"
        Me.AddSecuenceOfImagesToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.AddSecuenceOfImagesToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.AddSecuenceOfImagesToolStripMenuItem.Text = "Add Images RAW Sequence"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Margin = New System.Windows.Forms.Padding(400, 0, 0, 0)
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(52, 19)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'MnuRegister
        '
        Me.MnuRegister.Name = "MnuRegister"
        Me.MnuRegister.Size = New System.Drawing.Size(61, 19)
        Me.MnuRegister.Text = "Register"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackgroundImage = CType(resources.GetObject("MenuStrip1.BackgroundImage"), System.Drawing.Image)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.AboutToolStripMenuItem, Me.MnuRegister})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(6, 8, 0, 10)
        Me.MenuStrip1.Size = New System.Drawing.Size(1274, 37)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'picBar
        '
        Me.picBar.BackgroundImage = CType(resources.GetObject("picBar.BackgroundImage"), System.Drawing.Image)
        Me.picBar.Location = New System.Drawing.Point(54, 0)
        Me.picBar.Name = "picBar"
        Me.picBar.Size = New System.Drawing.Size(719, 30)
        Me.picBar.TabIndex = 18
        Me.picBar.TabStop = False
        '
        'tiCheckh265
        '
        Me.tiCheckh265.Interval = 1000
        '
        'pnlPreviews
        '
        Me.pnlPreviews.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.pnlPreviews.Controls.Add(Me.pnlPreview2)
        Me.pnlPreviews.Controls.Add(Me.pnlPreview1)
        Me.pnlPreviews.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPreviews.Location = New System.Drawing.Point(0, 56)
        Me.pnlPreviews.Name = "pnlPreviews"
        Me.pnlPreviews.Size = New System.Drawing.Size(1274, 211)
        Me.pnlPreviews.TabIndex = 19
        Me.pnlPreviews.Visible = False
        '
        'pnlPreview2
        '
        Me.pnlPreview2.BackColor = System.Drawing.Color.Black
        Me.pnlPreview2.Controls.Add(Me.picPreview2)
        Me.pnlPreview2.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlPreview2.Location = New System.Drawing.Point(659, 0)
        Me.pnlPreview2.Name = "pnlPreview2"
        Me.pnlPreview2.Size = New System.Drawing.Size(615, 211)
        Me.pnlPreview2.TabIndex = 1
        '
        'picPreview2
        '
        Me.picPreview2.BackColor = System.Drawing.Color.Black
        Me.picPreview2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picPreview2.Location = New System.Drawing.Point(0, 0)
        Me.picPreview2.Name = "picPreview2"
        Me.picPreview2.Size = New System.Drawing.Size(615, 211)
        Me.picPreview2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPreview2.TabIndex = 1
        Me.picPreview2.TabStop = False
        '
        'pnlPreview1
        '
        Me.pnlPreview1.BackColor = System.Drawing.Color.Black
        Me.pnlPreview1.Controls.Add(Me.picPreview1)
        Me.pnlPreview1.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlPreview1.Location = New System.Drawing.Point(0, 0)
        Me.pnlPreview1.Name = "pnlPreview1"
        Me.pnlPreview1.Size = New System.Drawing.Size(615, 211)
        Me.pnlPreview1.TabIndex = 0
        '
        'picPreview1
        '
        Me.picPreview1.BackColor = System.Drawing.Color.Black
        Me.picPreview1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picPreview1.Location = New System.Drawing.Point(0, 0)
        Me.picPreview1.Name = "picPreview1"
        Me.picPreview1.Size = New System.Drawing.Size(615, 211)
        Me.picPreview1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPreview1.TabIndex = 0
        Me.picPreview1.TabStop = False
        '
        'tiValidar
        '
        Me.tiValidar.Interval = 6000000
        '
        'MainWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = My.Resources.Resources.bg
        Me.ClientSize = New System.Drawing.Size(1274, 548)
        Me.Controls.Add(Me.pnlPreviews)
        Me.Controls.Add(Me.picBar)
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
        Me.MinimumSize = New System.Drawing.Size(1250, 450)
        Me.Name = "MainWindow"
        Me.Text = "MainWindow"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBorderTopGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.CPUCores, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMinimize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDetails.ResumeLayout(False)
        Me.PnlDetails.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.lGamma, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lBrightness, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lContrast, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lSaturation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResizeM2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResizeM1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResizePB3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResizePB2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResizePB1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResizePA3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResizePA2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResizePA1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PreviewMP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlPresetFpsVelocity.ResumeLayout(False)
        Me.PnlPresetFpsVelocity.PerformLayout()
        CType(Me.Velocity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FPS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlOutput.ResumeLayout(False)
        Me.PnlOutput.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlCF.ResumeLayout(False)
        Me.pnlCF.PerformLayout()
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
        CType(Me.tbMaximize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.picBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPreviews.ResumeLayout(False)
        Me.pnlPreview2.ResumeLayout(False)
        CType(Me.picPreview2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPreview1.ResumeLayout(False)
        CType(Me.picPreview1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
