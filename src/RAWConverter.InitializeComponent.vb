Imports System.ComponentModel
Imports System.IO
Imports System.Threading


Partial Public Class RAWConverter
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RAWConverter))
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle11 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle12 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle13 = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label2 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.tiProgress = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PnlMain = New System.Windows.Forms.Panel
        Me.pnlWait = New System.Windows.Forms.Panel
        Me.PanelPreview = New System.Windows.Forms.Panel
        Me.pic_preview4 = New System.Windows.Forms.PictureBox
        Me.pic_preview3 = New System.Windows.Forms.PictureBox
        Me.pic_preview1 = New System.Windows.Forms.PictureBox
        Me.pic_preview2 = New System.Windows.Forms.PictureBox
        Me.PicBorderTopGrid = New System.Windows.Forms.PictureBox
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.cEncode = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.cFilename = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cResolution = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cColorSpace = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cCodec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cSize = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cState = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cStatus = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PnlParams = New System.Windows.Forms.Panel
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.BtnPreview4 = New System.Windows.Forms.Button
        Me.BtnPreview3 = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.BtnHide = New System.Windows.Forms.Button
        Me.BtnPreview2 = New System.Windows.Forms.Button
        Me.BtnPreview = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.BtnLoadPreset = New System.Windows.Forms.Button
        Me.BtnSavePreset = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.cmbColorspace = New System.Windows.Forms.ComboBox
        Me.TabControl2 = New Dotnetrix.Controls.TabControl
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.cmbInterpolation = New System.Windows.Forms.ComboBox
        Me.UD_rgb_g2 = New System.Windows.Forms.NumericUpDown
        Me.UD_rgb_b = New System.Windows.Forms.NumericUpDown
        Me.UD_rgb_g = New System.Windows.Forms.NumericUpDown
        Me.UD_rgb_r = New System.Windows.Forms.NumericUpDown
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TB_rgb_g2 = New System.Windows.Forms.TrackBar
        Me.TB_rgb_b = New System.Windows.Forms.TrackBar
        Me.TB_rgb_g = New System.Windows.Forms.TrackBar
        Me.TB_rgb_r = New System.Windows.Forms.TrackBar
        Me.cmbWB = New System.Windows.Forms.ComboBox
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.ud_H = New System.Windows.Forms.NumericUpDown
        Me.Label11 = New System.Windows.Forms.Label
        Me.ud_b = New System.Windows.Forms.NumericUpDown
        Me.tb_b = New System.Windows.Forms.TrackBar
        Me.chk_S = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.ud_k = New System.Windows.Forms.NumericUpDown
        Me.tb_k = New System.Windows.Forms.TrackBar
        Me.UD_s = New System.Windows.Forms.NumericUpDown
        Me.tb_S = New System.Windows.Forms.TrackBar
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.cmbGamma = New System.Windows.Forms.ComboBox
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Label12 = New System.Windows.Forms.Label
        Me.chk_h = New System.Windows.Forms.CheckBox
        Me.chk_d = New System.Windows.Forms.CheckBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.chk_4 = New System.Windows.Forms.CheckBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.tbMaximize = New System.Windows.Forms.PictureBox
        Me.tbMinimize = New System.Windows.Forms.PictureBox
        Me.tbClose = New System.Windows.Forms.PictureBox
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddDirectoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddDirectoryConvertAndBackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddDirectoryAndGoBackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.BtnClear = New System.Windows.Forms.Button
        Me.BtnConvert = New System.Windows.Forms.Button
        Me.CPUCores = New System.Windows.Forms.NumericUpDown
        Me.Label14 = New System.Windows.Forms.Label
        Me.BtnUnselect = New System.Windows.Forms.Button
        Me.BtnSelectAll = New System.Windows.Forms.Button
        Me.BtnEncode = New System.Windows.Forms.Button
        Me.PnlBottom = New System.Windows.Forms.Panel
        Me.txtRAWAddAudioFile = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.btnAddAudio = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.addparams = New System.Windows.Forms.TextBox
        Me.PnlActionAfter = New System.Windows.Forms.Panel
        Me.CmbPostAction = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ChkDeleteSources = New System.Windows.Forms.CheckBox
        Me.TxtDestination = New System.Windows.Forms.TextBox
        Me.LblDestination = New System.Windows.Forms.Label
        Me.BtnSetOutput = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.tiPreview = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewPercentageColumn1 = New DataGridViewPercentageColumn
        Me.OpenFileDialog3 = New System.Windows.Forms.OpenFileDialog
        Me.PnlMain.SuspendLayout()
        Me.PanelPreview.SuspendLayout()
        CType(Me.pic_preview4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_preview3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_preview1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_preview2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBorderTopGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlParams.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.UD_rgb_g2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UD_rgb_b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UD_rgb_g, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UD_rgb_r, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TB_rgb_g2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TB_rgb_b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TB_rgb_g, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TB_rgb_r, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.ud_H, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ud_b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tb_b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ud_k, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tb_k, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UD_s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tb_S, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel9.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.tbMaximize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMinimize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbClose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.CPUCores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlBottom.SuspendLayout()
        Me.PnlActionAfter.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(12, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(190, 20)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "RAW Converter / Selector"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Filter = "Supported RAW/Image Sources (*.dng;*.tif;*.tiff;*.jpg;*.jpeg;*.jpeg;*.rmf;*.cr2;)" & _
            "|*.dng;*.tif;*.tiff;*.jpg;*.jpeg;*.jpeg;*.rmf;*.cr2;"
        Me.OpenFileDialog1.Multiselect = True
        '
        'tiProgress
        '
        Me.tiProgress.Interval = 1000
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1068, 25)
        Me.Panel1.TabIndex = 26
        '
        'PnlMain
        '
        Me.PnlMain.BackColor = System.Drawing.SystemColors.GrayText
        Me.PnlMain.Controls.Add(Me.pnlWait)
        Me.PnlMain.Controls.Add(Me.PanelPreview)
        Me.PnlMain.Controls.Add(Me.PicBorderTopGrid)
        Me.PnlMain.Controls.Add(Me.DataGridView1)
        Me.PnlMain.Controls.Add(Me.PnlParams)
        Me.PnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlMain.Location = New System.Drawing.Point(0, 85)
        Me.PnlMain.Name = "PnlMain"
        Me.PnlMain.Size = New System.Drawing.Size(1068, 887)
        Me.PnlMain.TabIndex = 29
        '
        'pnlWait
        '
        Me.pnlWait.BackColor = System.Drawing.Color.Black
        Me.pnlWait.BackgroundImage = Global.Dalritec.My.Resources.Resources.waitraw
        Me.pnlWait.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlWait.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlWait.Location = New System.Drawing.Point(0, 6)
        Me.pnlWait.Name = "pnlWait"
        Me.pnlWait.Size = New System.Drawing.Size(501, 881)
        Me.pnlWait.TabIndex = 35
        Me.pnlWait.Visible = False
        '
        'PanelPreview
        '
        Me.PanelPreview.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PanelPreview.Controls.Add(Me.pic_preview4)
        Me.PanelPreview.Controls.Add(Me.pic_preview3)
        Me.PanelPreview.Controls.Add(Me.pic_preview1)
        Me.PanelPreview.Controls.Add(Me.pic_preview2)
        Me.PanelPreview.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelPreview.Location = New System.Drawing.Point(501, 6)
        Me.PanelPreview.Name = "PanelPreview"
        Me.PanelPreview.Size = New System.Drawing.Size(330, 881)
        Me.PanelPreview.TabIndex = 33
        Me.PanelPreview.Visible = False
        '
        'pic_preview4
        '
        Me.pic_preview4.BackColor = System.Drawing.Color.Black
        Me.pic_preview4.Location = New System.Drawing.Point(402, 238)
        Me.pic_preview4.Name = "pic_preview4"
        Me.pic_preview4.Size = New System.Drawing.Size(397, 222)
        Me.pic_preview4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_preview4.TabIndex = 4
        Me.pic_preview4.TabStop = False
        Me.pic_preview4.Visible = False
        '
        'pic_preview3
        '
        Me.pic_preview3.BackColor = System.Drawing.Color.Black
        Me.pic_preview3.Location = New System.Drawing.Point(-1, 238)
        Me.pic_preview3.Name = "pic_preview3"
        Me.pic_preview3.Size = New System.Drawing.Size(397, 222)
        Me.pic_preview3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_preview3.TabIndex = 3
        Me.pic_preview3.TabStop = False
        Me.pic_preview3.Visible = False
        '
        'pic_preview1
        '
        Me.pic_preview1.BackColor = System.Drawing.Color.Black
        Me.pic_preview1.Location = New System.Drawing.Point(0, 0)
        Me.pic_preview1.Name = "pic_preview1"
        Me.pic_preview1.Size = New System.Drawing.Size(396, 231)
        Me.pic_preview1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_preview1.TabIndex = 2
        Me.pic_preview1.TabStop = False
        '
        'pic_preview2
        '
        Me.pic_preview2.BackColor = System.Drawing.Color.Black
        Me.pic_preview2.Location = New System.Drawing.Point(402, 0)
        Me.pic_preview2.Name = "pic_preview2"
        Me.pic_preview2.Size = New System.Drawing.Size(397, 231)
        Me.pic_preview2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_preview2.TabIndex = 0
        Me.pic_preview2.TabStop = False
        Me.pic_preview2.Visible = False
        '
        'PicBorderTopGrid
        '
        Me.PicBorderTopGrid.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicBorderTopGrid.Image = Global.Dalritec.My.Resources.Resources.border
        Me.PicBorderTopGrid.Location = New System.Drawing.Point(0, 0)
        Me.PicBorderTopGrid.Name = "PicBorderTopGrid"
        Me.PicBorderTopGrid.Size = New System.Drawing.Size(831, 6)
        Me.PicBorderTopGrid.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBorderTopGrid.TabIndex = 30
        Me.PicBorderTopGrid.TabStop = False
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
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cEncode, Me.cFilename, Me.cResolution, Me.cColorSpace, Me.cCodec, Me.cSize, Me.cState, Me.cStatus})
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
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
        Me.DataGridView1.Size = New System.Drawing.Size(709, 202)
        Me.DataGridView1.TabIndex = 29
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
        'cResolution
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cResolution.DefaultCellStyle = DataGridViewCellStyle4
        Me.cResolution.HeaderText = "Resolution"
        Me.cResolution.Name = "cResolution"
        Me.cResolution.ReadOnly = True
        Me.cResolution.Width = 70
        '
        'cColorSpace
        '
        Me.cColorSpace.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.cColorSpace.DefaultCellStyle = DataGridViewCellStyle5
        Me.cColorSpace.FillWeight = 85.0!
        Me.cColorSpace.HeaderText = "Color Space"
        Me.cColorSpace.Name = "cColorSpace"
        Me.cColorSpace.ReadOnly = True
        Me.cColorSpace.Width = 90
        '
        'cCodec
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cCodec.DefaultCellStyle = DataGridViewCellStyle6
        Me.cCodec.HeaderText = "Codec"
        Me.cCodec.Name = "cCodec"
        Me.cCodec.ReadOnly = True
        Me.cCodec.Width = 70
        '
        'cSize
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cSize.DefaultCellStyle = DataGridViewCellStyle7
        Me.cSize.HeaderText = "Size"
        Me.cSize.Name = "cSize"
        Me.cSize.ReadOnly = True
        Me.cSize.Width = 60
        '
        'cState
        '
        Me.cState.HeaderText = "Valid for Video"
        Me.cState.Name = "cState"
        Me.cState.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cState.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'cStatus
        '
        Me.cStatus.HeaderText = "Status"
        Me.cStatus.Name = "cStatus"
        '
        'PnlParams
        '
        Me.PnlParams.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PnlParams.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PnlParams.Controls.Add(Me.Panel11)
        Me.PnlParams.Controls.Add(Me.Panel3)
        Me.PnlParams.Controls.Add(Me.TabControl2)
        Me.PnlParams.Dock = System.Windows.Forms.DockStyle.Right
        Me.PnlParams.Location = New System.Drawing.Point(831, 0)
        Me.PnlParams.Name = "PnlParams"
        Me.PnlParams.Size = New System.Drawing.Size(237, 887)
        Me.PnlParams.TabIndex = 28
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.BtnPreview4)
        Me.Panel11.Controls.Add(Me.BtnPreview3)
        Me.Panel11.Controls.Add(Me.Label10)
        Me.Panel11.Controls.Add(Me.BtnHide)
        Me.Panel11.Controls.Add(Me.BtnPreview2)
        Me.Panel11.Controls.Add(Me.BtnPreview)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel11.Location = New System.Drawing.Point(0, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(233, 158)
        Me.Panel11.TabIndex = 80
        '
        'BtnPreview4
        '
        Me.BtnPreview4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnPreview4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnPreview4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnPreview4.Location = New System.Drawing.Point(120, 107)
        Me.BtnPreview4.Name = "BtnPreview4"
        Me.BtnPreview4.Size = New System.Drawing.Size(91, 42)
        Me.BtnPreview4.TabIndex = 88
        Me.BtnPreview4.Text = "Preview 4"
        Me.BtnPreview4.UseVisualStyleBackColor = False
        '
        'BtnPreview3
        '
        Me.BtnPreview3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnPreview3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnPreview3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnPreview3.Location = New System.Drawing.Point(16, 107)
        Me.BtnPreview3.Name = "BtnPreview3"
        Me.BtnPreview3.Size = New System.Drawing.Size(91, 42)
        Me.BtnPreview3.TabIndex = 87
        Me.BtnPreview3.Text = "Preview 3"
        Me.BtnPreview3.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(-1, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 13)
        Me.Label10.TabIndex = 86
        Me.Label10.Text = "Previewing"
        '
        'BtnHide
        '
        Me.BtnHide.Location = New System.Drawing.Point(77, 78)
        Me.BtnHide.Name = "BtnHide"
        Me.BtnHide.Size = New System.Drawing.Size(75, 23)
        Me.BtnHide.TabIndex = 85
        Me.BtnHide.Text = "Hide"
        Me.BtnHide.UseVisualStyleBackColor = True
        '
        'BtnPreview2
        '
        Me.BtnPreview2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnPreview2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnPreview2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnPreview2.Location = New System.Drawing.Point(120, 30)
        Me.BtnPreview2.Name = "BtnPreview2"
        Me.BtnPreview2.Size = New System.Drawing.Size(91, 42)
        Me.BtnPreview2.TabIndex = 84
        Me.BtnPreview2.Text = "Preview 2"
        Me.BtnPreview2.UseVisualStyleBackColor = False
        '
        'BtnPreview
        '
        Me.BtnPreview.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnPreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPreview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnPreview.Location = New System.Drawing.Point(16, 30)
        Me.BtnPreview.Name = "BtnPreview"
        Me.BtnPreview.Size = New System.Drawing.Size(91, 42)
        Me.BtnPreview.TabIndex = 83
        Me.BtnPreview.Text = "Preview 1"
        Me.BtnPreview.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.BtnLoadPreset)
        Me.Panel3.Controls.Add(Me.BtnSavePreset)
        Me.Panel3.Controls.Add(Me.PictureBox3)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.Panel6)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 164)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(233, 118)
        Me.Panel3.TabIndex = 79
        '
        'BtnLoadPreset
        '
        Me.BtnLoadPreset.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnLoadPreset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLoadPreset.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLoadPreset.Location = New System.Drawing.Point(16, 77)
        Me.BtnLoadPreset.Name = "BtnLoadPreset"
        Me.BtnLoadPreset.Size = New System.Drawing.Size(91, 30)
        Me.BtnLoadPreset.TabIndex = 85
        Me.BtnLoadPreset.Text = "Load Preset"
        Me.BtnLoadPreset.UseVisualStyleBackColor = False
        '
        'BtnSavePreset
        '
        Me.BtnSavePreset.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnSavePreset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSavePreset.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnSavePreset.Location = New System.Drawing.Point(120, 77)
        Me.BtnSavePreset.Name = "BtnSavePreset"
        Me.BtnSavePreset.Size = New System.Drawing.Size(91, 30)
        Me.BtnSavePreset.TabIndex = 84
        Me.BtnSavePreset.Text = "Save As Preset"
        Me.BtnSavePreset.UseVisualStyleBackColor = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Black
        Me.PictureBox3.Location = New System.Drawing.Point(7, 21)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(100, 2)
        Me.PictureBox3.TabIndex = 59
        Me.PictureBox3.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(7, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 13)
        Me.Label5.TabIndex = 58
        Me.Label5.Text = "Colorspace"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Silver
        Me.Panel6.Controls.Add(Me.cmbColorspace)
        Me.Panel6.Location = New System.Drawing.Point(-3, 27)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(243, 42)
        Me.Panel6.TabIndex = 57
        '
        'cmbColorspace
        '
        Me.cmbColorspace.FormattingEnabled = True
        Me.cmbColorspace.Items.AddRange(New Object() {"Raw color", "sRGB", "Adobe RGB", "Wide Gamut RGB", "Kodak ProPhoto RGB", "XYZ"})
        Me.cmbColorspace.Location = New System.Drawing.Point(8, 9)
        Me.cmbColorspace.Name = "cmbColorspace"
        Me.cmbColorspace.Size = New System.Drawing.Size(121, 21)
        Me.cmbColorspace.TabIndex = 4
        '
        'TabControl2
        '
        Me.TabControl2.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl2.BackColor = System.Drawing.Color.Gray
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TabControl2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TabControl2.Location = New System.Drawing.Point(0, 282)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.SelectedTabColor = System.Drawing.Color.White
        Me.TabControl2.Size = New System.Drawing.Size(233, 601)
        Me.TabControl2.TabColor = System.Drawing.Color.Silver
        Me.TabControl2.TabIndex = 77
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Panel8)
        Me.TabPage4.Controls.Add(Me.Panel7)
        Me.TabPage4.Controls.Add(Me.Panel5)
        Me.TabPage4.Location = New System.Drawing.Point(0, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(233, 577)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "Main Settings"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.DimGray
        Me.Panel8.Controls.Add(Me.cmbInterpolation)
        Me.Panel8.Controls.Add(Me.UD_rgb_g2)
        Me.Panel8.Controls.Add(Me.UD_rgb_b)
        Me.Panel8.Controls.Add(Me.UD_rgb_g)
        Me.Panel8.Controls.Add(Me.UD_rgb_r)
        Me.Panel8.Controls.Add(Me.PictureBox6)
        Me.Panel8.Controls.Add(Me.PictureBox5)
        Me.Panel8.Controls.Add(Me.PictureBox4)
        Me.Panel8.Controls.Add(Me.PictureBox1)
        Me.Panel8.Controls.Add(Me.TB_rgb_g2)
        Me.Panel8.Controls.Add(Me.TB_rgb_b)
        Me.Panel8.Controls.Add(Me.TB_rgb_g)
        Me.Panel8.Controls.Add(Me.TB_rgb_r)
        Me.Panel8.Controls.Add(Me.cmbWB)
        Me.Panel8.Location = New System.Drawing.Point(5, 34)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(218, 181)
        Me.Panel8.TabIndex = 150
        '
        'cmbInterpolation
        '
        Me.cmbInterpolation.FormattingEnabled = True
        Me.cmbInterpolation.Items.AddRange(New Object() {"Interpolation Bilineal", "Interpolation VNG", "Interpolation PPG", "Interpolation AHD"})
        Me.cmbInterpolation.Location = New System.Drawing.Point(7, 149)
        Me.cmbInterpolation.Name = "cmbInterpolation"
        Me.cmbInterpolation.Size = New System.Drawing.Size(179, 21)
        Me.cmbInterpolation.TabIndex = 140
        '
        'TB_rgb_g2
        '
        Me.TB_rgb_g2.LargeChange = 1
        Me.TB_rgb_g2.Location = New System.Drawing.Point(3, 135)
        Me.TB_rgb_g2.Maximum = 500
        Me.TB_rgb_g2.Minimum = 100
        Me.TB_rgb_g2.Name = "TB_rgb_g2"
        Me.TB_rgb_g2.Size = New System.Drawing.Size(107, 45)
        Me.TB_rgb_g2.TabIndex = 144
        Me.TB_rgb_g2.Value = 100
        Me.TB_rgb_g2.Visible = False
        '
        'TB_rgb_b
        '
        Me.TB_rgb_b.LargeChange = 1
        Me.TB_rgb_b.Location = New System.Drawing.Point(3, 103)
        Me.TB_rgb_b.Maximum = 500
        Me.TB_rgb_b.Minimum = 100
        Me.TB_rgb_b.Name = "TB_rgb_b"
        Me.TB_rgb_b.Size = New System.Drawing.Size(107, 45)
        Me.TB_rgb_b.TabIndex = 143
        Me.TB_rgb_b.Value = 100
        '
        'TB_rgb_g
        '
        Me.TB_rgb_g.LargeChange = 1
        Me.TB_rgb_g.Location = New System.Drawing.Point(3, 71)
        Me.TB_rgb_g.Maximum = 500
        Me.TB_rgb_g.Minimum = 100
        Me.TB_rgb_g.Name = "TB_rgb_g"
        Me.TB_rgb_g.Size = New System.Drawing.Size(107, 45)
        Me.TB_rgb_g.TabIndex = 142
        Me.TB_rgb_g.Value = 100
        '
        'TB_rgb_r
        '
        Me.TB_rgb_r.LargeChange = 1
        Me.TB_rgb_r.Location = New System.Drawing.Point(3, 39)
        Me.TB_rgb_r.Maximum = 500
        Me.TB_rgb_r.Minimum = 100
        Me.TB_rgb_r.Name = "TB_rgb_r"
        Me.TB_rgb_r.Size = New System.Drawing.Size(107, 45)
        Me.TB_rgb_r.TabIndex = 141
        Me.TB_rgb_r.Value = 100
        '
        'UD_rgb_g2
        '
        Me.UD_rgb_g2.DecimalPlaces = 3
        Me.UD_rgb_g2.Increment = New Decimal(New Integer() {5, 0, 0, 196608})
        Me.UD_rgb_g2.Location = New System.Drawing.Point(113, 138)
        Me.UD_rgb_g2.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.UD_rgb_g2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.UD_rgb_g2.Name = "UD_rgb_g2"
        Me.UD_rgb_g2.Size = New System.Drawing.Size(52, 20)
        Me.UD_rgb_g2.TabIndex = 152
        Me.UD_rgb_g2.ThousandsSeparator = True
        Me.UD_rgb_g2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.UD_rgb_g2.Visible = False
        '
        'UD_rgb_b
        '
        Me.UD_rgb_b.DecimalPlaces = 3
        Me.UD_rgb_b.Increment = New Decimal(New Integer() {5, 0, 0, 196608})
        Me.UD_rgb_b.Location = New System.Drawing.Point(113, 106)
        Me.UD_rgb_b.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.UD_rgb_b.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.UD_rgb_b.Name = "UD_rgb_b"
        Me.UD_rgb_b.Size = New System.Drawing.Size(52, 20)
        Me.UD_rgb_b.TabIndex = 151
        Me.UD_rgb_b.ThousandsSeparator = True
        Me.UD_rgb_b.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'UD_rgb_g
        '
        Me.UD_rgb_g.DecimalPlaces = 3
        Me.UD_rgb_g.Increment = New Decimal(New Integer() {5, 0, 0, 196608})
        Me.UD_rgb_g.Location = New System.Drawing.Point(113, 74)
        Me.UD_rgb_g.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.UD_rgb_g.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.UD_rgb_g.Name = "UD_rgb_g"
        Me.UD_rgb_g.Size = New System.Drawing.Size(52, 20)
        Me.UD_rgb_g.TabIndex = 150
        Me.UD_rgb_g.ThousandsSeparator = True
        Me.UD_rgb_g.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'UD_rgb_r
        '
        Me.UD_rgb_r.DecimalPlaces = 3
        Me.UD_rgb_r.Increment = New Decimal(New Integer() {5, 0, 0, 196608})
        Me.UD_rgb_r.Location = New System.Drawing.Point(113, 42)
        Me.UD_rgb_r.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.UD_rgb_r.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.UD_rgb_r.Name = "UD_rgb_r"
        Me.UD_rgb_r.Size = New System.Drawing.Size(52, 20)
        Me.UD_rgb_r.TabIndex = 149
        Me.UD_rgb_r.ThousandsSeparator = True
        Me.UD_rgb_r.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = Global.Dalritec.My.Resources.Resources.RAW_rgbicon_g
        Me.PictureBox6.Location = New System.Drawing.Point(179, 134)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(40, 38)
        Me.PictureBox6.TabIndex = 148
        Me.PictureBox6.TabStop = False
        Me.PictureBox6.Visible = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = Global.Dalritec.My.Resources.Resources.RAW_rgbicon_b
        Me.PictureBox5.Location = New System.Drawing.Point(179, 102)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(40, 28)
        Me.PictureBox5.TabIndex = 147
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = Global.Dalritec.My.Resources.Resources.RAW_rgbicon_g
        Me.PictureBox4.Location = New System.Drawing.Point(179, 71)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(40, 35)
        Me.PictureBox4.TabIndex = 146
        Me.PictureBox4.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.Dalritec.My.Resources.Resources.RAW_rgbicon_r
        Me.PictureBox1.Location = New System.Drawing.Point(179, 39)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(41, 31)
        Me.PictureBox1.TabIndex = 145
        Me.PictureBox1.TabStop = False
        '
        'cmbWB
        '
        Me.cmbWB.FormattingEnabled = True
        Me.cmbWB.Items.AddRange(New Object() {"Camera", "Auto", "Manual"})
        Me.cmbWB.Location = New System.Drawing.Point(7, 10)
        Me.cmbWB.Name = "cmbWB"
        Me.cmbWB.Size = New System.Drawing.Size(179, 21)
        Me.cmbWB.TabIndex = 139
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.White
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Label6)
        Me.Panel7.Location = New System.Drawing.Point(5, 6)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(218, 26)
        Me.Panel7.TabIndex = 149
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "WHITE BALANCE'S"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Silver
        Me.Panel5.Controls.Add(Me.Label9)
        Me.Panel5.Controls.Add(Me.ud_H)
        Me.Panel5.Controls.Add(Me.Label11)
        Me.Panel5.Controls.Add(Me.ud_b)
        Me.Panel5.Controls.Add(Me.tb_b)
        Me.Panel5.Controls.Add(Me.chk_S)
        Me.Panel5.Controls.Add(Me.Label8)
        Me.Panel5.Controls.Add(Me.Label7)
        Me.Panel5.Controls.Add(Me.ud_k)
        Me.Panel5.Controls.Add(Me.tb_k)
        Me.Panel5.Controls.Add(Me.UD_s)
        Me.Panel5.Controls.Add(Me.tb_S)
        Me.Panel5.Location = New System.Drawing.Point(4, 221)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(223, 226)
        Me.Panel5.TabIndex = 148
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(15, 157)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(34, 13)
        Me.Label9.TabIndex = 155
        Me.Label9.Text = "Mode"
        '
        'ud_H
        '
        Me.ud_H.Location = New System.Drawing.Point(57, 153)
        Me.ud_H.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.ud_H.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ud_H.Name = "ud_H"
        Me.ud_H.Size = New System.Drawing.Size(34, 20)
        Me.ud_H.TabIndex = 154
        Me.ud_H.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(8, 82)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 13)
        Me.Label11.TabIndex = 159
        Me.Label11.Text = "Brightness"
        '
        'tb_b
        '
        Me.tb_b.LargeChange = 1
        Me.tb_b.Location = New System.Drawing.Point(11, 96)
        Me.tb_b.Maximum = 50
        Me.tb_b.Minimum = 1
        Me.tb_b.Name = "tb_b"
        Me.tb_b.Size = New System.Drawing.Size(134, 45)
        Me.tb_b.TabIndex = 157
        Me.tb_b.Value = 5
        '
        'ud_b
        '
        Me.ud_b.DecimalPlaces = 2
        Me.ud_b.Increment = New Decimal(New Integer() {10, 0, 0, 196608})
        Me.ud_b.Location = New System.Drawing.Point(153, 101)
        Me.ud_b.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.ud_b.Name = "ud_b"
        Me.ud_b.Size = New System.Drawing.Size(52, 20)
        Me.ud_b.TabIndex = 158
        Me.ud_b.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'chk_S
        '
        Me.chk_S.AutoSize = True
        Me.chk_S.ForeColor = System.Drawing.Color.Black
        Me.chk_S.Location = New System.Drawing.Point(153, 156)
        Me.chk_S.Name = "chk_S"
        Me.chk_S.Size = New System.Drawing.Size(52, 17)
        Me.chk_S.TabIndex = 156
        Me.chk_S.Text = "Apply"
        Me.chk_S.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(8, 46)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 13)
        Me.Label8.TabIndex = 153
        Me.Label8.Text = "Darkness"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(8, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 13)
        Me.Label7.TabIndex = 152
        Me.Label7.Text = "Saturation"
        '
        'ud_k
        '
        Me.ud_k.Location = New System.Drawing.Point(153, 66)
        Me.ud_k.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.ud_k.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ud_k.Name = "ud_k"
        Me.ud_k.Size = New System.Drawing.Size(52, 20)
        Me.ud_k.TabIndex = 151
        Me.ud_k.Value = New Decimal(New Integer() {8000, 0, 0, 0})
        '
        'tb_k
        '
        Me.tb_k.LargeChange = 10
        Me.tb_k.Location = New System.Drawing.Point(11, 60)
        Me.tb_k.Maximum = 4000
        Me.tb_k.Minimum = 1
        Me.tb_k.Name = "tb_k"
        Me.tb_k.Size = New System.Drawing.Size(134, 45)
        Me.tb_k.TabIndex = 150
        Me.tb_k.Value = 2000
        '
        'UD_s
        '
        Me.UD_s.Location = New System.Drawing.Point(153, 32)
        Me.UD_s.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.UD_s.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.UD_s.Name = "UD_s"
        Me.UD_s.Size = New System.Drawing.Size(52, 20)
        Me.UD_s.TabIndex = 149
        Me.UD_s.Value = New Decimal(New Integer() {8000, 0, 0, 0})
        '
        'tb_S
        '
        Me.tb_S.LargeChange = 10
        Me.tb_S.Location = New System.Drawing.Point(11, 26)
        Me.tb_S.Maximum = 6000
        Me.tb_S.Minimum = 1
        Me.tb_S.Name = "tb_S"
        Me.tb_S.Size = New System.Drawing.Size(134, 45)
        Me.tb_S.TabIndex = 148
        Me.tb_S.Value = 4000
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Panel10)
        Me.TabPage6.Controls.Add(Me.Panel9)
        Me.TabPage6.Controls.Add(Me.chk_h)
        Me.TabPage6.Controls.Add(Me.chk_d)
        Me.TabPage6.Controls.Add(Me.PictureBox2)
        Me.TabPage6.Controls.Add(Me.Label4)
        Me.TabPage6.Controls.Add(Me.chk_4)
        Me.TabPage6.Location = New System.Drawing.Point(0, 24)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(233, 577)
        Me.TabPage6.TabIndex = 2
        Me.TabPage6.Text = "Other"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.DimGray
        Me.Panel10.Controls.Add(Me.cmbGamma)
        Me.Panel10.Location = New System.Drawing.Point(5, 34)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(217, 38)
        Me.Panel10.TabIndex = 151
        '
        'cmbGamma
        '
        Me.cmbGamma.FormattingEnabled = True
        Me.cmbGamma.Items.AddRange(New Object() {"BT.709", "sRGB", "Simple Curve"})
        Me.cmbGamma.Location = New System.Drawing.Point(7, 9)
        Me.cmbGamma.Name = "cmbGamma"
        Me.cmbGamma.Size = New System.Drawing.Size(179, 21)
        Me.cmbGamma.TabIndex = 141
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.White
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.Label12)
        Me.Panel9.Location = New System.Drawing.Point(5, 6)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(218, 26)
        Me.Panel9.TabIndex = 150
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(7, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(87, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "GAMMA CURVE"
        '
        'chk_h
        '
        Me.chk_h.AutoSize = True
        Me.chk_h.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chk_h.Location = New System.Drawing.Point(15, 286)
        Me.chk_h.Name = "chk_h"
        Me.chk_h.Size = New System.Drawing.Size(107, 17)
        Me.chk_h.TabIndex = 73
        Me.chk_h.Text = "Half size debayer"
        Me.chk_h.UseVisualStyleBackColor = True
        '
        'chk_d
        '
        Me.chk_d.AutoSize = True
        Me.chk_d.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chk_d.Location = New System.Drawing.Point(15, 262)
        Me.chk_d.Name = "chk_d"
        Me.chk_d.Size = New System.Drawing.Size(192, 17)
        Me.chk_d.TabIndex = 72
        Me.chk_d.Text = "RAW as grayscale, no interpolation"
        Me.chk_d.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Black
        Me.PictureBox2.Location = New System.Drawing.Point(12, 228)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(180, 2)
        Me.PictureBox2.TabIndex = 71
        Me.PictureBox2.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(12, 212)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(103, 13)
        Me.Label4.TabIndex = 70
        Me.Label4.Text = "Other output options"
        '
        'chk_4
        '
        Me.chk_4.AutoSize = True
        Me.chk_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chk_4.Location = New System.Drawing.Point(15, 239)
        Me.chk_4.Name = "chk_4"
        Me.chk_4.Size = New System.Drawing.Size(80, 17)
        Me.chk_4.TabIndex = 69
        Me.chk_4.Text = "16-bit linear"
        Me.chk_4.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel2.Controls.Add(Me.tbMaximize)
        Me.Panel2.Controls.Add(Me.tbMinimize)
        Me.Panel2.Controls.Add(Me.tbClose)
        Me.Panel2.Controls.Add(Me.MenuStrip1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 36)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1068, 49)
        Me.Panel2.TabIndex = 28
        '
        'tbMaximize
        '
        Me.tbMaximize.Image = Global.Dalritec.My.Resources.Resources.tb_maximize
        Me.tbMaximize.Location = New System.Drawing.Point(794, 6)
        Me.tbMaximize.Name = "tbMaximize"
        Me.tbMaximize.Size = New System.Drawing.Size(31, 17)
        Me.tbMaximize.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.tbMaximize.TabIndex = 20
        Me.tbMaximize.TabStop = False
        '
        'tbMinimize
        '
        Me.tbMinimize.Image = Global.Dalritec.My.Resources.Resources.tb_minimize
        Me.tbMinimize.Location = New System.Drawing.Point(759, 6)
        Me.tbMinimize.Name = "tbMinimize"
        Me.tbMinimize.Size = New System.Drawing.Size(31, 17)
        Me.tbMinimize.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.tbMinimize.TabIndex = 19
        Me.tbMinimize.TabStop = False
        '
        'tbClose
        '
        Me.tbClose.Image = Global.Dalritec.My.Resources.Resources.tb_close
        Me.tbClose.Location = New System.Drawing.Point(829, 6)
        Me.tbClose.Name = "tbClose"
        Me.tbClose.Size = New System.Drawing.Size(31, 17)
        Me.tbClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.tbClose.TabIndex = 18
        Me.tbClose.TabStop = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackgroundImage = CType(resources.GetObject("MenuStrip1.BackgroundImage"), System.Drawing.Image)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(6, 2, 0, 8)
        Me.MenuStrip1.Size = New System.Drawing.Size(1068, 29)
        Me.MenuStrip1.TabIndex = 14
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddToolStripMenuItem, Me.AddDirectoryToolStripMenuItem, Me.AddDirectoryConvertAndBackToolStripMenuItem, Me.AddDirectoryAndGoBackToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 19)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'AddToolStripMenuItem
        '
        Me.AddToolStripMenuItem.Name = "AddToolStripMenuItem"
        Me.AddToolStripMenuItem.ShortcutKeyDisplayString = "Ctrl + O"
        Me.AddToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.AddToolStripMenuItem.Size = New System.Drawing.Size(299, 22)
        Me.AddToolStripMenuItem.Text = "Add / Open File/s"
        '
        'AddDirectoryToolStripMenuItem
        '
        Me.AddDirectoryToolStripMenuItem.Name = "AddDirectoryToolStripMenuItem"
        Me.AddDirectoryToolStripMenuItem.ShortcutKeyDisplayString = "Ctrl + D"
        Me.AddDirectoryToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.AddDirectoryToolStripMenuItem.Size = New System.Drawing.Size(299, 22)
        Me.AddDirectoryToolStripMenuItem.Text = "Add Directory"
        '
        'AddDirectoryConvertAndBackToolStripMenuItem
        '
        Me.AddDirectoryConvertAndBackToolStripMenuItem.Name = "AddDirectoryConvertAndBackToolStripMenuItem"
        Me.AddDirectoryConvertAndBackToolStripMenuItem.ShortcutKeyDisplayString = "Ctrl + A"
        Me.AddDirectoryConvertAndBackToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.AddDirectoryConvertAndBackToolStripMenuItem.Size = New System.Drawing.Size(299, 22)
        Me.AddDirectoryConvertAndBackToolStripMenuItem.Text = "Add Directory / Convert and back"
        '
        'AddDirectoryAndGoBackToolStripMenuItem
        '
        Me.AddDirectoryAndGoBackToolStripMenuItem.Name = "AddDirectoryAndGoBackToolStripMenuItem"
        Me.AddDirectoryAndGoBackToolStripMenuItem.ShortcutKeyDisplayString = "Ctrl + B"
        Me.AddDirectoryAndGoBackToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.AddDirectoryAndGoBackToolStripMenuItem.Size = New System.Drawing.Size(299, 22)
        Me.AddDirectoryAndGoBackToolStripMenuItem.Text = "Add Directory and go back"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Margin = New System.Windows.Forms.Padding(400, 0, 0, 0)
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(52, 19)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Gray
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 25)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1068, 11)
        Me.Panel4.TabIndex = 27
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.BtnClear)
        Me.GroupBox1.Controls.Add(Me.BtnConvert)
        Me.GroupBox1.Controls.Add(Me.CPUCores)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.BtnUnselect)
        Me.GroupBox1.Controls.Add(Me.BtnSelectAll)
        Me.GroupBox1.Controls.Add(Me.BtnEncode)
        Me.GroupBox1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBox1.Location = New System.Drawing.Point(0, 928)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1068, 44)
        Me.GroupBox1.TabIndex = 31
        Me.GroupBox1.TabStop = False
        '
        'BtnClear
        '
        Me.BtnClear.Location = New System.Drawing.Point(247, 11)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(100, 23)
        Me.BtnClear.TabIndex = 22
        Me.BtnClear.Text = "Clear"
        Me.BtnClear.UseVisualStyleBackColor = True
        '
        'BtnConvert
        '
        Me.BtnConvert.Location = New System.Drawing.Point(733, 6)
        Me.BtnConvert.Name = "BtnConvert"
        Me.BtnConvert.Size = New System.Drawing.Size(131, 30)
        Me.BtnConvert.TabIndex = 21
        Me.BtnConvert.Text = "Convert"
        Me.BtnConvert.UseVisualStyleBackColor = True
        '
        'CPUCores
        '
        Me.CPUCores.Location = New System.Drawing.Point(656, 13)
        Me.CPUCores.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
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
        Me.Label14.Location = New System.Drawing.Point(557, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(93, 13)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "Paralel processing"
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
        Me.BtnEncode.Location = New System.Drawing.Point(886, 6)
        Me.BtnEncode.Name = "BtnEncode"
        Me.BtnEncode.Size = New System.Drawing.Size(131, 30)
        Me.BtnEncode.TabIndex = 14
        Me.BtnEncode.Text = "OK"
        Me.BtnEncode.UseVisualStyleBackColor = True
        '
        'PnlBottom
        '
        Me.PnlBottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PnlBottom.Controls.Add(Me.txtRAWAddAudioFile)
        Me.PnlBottom.Controls.Add(Me.Label13)
        Me.PnlBottom.Controls.Add(Me.btnAddAudio)
        Me.PnlBottom.Controls.Add(Me.Label15)
        Me.PnlBottom.Controls.Add(Me.addparams)
        Me.PnlBottom.Controls.Add(Me.PnlActionAfter)
        Me.PnlBottom.Controls.Add(Me.TxtDestination)
        Me.PnlBottom.Controls.Add(Me.LblDestination)
        Me.PnlBottom.Controls.Add(Me.BtnSetOutput)
        Me.PnlBottom.Controls.Add(Me.Label18)
        Me.PnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlBottom.Location = New System.Drawing.Point(0, 846)
        Me.PnlBottom.Name = "PnlBottom"
        Me.PnlBottom.Size = New System.Drawing.Size(1068, 82)
        Me.PnlBottom.TabIndex = 32
        '
        'txtRAWAddAudioFile
        '
        Me.txtRAWAddAudioFile.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.txtRAWAddAudioFile.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRAWAddAudioFile.Enabled = False
        Me.txtRAWAddAudioFile.ForeColor = System.Drawing.Color.Silver
        Me.txtRAWAddAudioFile.Location = New System.Drawing.Point(137, 17)
        Me.txtRAWAddAudioFile.Name = "txtRAWAddAudioFile"
        Me.txtRAWAddAudioFile.Size = New System.Drawing.Size(250, 13)
        Me.txtRAWAddAudioFile.TabIndex = 63
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label13.Location = New System.Drawing.Point(132, 13)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(255, 22)
        Me.Label13.TabIndex = 62
        '
        'btnAddAudio
        '
        Me.btnAddAudio.Location = New System.Drawing.Point(387, 11)
        Me.btnAddAudio.Name = "btnAddAudio"
        Me.btnAddAudio.Size = New System.Drawing.Size(62, 23)
        Me.btnAddAudio.TabIndex = 61
        Me.btnAddAudio.Text = "Set"
        Me.btnAddAudio.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(67, 17)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(65, 13)
        Me.Label15.TabIndex = 60
        Me.Label15.Text = "Add audio : "
        '
        'addparams
        '
        Me.addparams.Location = New System.Drawing.Point(634, 3)
        Me.addparams.Name = "addparams"
        Me.addparams.Size = New System.Drawing.Size(369, 20)
        Me.addparams.TabIndex = 59
        Me.addparams.Visible = False
        '
        'PnlActionAfter
        '
        Me.PnlActionAfter.Controls.Add(Me.CmbPostAction)
        Me.PnlActionAfter.Controls.Add(Me.Label3)
        Me.PnlActionAfter.Controls.Add(Me.Label1)
        Me.PnlActionAfter.Controls.Add(Me.ChkDeleteSources)
        Me.PnlActionAfter.Location = New System.Drawing.Point(478, 24)
        Me.PnlActionAfter.Name = "PnlActionAfter"
        Me.PnlActionAfter.Size = New System.Drawing.Size(284, 50)
        Me.PnlActionAfter.TabIndex = 58
        '
        'CmbPostAction
        '
        Me.CmbPostAction.FormattingEnabled = True
        Me.CmbPostAction.Items.AddRange(New Object() {"Do nothing", "Delete Originals", "Delete Originals & Converted files"})
        Me.CmbPostAction.Location = New System.Drawing.Point(135, 24)
        Me.CmbPostAction.Name = "CmbPostAction"
        Me.CmbPostAction.Size = New System.Drawing.Size(121, 21)
        Me.CmbPostAction.TabIndex = 67
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(121, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(152, 13)
        Me.Label3.TabIndex = 66
        Me.Label3.Text = "Once encoded (video created)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 65
        Me.Label1.Text = "Once converted"
        '
        'ChkDeleteSources
        '
        Me.ChkDeleteSources.AutoSize = True
        Me.ChkDeleteSources.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ChkDeleteSources.Location = New System.Drawing.Point(23, 27)
        Me.ChkDeleteSources.Name = "ChkDeleteSources"
        Me.ChkDeleteSources.Size = New System.Drawing.Size(99, 17)
        Me.ChkDeleteSources.TabIndex = 64
        Me.ChkDeleteSources.Text = "Delete Sources"
        Me.ChkDeleteSources.UseVisualStyleBackColor = True
        '
        'TxtDestination
        '
        Me.TxtDestination.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.TxtDestination.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtDestination.Enabled = False
        Me.TxtDestination.ForeColor = System.Drawing.Color.Silver
        Me.TxtDestination.Location = New System.Drawing.Point(137, 48)
        Me.TxtDestination.Name = "TxtDestination"
        Me.TxtDestination.Size = New System.Drawing.Size(250, 13)
        Me.TxtDestination.TabIndex = 57
        '
        'LblDestination
        '
        Me.LblDestination.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.LblDestination.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblDestination.Location = New System.Drawing.Point(132, 44)
        Me.LblDestination.Name = "LblDestination"
        Me.LblDestination.Size = New System.Drawing.Size(255, 22)
        Me.LblDestination.TabIndex = 56
        '
        'BtnSetOutput
        '
        Me.BtnSetOutput.Location = New System.Drawing.Point(387, 42)
        Me.BtnSetOutput.Name = "BtnSetOutput"
        Me.BtnSetOutput.Size = New System.Drawing.Size(62, 23)
        Me.BtnSetOutput.TabIndex = 55
        Me.BtnSetOutput.Text = "Set"
        Me.BtnSetOutput.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(19, 48)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(113, 13)
        Me.Label18.TabIndex = 54
        Me.Label18.Text = "Specific output path : "
        '
        'tiPreview
        '
        Me.tiPreview.Interval = 1000
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.FileName = "OpenFileDialog2"
        Me.OpenFileDialog2.Filter = "Dalritec RAW preset (*.crp;*.*)|*.crp;*.*"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "Dalritec RAW preset (*.crp;*.*)|*.crp;*.*"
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
        Me.DataGridViewTextBoxColumn2.HeaderText = "Resolution"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 70
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn3.FillWeight = 85.0!
        Me.DataGridViewTextBoxColumn3.HeaderText = "Size"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn4.HeaderText = "Codec"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 70
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn5.HeaderText = "Size"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 60
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Valid for Video"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Status"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewPercentageColumn1
        '
        Me.DataGridViewPercentageColumn1.HeaderText = ""
        Me.DataGridViewPercentageColumn1.Name = "DataGridViewPercentageColumn1"
        Me.DataGridViewPercentageColumn1.ReadOnly = True
        Me.DataGridViewPercentageColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewPercentageColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'OpenFileDialog3
        '
        Me.OpenFileDialog3.FileName = "OpenFileDialog1"
        Me.OpenFileDialog3.Filter = "Audio track (*.wav;*.mp3;*.aac)|*.wav;*.mp3;*.aac"
        Me.OpenFileDialog3.Multiselect = True
        '
        'RAWConverter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(1068, 972)
        Me.Controls.Add(Me.PnlBottom)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PnlMain)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "RAWConverter"
        Me.Text = "RAWConverter / Selector"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PnlMain.ResumeLayout(False)
        Me.PanelPreview.ResumeLayout(False)
        CType(Me.pic_preview4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_preview3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_preview1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_preview2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicBorderTopGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlParams.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.UD_rgb_g2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UD_rgb_b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UD_rgb_g, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UD_rgb_r, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TB_rgb_g2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TB_rgb_b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TB_rgb_g, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TB_rgb_r, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.ud_H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ud_b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tb_b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ud_k, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tb_k, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UD_s, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tb_S, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.tbMaximize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMinimize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbClose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.CPUCores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlBottom.ResumeLayout(False)
        Me.PnlBottom.PerformLayout()
        Me.PnlActionAfter.ResumeLayout(False)
        Me.PnlActionAfter.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
