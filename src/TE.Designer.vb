Partial Class TE
    Inherits System.Windows.Forms.Form

    'メモ：以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TE))
        Me.gbOP1 = New System.Windows.Forms.GroupBox()
        Me.chkOP1pSR = New System.Windows.Forms.CheckBox()
        Me.gbOP1AME = New System.Windows.Forms.GroupBox()
        Me.txtOP1AME = New System.Windows.Forms.TextBox()
        Me.gbOP1DT2 = New System.Windows.Forms.GroupBox()
        Me.txtOP1DT2 = New System.Windows.Forms.TextBox()
        Me.gbOP1DT1 = New System.Windows.Forms.GroupBox()
        Me.txtOP1DT1 = New System.Windows.Forms.TextBox()
        Me.gbOP1MUL = New System.Windows.Forms.GroupBox()
        Me.txtOP1MUL = New System.Windows.Forms.TextBox()
        Me.gbOP1RS = New System.Windows.Forms.GroupBox()
        Me.txtOP1RS = New System.Windows.Forms.TextBox()
        Me.gbOP1TL = New System.Windows.Forms.GroupBox()
        Me.txtOP1TL = New System.Windows.Forms.TextBox()
        Me.gbOP1D1L = New System.Windows.Forms.GroupBox()
        Me.txtOP1D1L = New System.Windows.Forms.TextBox()
        Me.gbOP1RR = New System.Windows.Forms.GroupBox()
        Me.txtOP1RR = New System.Windows.Forms.TextBox()
        Me.gbOP1D2R = New System.Windows.Forms.GroupBox()
        Me.txtOP1D2R = New System.Windows.Forms.TextBox()
        Me.gbOP1D1R = New System.Windows.Forms.GroupBox()
        Me.txtOP1D1R = New System.Windows.Forms.TextBox()
        Me.gbOP1AR = New System.Windows.Forms.GroupBox()
        Me.txtOP1AR = New System.Windows.Forms.TextBox()
        Me.gbType = New System.Windows.Forms.GroupBox()
        Me.cbChipType = New System.Windows.Forms.ComboBox()
        Me.gbOP2 = New System.Windows.Forms.GroupBox()
        Me.chkOP2pSR = New System.Windows.Forms.CheckBox()
        Me.gbOP2AME = New System.Windows.Forms.GroupBox()
        Me.txtOP2AME = New System.Windows.Forms.TextBox()
        Me.gbOP2DT2 = New System.Windows.Forms.GroupBox()
        Me.txtOP2DT2 = New System.Windows.Forms.TextBox()
        Me.gbOP2DT1 = New System.Windows.Forms.GroupBox()
        Me.txtOP2DT1 = New System.Windows.Forms.TextBox()
        Me.gbOP2MUL = New System.Windows.Forms.GroupBox()
        Me.txtOP2MUL = New System.Windows.Forms.TextBox()
        Me.gbOP2RS = New System.Windows.Forms.GroupBox()
        Me.txtOP2RS = New System.Windows.Forms.TextBox()
        Me.gbOP2TL = New System.Windows.Forms.GroupBox()
        Me.txtOP2TL = New System.Windows.Forms.TextBox()
        Me.gbOP2D1L = New System.Windows.Forms.GroupBox()
        Me.txtOP2D1L = New System.Windows.Forms.TextBox()
        Me.gbOP2RR = New System.Windows.Forms.GroupBox()
        Me.txtOP2RR = New System.Windows.Forms.TextBox()
        Me.gbOP2D2R = New System.Windows.Forms.GroupBox()
        Me.txtOP2D2R = New System.Windows.Forms.TextBox()
        Me.gbOP2D1R = New System.Windows.Forms.GroupBox()
        Me.txtOP2D1R = New System.Windows.Forms.TextBox()
        Me.gbOP2AR = New System.Windows.Forms.GroupBox()
        Me.txtOP2AR = New System.Windows.Forms.TextBox()
        Me.gbOP3 = New System.Windows.Forms.GroupBox()
        Me.chkOP3pSR = New System.Windows.Forms.CheckBox()
        Me.gbOP3AME = New System.Windows.Forms.GroupBox()
        Me.txtOP3AME = New System.Windows.Forms.TextBox()
        Me.gbOP3DT2 = New System.Windows.Forms.GroupBox()
        Me.txtOP3DT2 = New System.Windows.Forms.TextBox()
        Me.gbOP3DT1 = New System.Windows.Forms.GroupBox()
        Me.txtOP3DT1 = New System.Windows.Forms.TextBox()
        Me.gbOP3MUL = New System.Windows.Forms.GroupBox()
        Me.txtOP3MUL = New System.Windows.Forms.TextBox()
        Me.gbOP3RS = New System.Windows.Forms.GroupBox()
        Me.txtOP3RS = New System.Windows.Forms.TextBox()
        Me.gbOP3TL = New System.Windows.Forms.GroupBox()
        Me.txtOP3TL = New System.Windows.Forms.TextBox()
        Me.gbOP3D1L = New System.Windows.Forms.GroupBox()
        Me.txtOP3D1L = New System.Windows.Forms.TextBox()
        Me.gbOP3RR = New System.Windows.Forms.GroupBox()
        Me.txtOP3RR = New System.Windows.Forms.TextBox()
        Me.gbOP3D2R = New System.Windows.Forms.GroupBox()
        Me.txtOP3D2R = New System.Windows.Forms.TextBox()
        Me.gbOP3D1R = New System.Windows.Forms.GroupBox()
        Me.txtOP3D1R = New System.Windows.Forms.TextBox()
        Me.gbOP3AR = New System.Windows.Forms.GroupBox()
        Me.txtOP3AR = New System.Windows.Forms.TextBox()
        Me.gbOP4 = New System.Windows.Forms.GroupBox()
        Me.chkOP4pSR = New System.Windows.Forms.CheckBox()
        Me.gbOP4AME = New System.Windows.Forms.GroupBox()
        Me.txtOP4AME = New System.Windows.Forms.TextBox()
        Me.gbOP4DT2 = New System.Windows.Forms.GroupBox()
        Me.txtOP4DT2 = New System.Windows.Forms.TextBox()
        Me.gbOP4DT1 = New System.Windows.Forms.GroupBox()
        Me.txtOP4DT1 = New System.Windows.Forms.TextBox()
        Me.gbOP4MUL = New System.Windows.Forms.GroupBox()
        Me.txtOP4MUL = New System.Windows.Forms.TextBox()
        Me.gbOP4RS = New System.Windows.Forms.GroupBox()
        Me.txtOP4RS = New System.Windows.Forms.TextBox()
        Me.gbOP4TL = New System.Windows.Forms.GroupBox()
        Me.txtOP4TL = New System.Windows.Forms.TextBox()
        Me.gbOP4D1L = New System.Windows.Forms.GroupBox()
        Me.txtOP4D1L = New System.Windows.Forms.TextBox()
        Me.gbOP4RR = New System.Windows.Forms.GroupBox()
        Me.txtOP4RR = New System.Windows.Forms.TextBox()
        Me.gbOP4D2R = New System.Windows.Forms.GroupBox()
        Me.txtOP4D2R = New System.Windows.Forms.TextBox()
        Me.gbOP4D1R = New System.Windows.Forms.GroupBox()
        Me.txtOP4D1R = New System.Windows.Forms.TextBox()
        Me.gbOP4AR = New System.Windows.Forms.GroupBox()
        Me.txtOP4AR = New System.Windows.Forms.TextBox()
        Me.gbFile = New System.Windows.Forms.GroupBox()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.btnSaveAs = New System.Windows.Forms.Button()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.btnSetToneFMChip = New System.Windows.Forms.Button()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.gbCommon = New System.Windows.Forms.GroupBox()
        Me.gbAlgorithm = New System.Windows.Forms.GroupBox()
        Me.pnlConIcon = New System.Windows.Forms.Panel()
        Me.pctOPM7 = New System.Windows.Forms.PictureBox()
        Me.pctOPM6 = New System.Windows.Forms.PictureBox()
        Me.pctOPM1 = New System.Windows.Forms.PictureBox()
        Me.pctOPM2 = New System.Windows.Forms.PictureBox()
        Me.pctOPM3 = New System.Windows.Forms.PictureBox()
        Me.pctOPL3_3 = New System.Windows.Forms.PictureBox()
        Me.pctOPL3_2 = New System.Windows.Forms.PictureBox()
        Me.pctOPL3_1 = New System.Windows.Forms.PictureBox()
        Me.pctOPL3_0 = New System.Windows.Forms.PictureBox()
        Me.pctOPL1 = New System.Windows.Forms.PictureBox()
        Me.pctOPL0 = New System.Windows.Forms.PictureBox()
        Me.pctOPM0 = New System.Windows.Forms.PictureBox()
        Me.pctOPM5 = New System.Windows.Forms.PictureBox()
        Me.pctOPM4 = New System.Windows.Forms.PictureBox()
        Me.gbAMD = New System.Windows.Forms.GroupBox()
        Me.txtAMD = New System.Windows.Forms.TextBox()
        Me.gbPMD = New System.Windows.Forms.GroupBox()
        Me.txtPMD = New System.Windows.Forms.TextBox()
        Me.gbSPD = New System.Windows.Forms.GroupBox()
        Me.txtSPD = New System.Windows.Forms.TextBox()
        Me.gbSYC = New System.Windows.Forms.GroupBox()
        Me.txtSYC = New System.Windows.Forms.TextBox()
        Me.gbWF = New System.Windows.Forms.GroupBox()
        Me.txtWF = New System.Windows.Forms.TextBox()
        Me.gbOM = New System.Windows.Forms.GroupBox()
        Me.txtOM = New System.Windows.Forms.TextBox()
        Me.gbPAN = New System.Windows.Forms.GroupBox()
        Me.txtPAN = New System.Windows.Forms.TextBox()
        Me.gbAMS = New System.Windows.Forms.GroupBox()
        Me.txtAMS = New System.Windows.Forms.TextBox()
        Me.gbPMS = New System.Windows.Forms.GroupBox()
        Me.txtPMS = New System.Windows.Forms.TextBox()
        Me.gbFB = New System.Windows.Forms.GroupBox()
        Me.txtFB = New System.Windows.Forms.TextBox()
        Me.gbCON = New System.Windows.Forms.GroupBox()
        Me.txtCON = New System.Windows.Forms.TextBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.gbKeyboard = New System.Windows.Forms.GroupBox()
        Me.btnKey23 = New System.Windows.Forms.Button()
        Me.btnKey21 = New System.Windows.Forms.Button()
        Me.btnKey19 = New System.Windows.Forms.Button()
        Me.btnKey11 = New System.Windows.Forms.Button()
        Me.btnKey35 = New System.Windows.Forms.Button()
        Me.btnKey33 = New System.Windows.Forms.Button()
        Me.btnKey31 = New System.Windows.Forms.Button()
        Me.btnKey28 = New System.Windows.Forms.Button()
        Me.btnKey26 = New System.Windows.Forms.Button()
        Me.btnKey16 = New System.Windows.Forms.Button()
        Me.btnKey14 = New System.Windows.Forms.Button()
        Me.btnKey9 = New System.Windows.Forms.Button()
        Me.btnKey7 = New System.Windows.Forms.Button()
        Me.btnKey4 = New System.Windows.Forms.Button()
        Me.btnKey2 = New System.Windows.Forms.Button()
        Me.btnKey36 = New System.Windows.Forms.Button()
        Me.btnKey34 = New System.Windows.Forms.Button()
        Me.btnKey32 = New System.Windows.Forms.Button()
        Me.btnKey30 = New System.Windows.Forms.Button()
        Me.btnKey29 = New System.Windows.Forms.Button()
        Me.btnKey27 = New System.Windows.Forms.Button()
        Me.btnKey25 = New System.Windows.Forms.Button()
        Me.btnKey24 = New System.Windows.Forms.Button()
        Me.btnKey22 = New System.Windows.Forms.Button()
        Me.btnKey20 = New System.Windows.Forms.Button()
        Me.btnKey18 = New System.Windows.Forms.Button()
        Me.btnKey17 = New System.Windows.Forms.Button()
        Me.btnKey15 = New System.Windows.Forms.Button()
        Me.btnKey13 = New System.Windows.Forms.Button()
        Me.btnKey12 = New System.Windows.Forms.Button()
        Me.btnKey10 = New System.Windows.Forms.Button()
        Me.btnKey8 = New System.Windows.Forms.Button()
        Me.btnKey6 = New System.Windows.Forms.Button()
        Me.btnKey5 = New System.Windows.Forms.Button()
        Me.btnKey3 = New System.Windows.Forms.Button()
        Me.btnKey1 = New System.Windows.Forms.Button()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.ファイルToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.開くOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.名前を付けて保存AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.終了XToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.編集ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.コピーCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.貼り付けPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ヘルプHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToneEditor仮についてToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnLoadADPCM = New System.Windows.Forms.Button()
        Me.gbChannel = New System.Windows.Forms.GroupBox()
        Me.txtChannel = New System.Windows.Forms.TextBox()
        Me.btnADPCMPlay = New System.Windows.Forms.Button()
        Me.gbOP1.SuspendLayout()
        Me.gbOP1AME.SuspendLayout()
        Me.gbOP1DT2.SuspendLayout()
        Me.gbOP1DT1.SuspendLayout()
        Me.gbOP1MUL.SuspendLayout()
        Me.gbOP1RS.SuspendLayout()
        Me.gbOP1TL.SuspendLayout()
        Me.gbOP1D1L.SuspendLayout()
        Me.gbOP1RR.SuspendLayout()
        Me.gbOP1D2R.SuspendLayout()
        Me.gbOP1D1R.SuspendLayout()
        Me.gbOP1AR.SuspendLayout()
        Me.gbType.SuspendLayout()
        Me.gbOP2.SuspendLayout()
        Me.gbOP2AME.SuspendLayout()
        Me.gbOP2DT2.SuspendLayout()
        Me.gbOP2DT1.SuspendLayout()
        Me.gbOP2MUL.SuspendLayout()
        Me.gbOP2RS.SuspendLayout()
        Me.gbOP2TL.SuspendLayout()
        Me.gbOP2D1L.SuspendLayout()
        Me.gbOP2RR.SuspendLayout()
        Me.gbOP2D2R.SuspendLayout()
        Me.gbOP2D1R.SuspendLayout()
        Me.gbOP2AR.SuspendLayout()
        Me.gbOP3.SuspendLayout()
        Me.gbOP3AME.SuspendLayout()
        Me.gbOP3DT2.SuspendLayout()
        Me.gbOP3DT1.SuspendLayout()
        Me.gbOP3MUL.SuspendLayout()
        Me.gbOP3RS.SuspendLayout()
        Me.gbOP3TL.SuspendLayout()
        Me.gbOP3D1L.SuspendLayout()
        Me.gbOP3RR.SuspendLayout()
        Me.gbOP3D2R.SuspendLayout()
        Me.gbOP3D1R.SuspendLayout()
        Me.gbOP3AR.SuspendLayout()
        Me.gbOP4.SuspendLayout()
        Me.gbOP4AME.SuspendLayout()
        Me.gbOP4DT2.SuspendLayout()
        Me.gbOP4DT1.SuspendLayout()
        Me.gbOP4MUL.SuspendLayout()
        Me.gbOP4RS.SuspendLayout()
        Me.gbOP4TL.SuspendLayout()
        Me.gbOP4D1L.SuspendLayout()
        Me.gbOP4RR.SuspendLayout()
        Me.gbOP4D2R.SuspendLayout()
        Me.gbOP4D1R.SuspendLayout()
        Me.gbOP4AR.SuspendLayout()
        Me.gbFile.SuspendLayout()
        Me.gbCommon.SuspendLayout()
        Me.gbAlgorithm.SuspendLayout()
        Me.pnlConIcon.SuspendLayout()
        CType(Me.pctOPM7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctOPM6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctOPM1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctOPM2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctOPM3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctOPL3_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctOPL3_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctOPL3_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctOPL3_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctOPL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctOPL0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctOPM0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctOPM5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctOPM4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbAMD.SuspendLayout()
        Me.gbPMD.SuspendLayout()
        Me.gbSPD.SuspendLayout()
        Me.gbSYC.SuspendLayout()
        Me.gbWF.SuspendLayout()
        Me.gbOM.SuspendLayout()
        Me.gbPAN.SuspendLayout()
        Me.gbAMS.SuspendLayout()
        Me.gbPMS.SuspendLayout()
        Me.gbFB.SuspendLayout()
        Me.gbCON.SuspendLayout()
        Me.gbKeyboard.SuspendLayout()
        Me.MenuStrip.SuspendLayout()
        Me.gbChannel.SuspendLayout()
        Me.SuspendLayout()
        'gbOP1
        Me.gbOP1.Controls.Add(Me.chkOP1pSR)
        Me.gbOP1.Controls.Add(Me.gbOP1AME)
        Me.gbOP1.Controls.Add(Me.gbOP1DT2)
        Me.gbOP1.Controls.Add(Me.gbOP1DT1)
        Me.gbOP1.Controls.Add(Me.gbOP1MUL)
        Me.gbOP1.Controls.Add(Me.gbOP1RS)
        Me.gbOP1.Controls.Add(Me.gbOP1TL)
        Me.gbOP1.Controls.Add(Me.gbOP1D1L)
        Me.gbOP1.Controls.Add(Me.gbOP1RR)
        Me.gbOP1.Controls.Add(Me.gbOP1D2R)
        Me.gbOP1.Controls.Add(Me.gbOP1D1R)
        Me.gbOP1.Controls.Add(Me.gbOP1AR)
        Me.gbOP1.Location = New System.Drawing.Point(4, 140)
        Me.gbOP1.Name = "gbOP1"
        Me.gbOP1.Size = New System.Drawing.Size(693, 68)
        Me.gbOP1.TabIndex = 2
        Me.gbOP1.TabStop = False
        Me.gbOP1.Text = "OP1"
        'chkOP1pSR
        Me.chkOP1pSR.AutoSize = True
        Me.chkOP1pSR.Location = New System.Drawing.Point(626, 33)
        Me.chkOP1pSR.Name = "chkOP1pSR"
        Me.chkOP1pSR.Size = New System.Drawing.Size(63, 16)
        Me.chkOP1pSR.TabIndex = 22
        Me.chkOP1pSR.Text = "擬似SR"
        Me.ToolTip.SetToolTip(Me.chkOP1pSR, "擬似SRを使用(EGT有効前提)")
        Me.chkOP1pSR.UseVisualStyleBackColor = True
        'gbOP1AME
        Me.gbOP1AME.Controls.Add(Me.txtOP1AME)
        Me.gbOP1AME.Location = New System.Drawing.Point(571, 18)
        Me.gbOP1AME.Name = "gbOP1AME"
        Me.gbOP1AME.Size = New System.Drawing.Size(52, 43)
        Me.gbOP1AME.TabIndex = 21
        Me.gbOP1AME.TabStop = False
        Me.gbOP1AME.Text = "AME"
        Me.ToolTip.SetToolTip(Me.gbOP1AME, "AMS Enable")
        'txtOP1AME
        Me.txtOP1AME.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP1AME.Location = New System.Drawing.Point(3, 15)
        Me.txtOP1AME.MaxLength = 1
        Me.txtOP1AME.Name = "txtOP1AME"
        Me.txtOP1AME.Size = New System.Drawing.Size(46, 19)
        Me.txtOP1AME.TabIndex = 0
        Me.txtOP1AME.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtOP1AME, "MAX:1")
        'gbOP1DT2
        Me.gbOP1DT2.Controls.Add(Me.txtOP1DT2)
        Me.gbOP1DT2.Location = New System.Drawing.Point(513, 18)
        Me.gbOP1DT2.Name = "gbOP1DT2"
        Me.gbOP1DT2.Size = New System.Drawing.Size(52, 43)
        Me.gbOP1DT2.TabIndex = 20
        Me.gbOP1DT2.TabStop = False
        Me.gbOP1DT2.Text = "DT2"
        Me.ToolTip.SetToolTip(Me.gbOP1DT2, "Detune2(OPM Only)")
        'txtOP1DT2
        Me.txtOP1DT2.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP1DT2.Location = New System.Drawing.Point(3, 15)
        Me.txtOP1DT2.MaxLength = 1
        Me.txtOP1DT2.Name = "txtOP1DT2"
        Me.txtOP1DT2.Size = New System.Drawing.Size(46, 19)
        Me.txtOP1DT2.TabIndex = 0
        Me.txtOP1DT2.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtOP1DT2, "MAX:7")
        'gbOP1DT1
        Me.gbOP1DT1.Controls.Add(Me.txtOP1DT1)
        Me.gbOP1DT1.Location = New System.Drawing.Point(458, 18)
        Me.gbOP1DT1.Name = "gbOP1DT1"
        Me.gbOP1DT1.Size = New System.Drawing.Size(52, 43)
        Me.gbOP1DT1.TabIndex = 19
        Me.gbOP1DT1.TabStop = False
        Me.gbOP1DT1.Text = "DT1"
        Me.ToolTip.SetToolTip(Me.gbOP1DT1, "Detune1")
        'txtOP1DT1
        Me.txtOP1DT1.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP1DT1.Location = New System.Drawing.Point(3, 15)
        Me.txtOP1DT1.MaxLength = 1
        Me.txtOP1DT1.Name = "txtOP1DT1"
        Me.txtOP1DT1.Size = New System.Drawing.Size(46, 19)
        Me.txtOP1DT1.TabIndex = 0
        Me.txtOP1DT1.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtOP1DT1, "MAX:7")
        'gbOP1MUL
        Me.gbOP1MUL.Controls.Add(Me.txtOP1MUL)
        Me.gbOP1MUL.Location = New System.Drawing.Point(403, 18)
        Me.gbOP1MUL.Name = "gbOP1MUL"
        Me.gbOP1MUL.Size = New System.Drawing.Size(52, 43)
        Me.gbOP1MUL.TabIndex = 18
        Me.gbOP1MUL.TabStop = False
        Me.gbOP1MUL.Text = "MUL"
        Me.ToolTip.SetToolTip(Me.gbOP1MUL, "Multiple")
        'txtOP1MUL
        Me.txtOP1MUL.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP1MUL.Location = New System.Drawing.Point(3, 15)
        Me.txtOP1MUL.MaxLength = 2
        Me.txtOP1MUL.Name = "txtOP1MUL"
        Me.txtOP1MUL.Size = New System.Drawing.Size(46, 19)
        Me.txtOP1MUL.TabIndex = 0
        Me.txtOP1MUL.Text = "2"
        Me.ToolTip.SetToolTip(Me.txtOP1MUL, "MAX:15")
        'gbOP1RS
        Me.gbOP1RS.Controls.Add(Me.txtOP1RS)
        Me.gbOP1RS.Location = New System.Drawing.Point(345, 18)
        Me.gbOP1RS.Name = "gbOP1RS"
        Me.gbOP1RS.Size = New System.Drawing.Size(52, 43)
        Me.gbOP1RS.TabIndex = 17
        Me.gbOP1RS.TabStop = False
        Me.gbOP1RS.Text = "RS"
        'txtOP1RS
        Me.txtOP1RS.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP1RS.Location = New System.Drawing.Point(3, 15)
        Me.txtOP1RS.MaxLength = 1
        Me.txtOP1RS.Name = "txtOP1RS"
        Me.txtOP1RS.Size = New System.Drawing.Size(46, 19)
        Me.txtOP1RS.TabIndex = 0
        Me.txtOP1RS.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtOP1RS, "MAX:3")
        'gbOP1TL
        Me.gbOP1TL.Controls.Add(Me.txtOP1TL)
        Me.gbOP1TL.Location = New System.Drawing.Point(290, 18)
        Me.gbOP1TL.Name = "gbOP1TL"
        Me.gbOP1TL.Size = New System.Drawing.Size(52, 43)
        Me.gbOP1TL.TabIndex = 16
        Me.gbOP1TL.TabStop = False
        Me.gbOP1TL.Text = "TL"
        Me.ToolTip.SetToolTip(Me.gbOP1TL, "TotalLevel")
        'txtOP1TL
        Me.txtOP1TL.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP1TL.Location = New System.Drawing.Point(3, 15)
        Me.txtOP1TL.MaxLength = 3
        Me.txtOP1TL.Name = "txtOP1TL"
        Me.txtOP1TL.Size = New System.Drawing.Size(46, 19)
        Me.txtOP1TL.TabIndex = 0
        Me.txtOP1TL.Text = "27"
        Me.ToolTip.SetToolTip(Me.txtOP1TL, "MAX:127")
        'gbOP1D1L
        Me.gbOP1D1L.Controls.Add(Me.txtOP1D1L)
        Me.gbOP1D1L.Location = New System.Drawing.Point(235, 18)
        Me.gbOP1D1L.Name = "gbOP1D1L"
        Me.gbOP1D1L.Size = New System.Drawing.Size(52, 43)
        Me.gbOP1D1L.TabIndex = 15
        Me.gbOP1D1L.TabStop = False
        Me.gbOP1D1L.Text = "D1L"
        Me.ToolTip.SetToolTip(Me.gbOP1D1L, "Decay1stLevel")
        'txtOP1D1L
        Me.txtOP1D1L.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP1D1L.Location = New System.Drawing.Point(3, 15)
        Me.txtOP1D1L.MaxLength = 2
        Me.txtOP1D1L.Name = "txtOP1D1L"
        Me.txtOP1D1L.Size = New System.Drawing.Size(46, 19)
        Me.txtOP1D1L.TabIndex = 0
        Me.txtOP1D1L.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtOP1D1L, "MAX:15")
        'gbOP1RR
        Me.gbOP1RR.Controls.Add(Me.txtOP1RR)
        Me.gbOP1RR.Location = New System.Drawing.Point(177, 18)
        Me.gbOP1RR.Name = "gbOP1RR"
        Me.gbOP1RR.Size = New System.Drawing.Size(52, 43)
        Me.gbOP1RR.TabIndex = 14
        Me.gbOP1RR.TabStop = False
        Me.gbOP1RR.Text = "RR"
        Me.ToolTip.SetToolTip(Me.gbOP1RR, "2ndDecayRate")
        'txtOP1RR
        Me.txtOP1RR.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP1RR.Location = New System.Drawing.Point(3, 15)
        Me.txtOP1RR.MaxLength = 2
        Me.txtOP1RR.Name = "txtOP1RR"
        Me.txtOP1RR.Size = New System.Drawing.Size(46, 19)
        Me.txtOP1RR.TabIndex = 0
        Me.txtOP1RR.Text = "15"
        Me.ToolTip.SetToolTip(Me.txtOP1RR, "MAX:15")
        'gbOP1D2R
        Me.gbOP1D2R.Controls.Add(Me.txtOP1D2R)
        Me.gbOP1D2R.Location = New System.Drawing.Point(119, 18)
        Me.gbOP1D2R.Name = "gbOP1D2R"
        Me.gbOP1D2R.Size = New System.Drawing.Size(52, 43)
        Me.gbOP1D2R.TabIndex = 13
        Me.gbOP1D2R.TabStop = False
        Me.gbOP1D2R.Text = "D2R"
        Me.ToolTip.SetToolTip(Me.gbOP1D2R, "2ndDecayRate")
        'txtOP1D2R
        Me.txtOP1D2R.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP1D2R.Location = New System.Drawing.Point(3, 15)
        Me.txtOP1D2R.MaxLength = 2
        Me.txtOP1D2R.Name = "txtOP1D2R"
        Me.txtOP1D2R.Size = New System.Drawing.Size(46, 19)
        Me.txtOP1D2R.TabIndex = 0
        Me.txtOP1D2R.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtOP1D2R, "MAX:31")
        'gbOP1D1R
        Me.gbOP1D1R.Controls.Add(Me.txtOP1D1R)
        Me.gbOP1D1R.Location = New System.Drawing.Point(61, 18)
        Me.gbOP1D1R.Name = "gbOP1D1R"
        Me.gbOP1D1R.Size = New System.Drawing.Size(52, 43)
        Me.gbOP1D1R.TabIndex = 12
        Me.gbOP1D1R.TabStop = False
        Me.gbOP1D1R.Text = "D1R"
        Me.ToolTip.SetToolTip(Me.gbOP1D1R, "1stDecayRate")
        'txtOP1D1R
        Me.txtOP1D1R.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP1D1R.Location = New System.Drawing.Point(3, 15)
        Me.txtOP1D1R.MaxLength = 2
        Me.txtOP1D1R.Name = "txtOP1D1R"
        Me.txtOP1D1R.Size = New System.Drawing.Size(46, 19)
        Me.txtOP1D1R.TabIndex = 0
        Me.txtOP1D1R.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtOP1D1R, "MAX:31")
        'gbOP1AR
        Me.gbOP1AR.Controls.Add(Me.txtOP1AR)
        Me.gbOP1AR.Location = New System.Drawing.Point(6, 18)
        Me.gbOP1AR.Name = "gbOP1AR"
        Me.gbOP1AR.Size = New System.Drawing.Size(52, 43)
        Me.gbOP1AR.TabIndex = 11
        Me.gbOP1AR.TabStop = False
        Me.gbOP1AR.Text = "AR"
        Me.ToolTip.SetToolTip(Me.gbOP1AR, "Attack Rate")
        'txtOP1AR
        Me.txtOP1AR.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP1AR.Location = New System.Drawing.Point(3, 15)
        Me.txtOP1AR.MaxLength = 2
        Me.txtOP1AR.Name = "txtOP1AR"
        Me.txtOP1AR.Size = New System.Drawing.Size(46, 19)
        Me.txtOP1AR.TabIndex = 0
        Me.txtOP1AR.Text = "31"
        Me.ToolTip.SetToolTip(Me.txtOP1AR, "MAX:31")
        'gbType
        Me.gbType.Controls.Add(Me.cbChipType)
        Me.gbType.Location = New System.Drawing.Point(1, 28)
        Me.gbType.Name = "gbType"
        Me.gbType.Size = New System.Drawing.Size(113, 42)
        Me.gbType.TabIndex = 0
        Me.gbType.TabStop = False
        Me.gbType.Text = "FM Chip Type"
        'cbChipType
        Me.cbChipType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbChipType.FormattingEnabled = True
        Me.cbChipType.Items.AddRange(New Object() {"OPNA", "OPM(4.00MHz)", "OPM(3.58MHz)", "OPL3(2OP)", "OPL3(4OP)", "OPLL", "OPL", "OPL2"})
        Me.cbChipType.Location = New System.Drawing.Point(3, 16)
        Me.cbChipType.Name = "cbChipType"
        Me.cbChipType.Size = New System.Drawing.Size(104, 20)
        Me.cbChipType.TabIndex = 0
        'gbOP2
        Me.gbOP2.Controls.Add(Me.chkOP2pSR)
        Me.gbOP2.Controls.Add(Me.gbOP2AME)
        Me.gbOP2.Controls.Add(Me.gbOP2DT2)
        Me.gbOP2.Controls.Add(Me.gbOP2DT1)
        Me.gbOP2.Controls.Add(Me.gbOP2MUL)
        Me.gbOP2.Controls.Add(Me.gbOP2RS)
        Me.gbOP2.Controls.Add(Me.gbOP2TL)
        Me.gbOP2.Controls.Add(Me.gbOP2D1L)
        Me.gbOP2.Controls.Add(Me.gbOP2RR)
        Me.gbOP2.Controls.Add(Me.gbOP2D2R)
        Me.gbOP2.Controls.Add(Me.gbOP2D1R)
        Me.gbOP2.Controls.Add(Me.gbOP2AR)
        Me.gbOP2.Location = New System.Drawing.Point(5, 208)
        Me.gbOP2.Name = "gbOP2"
        Me.gbOP2.Size = New System.Drawing.Size(693, 68)
        Me.gbOP2.TabIndex = 3
        Me.gbOP2.TabStop = False
        Me.gbOP2.Text = "OP2"
        'chkOP2pSR
        Me.chkOP2pSR.AutoSize = True
        Me.chkOP2pSR.Location = New System.Drawing.Point(626, 33)
        Me.chkOP2pSR.Name = "chkOP2pSR"
        Me.chkOP2pSR.Size = New System.Drawing.Size(63, 16)
        Me.chkOP2pSR.TabIndex = 23
        Me.chkOP2pSR.Text = "擬似SR"
        Me.ToolTip.SetToolTip(Me.chkOP2pSR, "擬似SRを使用(EGT有効前提)")
        Me.chkOP2pSR.UseVisualStyleBackColor = True
        'gbOP2AME
        Me.gbOP2AME.Controls.Add(Me.txtOP2AME)
        Me.gbOP2AME.Location = New System.Drawing.Point(571, 18)
        Me.gbOP2AME.Name = "gbOP2AME"
        Me.gbOP2AME.Size = New System.Drawing.Size(52, 43)
        Me.gbOP2AME.TabIndex = 10
        Me.gbOP2AME.TabStop = False
        Me.gbOP2AME.Text = "AME"
        Me.ToolTip.SetToolTip(Me.gbOP2AME, "AMS Enable")
        'txtOP2AME
        Me.txtOP2AME.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP2AME.Location = New System.Drawing.Point(3, 15)
        Me.txtOP2AME.MaxLength = 1
        Me.txtOP2AME.Name = "txtOP2AME"
        Me.txtOP2AME.Size = New System.Drawing.Size(46, 19)
        Me.txtOP2AME.TabIndex = 0
        Me.txtOP2AME.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtOP2AME, "MAX:1")
        'gbOP2DT2
        Me.gbOP2DT2.Controls.Add(Me.txtOP2DT2)
        Me.gbOP2DT2.Location = New System.Drawing.Point(513, 18)
        Me.gbOP2DT2.Name = "gbOP2DT2"
        Me.gbOP2DT2.Size = New System.Drawing.Size(52, 43)
        Me.gbOP2DT2.TabIndex = 9
        Me.gbOP2DT2.TabStop = False
        Me.gbOP2DT2.Text = "DT2"
        Me.ToolTip.SetToolTip(Me.gbOP2DT2, "Detune2(OPM Only)")
        'txtOP2DT2
        Me.txtOP2DT2.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP2DT2.Location = New System.Drawing.Point(3, 15)
        Me.txtOP2DT2.MaxLength = 1
        Me.txtOP2DT2.Name = "txtOP2DT2"
        Me.txtOP2DT2.Size = New System.Drawing.Size(46, 19)
        Me.txtOP2DT2.TabIndex = 0
        Me.txtOP2DT2.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtOP2DT2, "MAX:7")
        'gbOP2DT1
        Me.gbOP2DT1.Controls.Add(Me.txtOP2DT1)
        Me.gbOP2DT1.Location = New System.Drawing.Point(458, 18)
        Me.gbOP2DT1.Name = "gbOP2DT1"
        Me.gbOP2DT1.Size = New System.Drawing.Size(52, 43)
        Me.gbOP2DT1.TabIndex = 8
        Me.gbOP2DT1.TabStop = False
        Me.gbOP2DT1.Text = "DT1"
        Me.ToolTip.SetToolTip(Me.gbOP2DT1, "Detune1")
        'txtOP2DT1
        Me.txtOP2DT1.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP2DT1.Location = New System.Drawing.Point(3, 15)
        Me.txtOP2DT1.MaxLength = 1
        Me.txtOP2DT1.Name = "txtOP2DT1"
        Me.txtOP2DT1.Size = New System.Drawing.Size(46, 19)
        Me.txtOP2DT1.TabIndex = 0
        Me.txtOP2DT1.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtOP2DT1, "MAX:7")
        'gbOP2MUL
        Me.gbOP2MUL.Controls.Add(Me.txtOP2MUL)
        Me.gbOP2MUL.Location = New System.Drawing.Point(403, 18)
        Me.gbOP2MUL.Name = "gbOP2MUL"
        Me.gbOP2MUL.Size = New System.Drawing.Size(52, 43)
        Me.gbOP2MUL.TabIndex = 7
        Me.gbOP2MUL.TabStop = False
        Me.gbOP2MUL.Text = "MUL"
        'txtOP2MUL
        Me.txtOP2MUL.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP2MUL.Location = New System.Drawing.Point(3, 15)
        Me.txtOP2MUL.MaxLength = 2
        Me.txtOP2MUL.Name = "txtOP2MUL"
        Me.txtOP2MUL.Size = New System.Drawing.Size(46, 19)
        Me.txtOP2MUL.TabIndex = 0
        Me.txtOP2MUL.Text = "1"
        Me.ToolTip.SetToolTip(Me.txtOP2MUL, "MAX:15")
        'gbOP2RS
        Me.gbOP2RS.Controls.Add(Me.txtOP2RS)
        Me.gbOP2RS.Location = New System.Drawing.Point(345, 18)
        Me.gbOP2RS.Name = "gbOP2RS"
        Me.gbOP2RS.Size = New System.Drawing.Size(52, 43)
        Me.gbOP2RS.TabIndex = 6
        Me.gbOP2RS.TabStop = False
        Me.gbOP2RS.Text = "RS"
        'txtOP2RS
        Me.txtOP2RS.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP2RS.Location = New System.Drawing.Point(3, 15)
        Me.txtOP2RS.MaxLength = 1
        Me.txtOP2RS.Name = "txtOP2RS"
        Me.txtOP2RS.Size = New System.Drawing.Size(46, 19)
        Me.txtOP2RS.TabIndex = 0
        Me.txtOP2RS.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtOP2RS, "MAX:3")
        'gbOP2TL
        Me.gbOP2TL.Controls.Add(Me.txtOP2TL)
        Me.gbOP2TL.Location = New System.Drawing.Point(290, 18)
        Me.gbOP2TL.Name = "gbOP2TL"
        Me.gbOP2TL.Size = New System.Drawing.Size(52, 43)
        Me.gbOP2TL.TabIndex = 5
        Me.gbOP2TL.TabStop = False
        Me.gbOP2TL.Text = "TL"
        Me.ToolTip.SetToolTip(Me.gbOP2TL, "TotalLevel")
        'txtOP2TL
        Me.txtOP2TL.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP2TL.Location = New System.Drawing.Point(3, 15)
        Me.txtOP2TL.MaxLength = 3
        Me.txtOP2TL.Name = "txtOP2TL"
        Me.txtOP2TL.Size = New System.Drawing.Size(46, 19)
        Me.txtOP2TL.TabIndex = 0
        Me.txtOP2TL.Text = "50"
        Me.ToolTip.SetToolTip(Me.txtOP2TL, "MAX:127")
        'gbOP2D1L
        Me.gbOP2D1L.Controls.Add(Me.txtOP2D1L)
        Me.gbOP2D1L.Location = New System.Drawing.Point(235, 18)
        Me.gbOP2D1L.Name = "gbOP2D1L"
        Me.gbOP2D1L.Size = New System.Drawing.Size(52, 43)
        Me.gbOP2D1L.TabIndex = 4
        Me.gbOP2D1L.TabStop = False
        Me.gbOP2D1L.Text = "D1L"
        Me.ToolTip.SetToolTip(Me.gbOP2D1L, "Decay1stLevel")
        'txtOP2D1L
        Me.txtOP2D1L.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP2D1L.Location = New System.Drawing.Point(3, 15)
        Me.txtOP2D1L.MaxLength = 2
        Me.txtOP2D1L.Name = "txtOP2D1L"
        Me.txtOP2D1L.Size = New System.Drawing.Size(46, 19)
        Me.txtOP2D1L.TabIndex = 0
        Me.txtOP2D1L.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtOP2D1L, "MAX:15")
        'gbOP2RR
        Me.gbOP2RR.Controls.Add(Me.txtOP2RR)
        Me.gbOP2RR.Location = New System.Drawing.Point(177, 18)
        Me.gbOP2RR.Name = "gbOP2RR"
        Me.gbOP2RR.Size = New System.Drawing.Size(52, 43)
        Me.gbOP2RR.TabIndex = 3
        Me.gbOP2RR.TabStop = False
        Me.gbOP2RR.Text = "RR"
        Me.ToolTip.SetToolTip(Me.gbOP2RR, "2ndDecayRate")
        'txtOP2RR
        Me.txtOP2RR.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP2RR.Location = New System.Drawing.Point(3, 15)
        Me.txtOP2RR.MaxLength = 2
        Me.txtOP2RR.Name = "txtOP2RR"
        Me.txtOP2RR.Size = New System.Drawing.Size(46, 19)
        Me.txtOP2RR.TabIndex = 0
        Me.txtOP2RR.Text = "15"
        Me.ToolTip.SetToolTip(Me.txtOP2RR, "MAX:15")
        'gbOP2D2R
        Me.gbOP2D2R.Controls.Add(Me.txtOP2D2R)
        Me.gbOP2D2R.Location = New System.Drawing.Point(119, 18)
        Me.gbOP2D2R.Name = "gbOP2D2R"
        Me.gbOP2D2R.Size = New System.Drawing.Size(52, 43)
        Me.gbOP2D2R.TabIndex = 2
        Me.gbOP2D2R.TabStop = False
        Me.gbOP2D2R.Text = "D2R"
        Me.ToolTip.SetToolTip(Me.gbOP2D2R, "2ndDecayRate")
        'txtOP2D2R
        Me.txtOP2D2R.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP2D2R.Location = New System.Drawing.Point(3, 15)
        Me.txtOP2D2R.MaxLength = 2
        Me.txtOP2D2R.Name = "txtOP2D2R"
        Me.txtOP2D2R.Size = New System.Drawing.Size(46, 19)
        Me.txtOP2D2R.TabIndex = 0
        Me.txtOP2D2R.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtOP2D2R, "MAX:31")
        'gbOP2D1R
        Me.gbOP2D1R.Controls.Add(Me.txtOP2D1R)
        Me.gbOP2D1R.Location = New System.Drawing.Point(61, 18)
        Me.gbOP2D1R.Name = "gbOP2D1R"
        Me.gbOP2D1R.Size = New System.Drawing.Size(52, 43)
        Me.gbOP2D1R.TabIndex = 1
        Me.gbOP2D1R.TabStop = False
        Me.gbOP2D1R.Text = "D1R"
        Me.ToolTip.SetToolTip(Me.gbOP2D1R, "1stDecayRate")
        'txtOP2D1R
        Me.txtOP2D1R.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP2D1R.Location = New System.Drawing.Point(3, 15)
        Me.txtOP2D1R.MaxLength = 2
        Me.txtOP2D1R.Name = "txtOP2D1R"
        Me.txtOP2D1R.Size = New System.Drawing.Size(46, 19)
        Me.txtOP2D1R.TabIndex = 0
        Me.txtOP2D1R.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtOP2D1R, "MAX:31")
        'gbOP2AR
        Me.gbOP2AR.Controls.Add(Me.txtOP2AR)
        Me.gbOP2AR.Location = New System.Drawing.Point(6, 18)
        Me.gbOP2AR.Name = "gbOP2AR"
        Me.gbOP2AR.Size = New System.Drawing.Size(52, 43)
        Me.gbOP2AR.TabIndex = 0
        Me.gbOP2AR.TabStop = False
        Me.gbOP2AR.Text = "AR"
        Me.ToolTip.SetToolTip(Me.gbOP2AR, "Attack Rate")
        'txtOP2AR
        Me.txtOP2AR.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP2AR.Location = New System.Drawing.Point(3, 15)
        Me.txtOP2AR.MaxLength = 2
        Me.txtOP2AR.Name = "txtOP2AR"
        Me.txtOP2AR.Size = New System.Drawing.Size(46, 19)
        Me.txtOP2AR.TabIndex = 0
        Me.txtOP2AR.Text = "31"
        Me.ToolTip.SetToolTip(Me.txtOP2AR, "MAX:31")
        'gbOP3
        Me.gbOP3.Controls.Add(Me.chkOP3pSR)
        Me.gbOP3.Controls.Add(Me.gbOP3AME)
        Me.gbOP3.Controls.Add(Me.gbOP3DT2)
        Me.gbOP3.Controls.Add(Me.gbOP3DT1)
        Me.gbOP3.Controls.Add(Me.gbOP3MUL)
        Me.gbOP3.Controls.Add(Me.gbOP3RS)
        Me.gbOP3.Controls.Add(Me.gbOP3TL)
        Me.gbOP3.Controls.Add(Me.gbOP3D1L)
        Me.gbOP3.Controls.Add(Me.gbOP3RR)
        Me.gbOP3.Controls.Add(Me.gbOP3D2R)
        Me.gbOP3.Controls.Add(Me.gbOP3D1R)
        Me.gbOP3.Controls.Add(Me.gbOP3AR)
        Me.gbOP3.Location = New System.Drawing.Point(4, 281)
        Me.gbOP3.Name = "gbOP3"
        Me.gbOP3.Size = New System.Drawing.Size(693, 68)
        Me.gbOP3.TabIndex = 4
        Me.gbOP3.TabStop = False
        Me.gbOP3.Text = "OP3"
        'chkOP3pSR
        Me.chkOP3pSR.AutoSize = True
        Me.chkOP3pSR.Location = New System.Drawing.Point(626, 33)
        Me.chkOP3pSR.Name = "chkOP3pSR"
        Me.chkOP3pSR.Size = New System.Drawing.Size(63, 16)
        Me.chkOP3pSR.TabIndex = 23
        Me.chkOP3pSR.Text = "擬似SR"
        Me.ToolTip.SetToolTip(Me.chkOP3pSR, "擬似SRを使用(EGT有効前提)")
        Me.chkOP3pSR.UseVisualStyleBackColor = True
        'gbOP3AME
        Me.gbOP3AME.Controls.Add(Me.txtOP3AME)
        Me.gbOP3AME.Location = New System.Drawing.Point(571, 18)
        Me.gbOP3AME.Name = "gbOP3AME"
        Me.gbOP3AME.Size = New System.Drawing.Size(52, 43)
        Me.gbOP3AME.TabIndex = 10
        Me.gbOP3AME.TabStop = False
        Me.gbOP3AME.Text = "AME"
        Me.ToolTip.SetToolTip(Me.gbOP3AME, "AMS Enable")
        'txtOP3AME
        Me.txtOP3AME.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP3AME.Location = New System.Drawing.Point(3, 15)
        Me.txtOP3AME.MaxLength = 1
        Me.txtOP3AME.Name = "txtOP3AME"
        Me.txtOP3AME.Size = New System.Drawing.Size(46, 19)
        Me.txtOP3AME.TabIndex = 0
        Me.txtOP3AME.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtOP3AME, "MAX:1")
        'gbOP3DT2
        Me.gbOP3DT2.Controls.Add(Me.txtOP3DT2)
        Me.gbOP3DT2.Location = New System.Drawing.Point(513, 18)
        Me.gbOP3DT2.Name = "gbOP3DT2"
        Me.gbOP3DT2.Size = New System.Drawing.Size(52, 43)
        Me.gbOP3DT2.TabIndex = 9
        Me.gbOP3DT2.TabStop = False
        Me.gbOP3DT2.Text = "DT2"
        Me.ToolTip.SetToolTip(Me.gbOP3DT2, "Detune2(OPM Only)")
        'txtOP3DT2
        Me.txtOP3DT2.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP3DT2.Location = New System.Drawing.Point(3, 15)
        Me.txtOP3DT2.MaxLength = 1
        Me.txtOP3DT2.Name = "txtOP3DT2"
        Me.txtOP3DT2.Size = New System.Drawing.Size(46, 19)
        Me.txtOP3DT2.TabIndex = 0
        Me.txtOP3DT2.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtOP3DT2, "MAX:7")
        'gbOP3DT1
        Me.gbOP3DT1.Controls.Add(Me.txtOP3DT1)
        Me.gbOP3DT1.Location = New System.Drawing.Point(458, 18)
        Me.gbOP3DT1.Name = "gbOP3DT1"
        Me.gbOP3DT1.Size = New System.Drawing.Size(52, 43)
        Me.gbOP3DT1.TabIndex = 8
        Me.gbOP3DT1.TabStop = False
        Me.gbOP3DT1.Text = "DT1"
        Me.ToolTip.SetToolTip(Me.gbOP3DT1, "Detune1")
        'txtOP3DT1
        Me.txtOP3DT1.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP3DT1.Location = New System.Drawing.Point(3, 15)
        Me.txtOP3DT1.MaxLength = 1
        Me.txtOP3DT1.Name = "txtOP3DT1"
        Me.txtOP3DT1.Size = New System.Drawing.Size(46, 19)
        Me.txtOP3DT1.TabIndex = 0
        Me.txtOP3DT1.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtOP3DT1, "MAX:7")
        'gbOP3MUL
        Me.gbOP3MUL.Controls.Add(Me.txtOP3MUL)
        Me.gbOP3MUL.Location = New System.Drawing.Point(403, 18)
        Me.gbOP3MUL.Name = "gbOP3MUL"
        Me.gbOP3MUL.Size = New System.Drawing.Size(52, 43)
        Me.gbOP3MUL.TabIndex = 7
        Me.gbOP3MUL.TabStop = False
        Me.gbOP3MUL.Text = "MUL"
        'txtOP3MUL
        Me.txtOP3MUL.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP3MUL.Location = New System.Drawing.Point(3, 15)
        Me.txtOP3MUL.MaxLength = 2
        Me.txtOP3MUL.Name = "txtOP3MUL"
        Me.txtOP3MUL.Size = New System.Drawing.Size(46, 19)
        Me.txtOP3MUL.TabIndex = 0
        Me.txtOP3MUL.Text = "2"
        Me.ToolTip.SetToolTip(Me.txtOP3MUL, "MAX:15")
        'gbOP3RS
        Me.gbOP3RS.Controls.Add(Me.txtOP3RS)
        Me.gbOP3RS.Location = New System.Drawing.Point(345, 18)
        Me.gbOP3RS.Name = "gbOP3RS"
        Me.gbOP3RS.Size = New System.Drawing.Size(52, 43)
        Me.gbOP3RS.TabIndex = 6
        Me.gbOP3RS.TabStop = False
        Me.gbOP3RS.Text = "RS"
        'txtOP3RS
        Me.txtOP3RS.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP3RS.Location = New System.Drawing.Point(3, 15)
        Me.txtOP3RS.MaxLength = 1
        Me.txtOP3RS.Name = "txtOP3RS"
        Me.txtOP3RS.Size = New System.Drawing.Size(46, 19)
        Me.txtOP3RS.TabIndex = 0
        Me.txtOP3RS.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtOP3RS, "MAX:3")
        'gbOP3TL
        Me.gbOP3TL.Controls.Add(Me.txtOP3TL)
        Me.gbOP3TL.Location = New System.Drawing.Point(290, 18)
        Me.gbOP3TL.Name = "gbOP3TL"
        Me.gbOP3TL.Size = New System.Drawing.Size(52, 43)
        Me.gbOP3TL.TabIndex = 5
        Me.gbOP3TL.TabStop = False
        Me.gbOP3TL.Text = "TL"
        Me.ToolTip.SetToolTip(Me.gbOP3TL, "TotalLevel")
        'txtOP3TL
        Me.txtOP3TL.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP3TL.Location = New System.Drawing.Point(3, 15)
        Me.txtOP3TL.MaxLength = 3
        Me.txtOP3TL.Name = "txtOP3TL"
        Me.txtOP3TL.Size = New System.Drawing.Size(46, 19)
        Me.txtOP3TL.TabIndex = 0
        Me.txtOP3TL.Text = "40"
        Me.ToolTip.SetToolTip(Me.txtOP3TL, "MAX:127")
        'gbOP3D1L
        Me.gbOP3D1L.Controls.Add(Me.txtOP3D1L)
        Me.gbOP3D1L.Location = New System.Drawing.Point(235, 18)
        Me.gbOP3D1L.Name = "gbOP3D1L"
        Me.gbOP3D1L.Size = New System.Drawing.Size(52, 43)
        Me.gbOP3D1L.TabIndex = 4
        Me.gbOP3D1L.TabStop = False
        Me.gbOP3D1L.Text = "D1L"
        Me.ToolTip.SetToolTip(Me.gbOP3D1L, "Decay1stLevel")
        'txtOP3D1L
        Me.txtOP3D1L.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP3D1L.Location = New System.Drawing.Point(3, 15)
        Me.txtOP3D1L.MaxLength = 2
        Me.txtOP3D1L.Name = "txtOP3D1L"
        Me.txtOP3D1L.Size = New System.Drawing.Size(46, 19)
        Me.txtOP3D1L.TabIndex = 0
        Me.txtOP3D1L.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtOP3D1L, "MAX:15")
        'gbOP3RR
        Me.gbOP3RR.Controls.Add(Me.txtOP3RR)
        Me.gbOP3RR.Location = New System.Drawing.Point(177, 18)
        Me.gbOP3RR.Name = "gbOP3RR"
        Me.gbOP3RR.Size = New System.Drawing.Size(52, 43)
        Me.gbOP3RR.TabIndex = 3
        Me.gbOP3RR.TabStop = False
        Me.gbOP3RR.Text = "RR"
        Me.ToolTip.SetToolTip(Me.gbOP3RR, "2ndDecayRate")
        'txtOP3RR
        Me.txtOP3RR.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP3RR.Location = New System.Drawing.Point(3, 15)
        Me.txtOP3RR.MaxLength = 2
        Me.txtOP3RR.Name = "txtOP3RR"
        Me.txtOP3RR.Size = New System.Drawing.Size(46, 19)
        Me.txtOP3RR.TabIndex = 0
        Me.txtOP3RR.Text = "15"
        Me.ToolTip.SetToolTip(Me.txtOP3RR, "MAX:15")
        'gbOP3D2R
        Me.gbOP3D2R.Controls.Add(Me.txtOP3D2R)
        Me.gbOP3D2R.Location = New System.Drawing.Point(119, 18)
        Me.gbOP3D2R.Name = "gbOP3D2R"
        Me.gbOP3D2R.Size = New System.Drawing.Size(52, 43)
        Me.gbOP3D2R.TabIndex = 2
        Me.gbOP3D2R.TabStop = False
        Me.gbOP3D2R.Text = "D2R"
        Me.ToolTip.SetToolTip(Me.gbOP3D2R, "2ndDecayRate")
        'txtOP3D2R
        Me.txtOP3D2R.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP3D2R.Location = New System.Drawing.Point(3, 15)
        Me.txtOP3D2R.MaxLength = 2
        Me.txtOP3D2R.Name = "txtOP3D2R"
        Me.txtOP3D2R.Size = New System.Drawing.Size(46, 19)
        Me.txtOP3D2R.TabIndex = 0
        Me.txtOP3D2R.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtOP3D2R, "MAX:31")
        'gbOP3D1R
        Me.gbOP3D1R.Controls.Add(Me.txtOP3D1R)
        Me.gbOP3D1R.Location = New System.Drawing.Point(61, 18)
        Me.gbOP3D1R.Name = "gbOP3D1R"
        Me.gbOP3D1R.Size = New System.Drawing.Size(52, 43)
        Me.gbOP3D1R.TabIndex = 1
        Me.gbOP3D1R.TabStop = False
        Me.gbOP3D1R.Text = "D1R"
        Me.ToolTip.SetToolTip(Me.gbOP3D1R, "1stDecayRate")
        'txtOP3D1R
        Me.txtOP3D1R.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP3D1R.Location = New System.Drawing.Point(3, 15)
        Me.txtOP3D1R.MaxLength = 2
        Me.txtOP3D1R.Name = "txtOP3D1R"
        Me.txtOP3D1R.Size = New System.Drawing.Size(46, 19)
        Me.txtOP3D1R.TabIndex = 0
        Me.txtOP3D1R.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtOP3D1R, "MAX:31")
        'gbOP3AR
        Me.gbOP3AR.Controls.Add(Me.txtOP3AR)
        Me.gbOP3AR.Location = New System.Drawing.Point(6, 18)
        Me.gbOP3AR.Name = "gbOP3AR"
        Me.gbOP3AR.Size = New System.Drawing.Size(52, 43)
        Me.gbOP3AR.TabIndex = 0
        Me.gbOP3AR.TabStop = False
        Me.gbOP3AR.Text = "AR"
        Me.ToolTip.SetToolTip(Me.gbOP3AR, "Attack Rate")
        'txtOP3AR
        Me.txtOP3AR.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP3AR.Location = New System.Drawing.Point(3, 15)
        Me.txtOP3AR.MaxLength = 2
        Me.txtOP3AR.Name = "txtOP3AR"
        Me.txtOP3AR.Size = New System.Drawing.Size(46, 19)
        Me.txtOP3AR.TabIndex = 0
        Me.txtOP3AR.Text = "31"
        Me.ToolTip.SetToolTip(Me.txtOP3AR, "MAX:31")
        'gbOP4
        Me.gbOP4.Controls.Add(Me.chkOP4pSR)
        Me.gbOP4.Controls.Add(Me.gbOP4AME)
        Me.gbOP4.Controls.Add(Me.gbOP4DT2)
        Me.gbOP4.Controls.Add(Me.gbOP4DT1)
        Me.gbOP4.Controls.Add(Me.gbOP4MUL)
        Me.gbOP4.Controls.Add(Me.gbOP4RS)
        Me.gbOP4.Controls.Add(Me.gbOP4TL)
        Me.gbOP4.Controls.Add(Me.gbOP4D1L)
        Me.gbOP4.Controls.Add(Me.gbOP4RR)
        Me.gbOP4.Controls.Add(Me.gbOP4D2R)
        Me.gbOP4.Controls.Add(Me.gbOP4D1R)
        Me.gbOP4.Controls.Add(Me.gbOP4AR)
        Me.gbOP4.Location = New System.Drawing.Point(4, 346)
        Me.gbOP4.Name = "gbOP4"
        Me.gbOP4.Size = New System.Drawing.Size(693, 68)
        Me.gbOP4.TabIndex = 5
        Me.gbOP4.TabStop = False
        Me.gbOP4.Text = "OP4"
        'chkOP4pSR
        Me.chkOP4pSR.AutoSize = True
        Me.chkOP4pSR.Location = New System.Drawing.Point(626, 33)
        Me.chkOP4pSR.Name = "chkOP4pSR"
        Me.chkOP4pSR.Size = New System.Drawing.Size(63, 16)
        Me.chkOP4pSR.TabIndex = 23
        Me.chkOP4pSR.Text = "擬似SR"
        Me.ToolTip.SetToolTip(Me.chkOP4pSR, "擬似SRを使用(EGT有効前提)")
        Me.chkOP4pSR.UseVisualStyleBackColor = True
        'gbOP4AME
        Me.gbOP4AME.Controls.Add(Me.txtOP4AME)
        Me.gbOP4AME.Location = New System.Drawing.Point(571, 18)
        Me.gbOP4AME.Name = "gbOP4AME"
        Me.gbOP4AME.Size = New System.Drawing.Size(52, 43)
        Me.gbOP4AME.TabIndex = 10
        Me.gbOP4AME.TabStop = False
        Me.gbOP4AME.Text = "AME"
        Me.ToolTip.SetToolTip(Me.gbOP4AME, "AMS Enable")
        'txtOP4AME
        Me.txtOP4AME.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP4AME.Location = New System.Drawing.Point(3, 15)
        Me.txtOP4AME.MaxLength = 1
        Me.txtOP4AME.Name = "txtOP4AME"
        Me.txtOP4AME.Size = New System.Drawing.Size(46, 19)
        Me.txtOP4AME.TabIndex = 0
        Me.txtOP4AME.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtOP4AME, "MAX:1")
        'gbOP4DT2
        Me.gbOP4DT2.Controls.Add(Me.txtOP4DT2)
        Me.gbOP4DT2.Location = New System.Drawing.Point(513, 18)
        Me.gbOP4DT2.Name = "gbOP4DT2"
        Me.gbOP4DT2.Size = New System.Drawing.Size(52, 43)
        Me.gbOP4DT2.TabIndex = 9
        Me.gbOP4DT2.TabStop = False
        Me.gbOP4DT2.Text = "DT2"
        Me.ToolTip.SetToolTip(Me.gbOP4DT2, "Detune2(OPM Only)")
        'txtOP4DT2
        Me.txtOP4DT2.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP4DT2.Location = New System.Drawing.Point(3, 15)
        Me.txtOP4DT2.MaxLength = 1
        Me.txtOP4DT2.Name = "txtOP4DT2"
        Me.txtOP4DT2.Size = New System.Drawing.Size(46, 19)
        Me.txtOP4DT2.TabIndex = 0
        Me.txtOP4DT2.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtOP4DT2, "MAX:7")
        'gbOP4DT1
        Me.gbOP4DT1.Controls.Add(Me.txtOP4DT1)
        Me.gbOP4DT1.Location = New System.Drawing.Point(458, 18)
        Me.gbOP4DT1.Name = "gbOP4DT1"
        Me.gbOP4DT1.Size = New System.Drawing.Size(52, 43)
        Me.gbOP4DT1.TabIndex = 8
        Me.gbOP4DT1.TabStop = False
        Me.gbOP4DT1.Text = "DT1"
        Me.ToolTip.SetToolTip(Me.gbOP4DT1, "Detune1")
        'txtOP4DT1
        Me.txtOP4DT1.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP4DT1.Location = New System.Drawing.Point(3, 15)
        Me.txtOP4DT1.MaxLength = 1
        Me.txtOP4DT1.Name = "txtOP4DT1"
        Me.txtOP4DT1.Size = New System.Drawing.Size(46, 19)
        Me.txtOP4DT1.TabIndex = 0
        Me.txtOP4DT1.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtOP4DT1, "MAX:7")
        'gbOP4MUL
        Me.gbOP4MUL.Controls.Add(Me.txtOP4MUL)
        Me.gbOP4MUL.Location = New System.Drawing.Point(403, 18)
        Me.gbOP4MUL.Name = "gbOP4MUL"
        Me.gbOP4MUL.Size = New System.Drawing.Size(52, 43)
        Me.gbOP4MUL.TabIndex = 7
        Me.gbOP4MUL.TabStop = False
        Me.gbOP4MUL.Text = "MUL"
        'txtOP4MUL
        Me.txtOP4MUL.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP4MUL.Location = New System.Drawing.Point(3, 15)
        Me.txtOP4MUL.MaxLength = 2
        Me.txtOP4MUL.Name = "txtOP4MUL"
        Me.txtOP4MUL.Size = New System.Drawing.Size(46, 19)
        Me.txtOP4MUL.TabIndex = 0
        Me.txtOP4MUL.Text = "1"
        Me.ToolTip.SetToolTip(Me.txtOP4MUL, "MAX:15")
        'gbOP4RS
        Me.gbOP4RS.Controls.Add(Me.txtOP4RS)
        Me.gbOP4RS.Location = New System.Drawing.Point(345, 18)
        Me.gbOP4RS.Name = "gbOP4RS"
        Me.gbOP4RS.Size = New System.Drawing.Size(52, 43)
        Me.gbOP4RS.TabIndex = 6
        Me.gbOP4RS.TabStop = False
        Me.gbOP4RS.Text = "RS"
        'txtOP4RS
        Me.txtOP4RS.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP4RS.Location = New System.Drawing.Point(3, 15)
        Me.txtOP4RS.MaxLength = 1
        Me.txtOP4RS.Name = "txtOP4RS"
        Me.txtOP4RS.Size = New System.Drawing.Size(46, 19)
        Me.txtOP4RS.TabIndex = 0
        Me.txtOP4RS.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtOP4RS, "MAX:3")
        'gbOP4TL
        Me.gbOP4TL.Controls.Add(Me.txtOP4TL)
        Me.gbOP4TL.Location = New System.Drawing.Point(290, 18)
        Me.gbOP4TL.Name = "gbOP4TL"
        Me.gbOP4TL.Size = New System.Drawing.Size(52, 43)
        Me.gbOP4TL.TabIndex = 5
        Me.gbOP4TL.TabStop = False
        Me.gbOP4TL.Text = "TL"
        Me.ToolTip.SetToolTip(Me.gbOP4TL, "TotalLevel")
        'txtOP4TL
        Me.txtOP4TL.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP4TL.Location = New System.Drawing.Point(3, 15)
        Me.txtOP4TL.MaxLength = 3
        Me.txtOP4TL.Name = "txtOP4TL"
        Me.txtOP4TL.Size = New System.Drawing.Size(46, 19)
        Me.txtOP4TL.TabIndex = 0
        Me.txtOP4TL.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtOP4TL, "MAX:127")
        'gbOP4D1L
        Me.gbOP4D1L.Controls.Add(Me.txtOP4D1L)
        Me.gbOP4D1L.Location = New System.Drawing.Point(235, 18)
        Me.gbOP4D1L.Name = "gbOP4D1L"
        Me.gbOP4D1L.Size = New System.Drawing.Size(52, 43)
        Me.gbOP4D1L.TabIndex = 4
        Me.gbOP4D1L.TabStop = False
        Me.gbOP4D1L.Text = "D1L"
        Me.ToolTip.SetToolTip(Me.gbOP4D1L, "Decay1stLevel")
        'txtOP4D1L
        Me.txtOP4D1L.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP4D1L.Location = New System.Drawing.Point(3, 15)
        Me.txtOP4D1L.MaxLength = 2
        Me.txtOP4D1L.Name = "txtOP4D1L"
        Me.txtOP4D1L.Size = New System.Drawing.Size(46, 19)
        Me.txtOP4D1L.TabIndex = 0
        Me.txtOP4D1L.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtOP4D1L, "MAX:15")
        'gbOP4RR
        Me.gbOP4RR.Controls.Add(Me.txtOP4RR)
        Me.gbOP4RR.Location = New System.Drawing.Point(177, 18)
        Me.gbOP4RR.Name = "gbOP4RR"
        Me.gbOP4RR.Size = New System.Drawing.Size(52, 43)
        Me.gbOP4RR.TabIndex = 3
        Me.gbOP4RR.TabStop = False
        Me.gbOP4RR.Text = "RR"
        Me.ToolTip.SetToolTip(Me.gbOP4RR, "2ndDecayRate")
        'txtOP4RR
        Me.txtOP4RR.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP4RR.Location = New System.Drawing.Point(3, 15)
        Me.txtOP4RR.MaxLength = 2
        Me.txtOP4RR.Name = "txtOP4RR"
        Me.txtOP4RR.Size = New System.Drawing.Size(46, 19)
        Me.txtOP4RR.TabIndex = 0
        Me.txtOP4RR.Text = "15"
        Me.ToolTip.SetToolTip(Me.txtOP4RR, "MAX:15")
        'gbOP4D2R
        Me.gbOP4D2R.Controls.Add(Me.txtOP4D2R)
        Me.gbOP4D2R.Location = New System.Drawing.Point(119, 18)
        Me.gbOP4D2R.Name = "gbOP4D2R"
        Me.gbOP4D2R.Size = New System.Drawing.Size(52, 43)
        Me.gbOP4D2R.TabIndex = 2
        Me.gbOP4D2R.TabStop = False
        Me.gbOP4D2R.Text = "D2R"
        Me.ToolTip.SetToolTip(Me.gbOP4D2R, "2ndDecayRate")
        'txtOP4D2R
        Me.txtOP4D2R.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP4D2R.Location = New System.Drawing.Point(3, 15)
        Me.txtOP4D2R.MaxLength = 2
        Me.txtOP4D2R.Name = "txtOP4D2R"
        Me.txtOP4D2R.Size = New System.Drawing.Size(46, 19)
        Me.txtOP4D2R.TabIndex = 0
        Me.txtOP4D2R.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtOP4D2R, "MAX:31")
        'gbOP4D1R
        Me.gbOP4D1R.Controls.Add(Me.txtOP4D1R)
        Me.gbOP4D1R.Location = New System.Drawing.Point(61, 18)
        Me.gbOP4D1R.Name = "gbOP4D1R"
        Me.gbOP4D1R.Size = New System.Drawing.Size(52, 43)
        Me.gbOP4D1R.TabIndex = 1
        Me.gbOP4D1R.TabStop = False
        Me.gbOP4D1R.Text = "D1R"
        Me.ToolTip.SetToolTip(Me.gbOP4D1R, "1stDecayRate")
        'txtOP4D1R
        Me.txtOP4D1R.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP4D1R.Location = New System.Drawing.Point(3, 15)
        Me.txtOP4D1R.MaxLength = 2
        Me.txtOP4D1R.Name = "txtOP4D1R"
        Me.txtOP4D1R.Size = New System.Drawing.Size(46, 19)
        Me.txtOP4D1R.TabIndex = 0
        Me.txtOP4D1R.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtOP4D1R, "MAX:31")
        'gbOP4AR
        Me.gbOP4AR.Controls.Add(Me.txtOP4AR)
        Me.gbOP4AR.Location = New System.Drawing.Point(6, 18)
        Me.gbOP4AR.Name = "gbOP4AR"
        Me.gbOP4AR.Size = New System.Drawing.Size(52, 43)
        Me.gbOP4AR.TabIndex = 0
        Me.gbOP4AR.TabStop = False
        Me.gbOP4AR.Text = "AR"
        Me.ToolTip.SetToolTip(Me.gbOP4AR, "Attack Rate")
        'txtOP4AR
        Me.txtOP4AR.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOP4AR.Location = New System.Drawing.Point(3, 15)
        Me.txtOP4AR.MaxLength = 2
        Me.txtOP4AR.Name = "txtOP4AR"
        Me.txtOP4AR.Size = New System.Drawing.Size(46, 19)
        Me.txtOP4AR.TabIndex = 0
        Me.txtOP4AR.Text = "31"
        Me.ToolTip.SetToolTip(Me.txtOP4AR, "MAX:31")
        'gbFile
        Me.gbFile.Controls.Add(Me.btnLoad)
        Me.gbFile.Controls.Add(Me.btnSaveAs)
        Me.gbFile.Location = New System.Drawing.Point(700, 236)
        Me.gbFile.Name = "gbFile"
        Me.gbFile.Size = New System.Drawing.Size(94, 100)
        Me.gbFile.TabIndex = 6
        Me.gbFile.TabStop = False
        Me.gbFile.Text = "ファイル操作"
        Me.gbFile.Visible = False
        'btnLoad
        Me.btnLoad.Location = New System.Drawing.Point(8, 18)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(78, 34)
        Me.btnLoad.TabIndex = 0
        Me.btnLoad.Text = "開く(&O)"
        Me.btnLoad.UseVisualStyleBackColor = True
        'btnSaveAs
        Me.btnSaveAs.Location = New System.Drawing.Point(8, 58)
        Me.btnSaveAs.Name = "btnSaveAs"
        Me.btnSaveAs.Size = New System.Drawing.Size(78, 34)
        Me.btnSaveAs.TabIndex = 1
        Me.btnSaveAs.Text = "名前を付けて保存(&A)"
        Me.btnSaveAs.UseVisualStyleBackColor = True
        'btnSetToneFMChip
        Me.btnSetToneFMChip.Location = New System.Drawing.Point(704, 352)
        Me.btnSetToneFMChip.Name = "btnSetToneFMChip"
        Me.btnSetToneFMChip.Size = New System.Drawing.Size(94, 62)
        Me.btnSetToneFMChip.TabIndex = 7
        Me.btnSetToneFMChip.Text = "音色を設定(&S)"
        Me.btnSetToneFMChip.UseVisualStyleBackColor = True
        'OpenFileDialog
        Me.OpenFileDialog.FileName = "OpenFileDialog1"
        'gbCommon
        Me.gbCommon.Controls.Add(Me.gbAlgorithm)
        Me.gbCommon.Controls.Add(Me.gbAMD)
        Me.gbCommon.Controls.Add(Me.gbPMD)
        Me.gbCommon.Controls.Add(Me.gbSPD)
        Me.gbCommon.Controls.Add(Me.gbSYC)
        Me.gbCommon.Controls.Add(Me.gbWF)
        Me.gbCommon.Controls.Add(Me.gbOM)
        Me.gbCommon.Controls.Add(Me.gbPAN)
        Me.gbCommon.Controls.Add(Me.gbAMS)
        Me.gbCommon.Controls.Add(Me.gbPMS)
        Me.gbCommon.Controls.Add(Me.gbFB)
        Me.gbCommon.Controls.Add(Me.gbCON)
        Me.gbCommon.Location = New System.Drawing.Point(1, 70)
        Me.gbCommon.Name = "gbCommon"
        Me.gbCommon.Size = New System.Drawing.Size(693, 68)
        Me.gbCommon.TabIndex = 1
        Me.gbCommon.TabStop = False
        Me.ToolTip.SetToolTip(Me.gbCommon, "【未使用】")
        'gbAlgorithm
        Me.gbAlgorithm.Controls.Add(Me.pnlConIcon)
        Me.gbAlgorithm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbAlgorithm.Location = New System.Drawing.Point(7, 10)
        Me.gbAlgorithm.Name = "gbAlgorithm"
        Me.gbAlgorithm.Size = New System.Drawing.Size(55, 56)
        Me.gbAlgorithm.TabIndex = 19
        Me.gbAlgorithm.TabStop = False
        Me.gbAlgorithm.Text = "AL"
        'pnlConIcon
        Me.pnlConIcon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlConIcon.Controls.Add(Me.pctOPM7)
        Me.pnlConIcon.Controls.Add(Me.pctOPM6)
        Me.pnlConIcon.Controls.Add(Me.pctOPM1)
        Me.pnlConIcon.Controls.Add(Me.pctOPM2)
        Me.pnlConIcon.Controls.Add(Me.pctOPM3)
        Me.pnlConIcon.Controls.Add(Me.pctOPL3_3)
        Me.pnlConIcon.Controls.Add(Me.pctOPL3_2)
        Me.pnlConIcon.Controls.Add(Me.pctOPL3_1)
        Me.pnlConIcon.Controls.Add(Me.pctOPL3_0)
        Me.pnlConIcon.Controls.Add(Me.pctOPL1)
        Me.pnlConIcon.Controls.Add(Me.pctOPL0)
        Me.pnlConIcon.Controls.Add(Me.pctOPM0)
        Me.pnlConIcon.Controls.Add(Me.pctOPM5)
        Me.pnlConIcon.Controls.Add(Me.pctOPM4)
        Me.pnlConIcon.Location = New System.Drawing.Point(8, 16)
        Me.pnlConIcon.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlConIcon.Name = "pnlConIcon"
        Me.pnlConIcon.Size = New System.Drawing.Size(40, 45)
        Me.pnlConIcon.TabIndex = 18
        'pctOPM7
        Me.pctOPM7.Image = CType(resources.GetObject("pctOPM7.Image"), System.Drawing.Image)
        Me.pctOPM7.Location = New System.Drawing.Point(96, 32)
        Me.pctOPM7.Name = "pctOPM7"
        Me.pctOPM7.Size = New System.Drawing.Size(32, 32)
        Me.pctOPM7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pctOPM7.TabIndex = 7
        Me.pctOPM7.TabStop = False
        'pctOPM6
        Me.pctOPM6.Image = CType(resources.GetObject("pctOPM6.Image"), System.Drawing.Image)
        Me.pctOPM6.Location = New System.Drawing.Point(64, 32)
        Me.pctOPM6.Name = "pctOPM6"
        Me.pctOPM6.Size = New System.Drawing.Size(32, 32)
        Me.pctOPM6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pctOPM6.TabIndex = 6
        Me.pctOPM6.TabStop = False
        'pctOPM1
        Me.pctOPM1.Image = CType(resources.GetObject("pctOPM1.Image"), System.Drawing.Image)
        Me.pctOPM1.Location = New System.Drawing.Point(32, 0)
        Me.pctOPM1.Name = "pctOPM1"
        Me.pctOPM1.Size = New System.Drawing.Size(32, 32)
        Me.pctOPM1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pctOPM1.TabIndex = 1
        Me.pctOPM1.TabStop = False
        'pctOPM2
        Me.pctOPM2.Image = CType(resources.GetObject("pctOPM2.Image"), System.Drawing.Image)
        Me.pctOPM2.Location = New System.Drawing.Point(64, 0)
        Me.pctOPM2.Name = "pctOPM2"
        Me.pctOPM2.Size = New System.Drawing.Size(32, 32)
        Me.pctOPM2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pctOPM2.TabIndex = 2
        Me.pctOPM2.TabStop = False
        'pctOPM3
        Me.pctOPM3.Image = CType(resources.GetObject("pctOPM3.Image"), System.Drawing.Image)
        Me.pctOPM3.Location = New System.Drawing.Point(96, 0)
        Me.pctOPM3.Name = "pctOPM3"
        Me.pctOPM3.Size = New System.Drawing.Size(32, 32)
        Me.pctOPM3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pctOPM3.TabIndex = 3
        Me.pctOPM3.TabStop = False
        'pctOPL3_3
        Me.pctOPL3_3.Image = My.Resources.Resources.OPL3_3
        Me.pctOPL3_3.Location = New System.Drawing.Point(712, 32)
        Me.pctOPL3_3.Name = "pctOPL3_3"
        Me.pctOPL3_3.Size = New System.Drawing.Size(32, 32)
        Me.pctOPL3_3.TabIndex = 13
        Me.pctOPL3_3.TabStop = False
        'pctOPL3_2
        Me.pctOPL3_2.Image = My.Resources.Resources.OPL3_2
        Me.pctOPL3_2.Location = New System.Drawing.Point(680, 32)
        Me.pctOPL3_2.Name = "pctOPL3_2"
        Me.pctOPL3_2.Size = New System.Drawing.Size(32, 32)
        Me.pctOPL3_2.TabIndex = 12
        Me.pctOPL3_2.TabStop = False
        'pctOPL3_1
        Me.pctOPL3_1.Image = My.Resources.Resources.OPL3_1
        Me.pctOPL3_1.Location = New System.Drawing.Point(648, 32)
        Me.pctOPL3_1.Name = "pctOPL3_1"
        Me.pctOPL3_1.Size = New System.Drawing.Size(32, 32)
        Me.pctOPL3_1.TabIndex = 11
        Me.pctOPL3_1.TabStop = False
        'pctOPL3_0
        Me.pctOPL3_0.Image = My.Resources.Resources.OPL3_0
        Me.pctOPL3_0.Location = New System.Drawing.Point(616, 32)
        Me.pctOPL3_0.Name = "pctOPL3_0"
        Me.pctOPL3_0.Size = New System.Drawing.Size(32, 32)
        Me.pctOPL3_0.TabIndex = 10
        Me.pctOPL3_0.TabStop = False
        'pctOPL1
        Me.pctOPL1.Image = My.Resources.Resources.OPL1
        Me.pctOPL1.Location = New System.Drawing.Point(648, 0)
        Me.pctOPL1.Name = "pctOPL1"
        Me.pctOPL1.Size = New System.Drawing.Size(32, 32)
        Me.pctOPL1.TabIndex = 9
        Me.pctOPL1.TabStop = False
        'pctOPL0
        Me.pctOPL0.Image = My.Resources.Resources.OPL0
        Me.pctOPL0.Location = New System.Drawing.Point(616, 0)
        Me.pctOPL0.Name = "pctOPL0"
        Me.pctOPL0.Size = New System.Drawing.Size(32, 32)
        Me.pctOPL0.TabIndex = 8
        Me.pctOPL0.TabStop = False
        'pctOPM0
        Me.pctOPM0.Image = CType(resources.GetObject("pctOPM0.Image"), System.Drawing.Image)
        Me.pctOPM0.Location = New System.Drawing.Point(5, 3)
        Me.pctOPM0.Name = "pctOPM0"
        Me.pctOPM0.Size = New System.Drawing.Size(32, 32)
        Me.pctOPM0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pctOPM0.TabIndex = 0
        Me.pctOPM0.TabStop = False
        'pctOPM5
        Me.pctOPM5.Image = CType(resources.GetObject("pctOPM5.Image"), System.Drawing.Image)
        Me.pctOPM5.Location = New System.Drawing.Point(32, 32)
        Me.pctOPM5.Name = "pctOPM5"
        Me.pctOPM5.Size = New System.Drawing.Size(32, 32)
        Me.pctOPM5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pctOPM5.TabIndex = 5
        Me.pctOPM5.TabStop = False
        'pctOPM4
        Me.pctOPM4.Image = CType(resources.GetObject("pctOPM4.Image"), System.Drawing.Image)
        Me.pctOPM4.Location = New System.Drawing.Point(0, 32)
        Me.pctOPM4.Name = "pctOPM4"
        Me.pctOPM4.Size = New System.Drawing.Size(32, 32)
        Me.pctOPM4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pctOPM4.TabIndex = 4
        Me.pctOPM4.TabStop = False
        'gbAMD
        Me.gbAMD.Controls.Add(Me.txtAMD)
        Me.gbAMD.Location = New System.Drawing.Point(455, 13)
        Me.gbAMD.Name = "gbAMD"
        Me.gbAMD.Size = New System.Drawing.Size(52, 43)
        Me.gbAMD.TabIndex = 15
        Me.gbAMD.TabStop = False
        Me.gbAMD.Text = "AMD"
        Me.ToolTip.SetToolTip(Me.gbAMD, "【未使用】AmplitudeModulationDepth")
        'txtAMD
        Me.txtAMD.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtAMD.Location = New System.Drawing.Point(3, 15)
        Me.txtAMD.MaxLength = 3
        Me.txtAMD.Name = "txtAMD"
        Me.txtAMD.Size = New System.Drawing.Size(46, 19)
        Me.txtAMD.TabIndex = 7
        Me.txtAMD.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtAMD, "MAX:127")
        'gbPMD
        Me.gbPMD.Controls.Add(Me.txtPMD)
        Me.gbPMD.Location = New System.Drawing.Point(399, 13)
        Me.gbPMD.Name = "gbPMD"
        Me.gbPMD.Size = New System.Drawing.Size(52, 43)
        Me.gbPMD.TabIndex = 14
        Me.gbPMD.TabStop = False
        Me.gbPMD.Text = "PMD"
        Me.ToolTip.SetToolTip(Me.gbPMD, "【未使用】PhaseModulationDepth")
        'txtPMD
        Me.txtPMD.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtPMD.Location = New System.Drawing.Point(3, 15)
        Me.txtPMD.MaxLength = 3
        Me.txtPMD.Name = "txtPMD"
        Me.txtPMD.Size = New System.Drawing.Size(46, 19)
        Me.txtPMD.TabIndex = 6
        Me.txtPMD.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtPMD, "MAX:127")
        'gbSPD
        Me.gbSPD.Controls.Add(Me.txtSPD)
        Me.gbSPD.Location = New System.Drawing.Point(343, 13)
        Me.gbSPD.Name = "gbSPD"
        Me.gbSPD.Size = New System.Drawing.Size(52, 43)
        Me.gbSPD.TabIndex = 13
        Me.gbSPD.TabStop = False
        Me.gbSPD.Text = "SPD"
        Me.ToolTip.SetToolTip(Me.gbSPD, "【未使用】Speed")
        'txtSPD
        Me.txtSPD.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtSPD.Location = New System.Drawing.Point(3, 15)
        Me.txtSPD.MaxLength = 3
        Me.txtSPD.Name = "txtSPD"
        Me.txtSPD.Size = New System.Drawing.Size(46, 19)
        Me.txtSPD.TabIndex = 5
        Me.txtSPD.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtSPD, "MAX:255")
        'gbSYC
        Me.gbSYC.Controls.Add(Me.txtSYC)
        Me.gbSYC.Location = New System.Drawing.Point(285, 13)
        Me.gbSYC.Name = "gbSYC"
        Me.gbSYC.Size = New System.Drawing.Size(52, 43)
        Me.gbSYC.TabIndex = 12
        Me.gbSYC.TabStop = False
        Me.gbSYC.Text = "SYC"
        Me.ToolTip.SetToolTip(Me.gbSYC, "【未使用】Sync")
        'txtSYC
        Me.txtSYC.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtSYC.Location = New System.Drawing.Point(3, 15)
        Me.txtSYC.MaxLength = 2
        Me.txtSYC.Name = "txtSYC"
        Me.txtSYC.Size = New System.Drawing.Size(46, 19)
        Me.txtSYC.TabIndex = 4
        Me.txtSYC.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtSYC, "MAX:1")
        'gbWF
        Me.gbWF.Controls.Add(Me.txtWF)
        Me.gbWF.Location = New System.Drawing.Point(229, 13)
        Me.gbWF.Name = "gbWF"
        Me.gbWF.Size = New System.Drawing.Size(52, 43)
        Me.gbWF.TabIndex = 11
        Me.gbWF.TabStop = False
        Me.gbWF.Text = "WF"
        Me.ToolTip.SetToolTip(Me.gbWF, "【未使用】WaveForm")
        'txtWF
        Me.txtWF.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtWF.Location = New System.Drawing.Point(3, 15)
        Me.txtWF.MaxLength = 2
        Me.txtWF.Name = "txtWF"
        Me.txtWF.Size = New System.Drawing.Size(46, 19)
        Me.txtWF.TabIndex = 3
        Me.txtWF.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtWF, "MAX:3")
        'gbOM
        Me.gbOM.Controls.Add(Me.txtOM)
        Me.gbOM.Location = New System.Drawing.Point(173, 13)
        Me.gbOM.Name = "gbOM"
        Me.gbOM.Size = New System.Drawing.Size(52, 43)
        Me.gbOM.TabIndex = 10
        Me.gbOM.TabStop = False
        Me.gbOM.Text = "OM"
        Me.ToolTip.SetToolTip(Me.gbOM, "【未使用】OperatorMask")
        'txtOM
        Me.txtOM.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtOM.Location = New System.Drawing.Point(3, 15)
        Me.txtOM.MaxLength = 2
        Me.txtOM.Name = "txtOM"
        Me.txtOM.Size = New System.Drawing.Size(46, 19)
        Me.txtOM.TabIndex = 2
        Me.txtOM.Text = "15"
        Me.ToolTip.SetToolTip(Me.txtOM, "MAX:15")
        'gbPAN
        Me.gbPAN.Controls.Add(Me.txtPAN)
        Me.gbPAN.Location = New System.Drawing.Point(621, 13)
        Me.gbPAN.Name = "gbPAN"
        Me.gbPAN.Size = New System.Drawing.Size(52, 43)
        Me.gbPAN.TabIndex = 18
        Me.gbPAN.TabStop = False
        Me.gbPAN.Text = "PAN"
        Me.ToolTip.SetToolTip(Me.gbPAN, "【未使用】PAN")
        'txtPAN
        Me.txtPAN.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtPAN.Location = New System.Drawing.Point(3, 15)
        Me.txtPAN.MaxLength = 1
        Me.txtPAN.Name = "txtPAN"
        Me.txtPAN.Size = New System.Drawing.Size(46, 19)
        Me.txtPAN.TabIndex = 10
        Me.txtPAN.Text = "3"
        Me.ToolTip.SetToolTip(Me.txtPAN, "MAX:3")
        'gbAMS
        Me.gbAMS.Controls.Add(Me.txtAMS)
        Me.gbAMS.Location = New System.Drawing.Point(565, 13)
        Me.gbAMS.Name = "gbAMS"
        Me.gbAMS.Size = New System.Drawing.Size(52, 43)
        Me.gbAMS.TabIndex = 17
        Me.gbAMS.TabStop = False
        Me.gbAMS.Text = "AMS"
        Me.ToolTip.SetToolTip(Me.gbAMS, "【未使用】AmplitudeModulationSensitivity")
        'txtAMS
        Me.txtAMS.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtAMS.Location = New System.Drawing.Point(3, 15)
        Me.txtAMS.MaxLength = 1
        Me.txtAMS.Name = "txtAMS"
        Me.txtAMS.Size = New System.Drawing.Size(46, 19)
        Me.txtAMS.TabIndex = 9
        Me.txtAMS.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtAMS, "MAX:7")
        'gbPMS
        Me.gbPMS.Controls.Add(Me.txtPMS)
        Me.gbPMS.Location = New System.Drawing.Point(509, 13)
        Me.gbPMS.Name = "gbPMS"
        Me.gbPMS.Size = New System.Drawing.Size(52, 43)
        Me.gbPMS.TabIndex = 16
        Me.gbPMS.TabStop = False
        Me.gbPMS.Text = "PMS"
        Me.ToolTip.SetToolTip(Me.gbPMS, "【未使用】PhaseModulationSensitivity")
        'txtPMS
        Me.txtPMS.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtPMS.Location = New System.Drawing.Point(3, 15)
        Me.txtPMS.MaxLength = 1
        Me.txtPMS.Name = "txtPMS"
        Me.txtPMS.Size = New System.Drawing.Size(46, 19)
        Me.txtPMS.TabIndex = 8
        Me.txtPMS.Text = "0"
        Me.ToolTip.SetToolTip(Me.txtPMS, "MAX:7")
        'gbFB
        Me.gbFB.Controls.Add(Me.txtFB)
        Me.gbFB.Location = New System.Drawing.Point(117, 13)
        Me.gbFB.Name = "gbFB"
        Me.gbFB.Size = New System.Drawing.Size(52, 43)
        Me.gbFB.TabIndex = 8
        Me.gbFB.TabStop = False
        Me.gbFB.Text = "FB"
        Me.ToolTip.SetToolTip(Me.gbFB, "Self-FeedBack")
        'txtFB
        Me.txtFB.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtFB.Location = New System.Drawing.Point(3, 15)
        Me.txtFB.MaxLength = 1
        Me.txtFB.Name = "txtFB"
        Me.txtFB.Size = New System.Drawing.Size(46, 19)
        Me.txtFB.TabIndex = 1
        Me.txtFB.Text = "7"
        Me.ToolTip.SetToolTip(Me.txtFB, "MAX:7")
        'gbCON
        Me.gbCON.Controls.Add(Me.txtCON)
        Me.gbCON.Location = New System.Drawing.Point(61, 13)
        Me.gbCON.Name = "gbCON"
        Me.gbCON.Size = New System.Drawing.Size(52, 43)
        Me.gbCON.TabIndex = 7
        Me.gbCON.TabStop = False
        Me.gbCON.Text = "CON"
        Me.ToolTip.SetToolTip(Me.gbCON, "Connection(Algorithm)")
        'txtCON
        Me.txtCON.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtCON.Location = New System.Drawing.Point(3, 15)
        Me.txtCON.MaxLength = 1
        Me.txtCON.Name = "txtCON"
        Me.txtCON.Size = New System.Drawing.Size(46, 19)
        Me.txtCON.TabIndex = 0
        Me.txtCON.Text = "1"
        Me.ToolTip.SetToolTip(Me.txtCON, "MAX:7")
        'gbKeyboard
        Me.gbKeyboard.Controls.Add(Me.btnKey23)
        Me.gbKeyboard.Controls.Add(Me.btnKey21)
        Me.gbKeyboard.Controls.Add(Me.btnKey19)
        Me.gbKeyboard.Controls.Add(Me.btnKey11)
        Me.gbKeyboard.Controls.Add(Me.btnKey35)
        Me.gbKeyboard.Controls.Add(Me.btnKey33)
        Me.gbKeyboard.Controls.Add(Me.btnKey31)
        Me.gbKeyboard.Controls.Add(Me.btnKey28)
        Me.gbKeyboard.Controls.Add(Me.btnKey26)
        Me.gbKeyboard.Controls.Add(Me.btnKey16)
        Me.gbKeyboard.Controls.Add(Me.btnKey14)
        Me.gbKeyboard.Controls.Add(Me.btnKey9)
        Me.gbKeyboard.Controls.Add(Me.btnKey7)
        Me.gbKeyboard.Controls.Add(Me.btnKey4)
        Me.gbKeyboard.Controls.Add(Me.btnKey2)
        Me.gbKeyboard.Controls.Add(Me.btnKey36)
        Me.gbKeyboard.Controls.Add(Me.btnKey34)
        Me.gbKeyboard.Controls.Add(Me.btnKey32)
        Me.gbKeyboard.Controls.Add(Me.btnKey30)
        Me.gbKeyboard.Controls.Add(Me.btnKey29)
        Me.gbKeyboard.Controls.Add(Me.btnKey27)
        Me.gbKeyboard.Controls.Add(Me.btnKey25)
        Me.gbKeyboard.Controls.Add(Me.btnKey24)
        Me.gbKeyboard.Controls.Add(Me.btnKey22)
        Me.gbKeyboard.Controls.Add(Me.btnKey20)
        Me.gbKeyboard.Controls.Add(Me.btnKey18)
        Me.gbKeyboard.Controls.Add(Me.btnKey17)
        Me.gbKeyboard.Controls.Add(Me.btnKey15)
        Me.gbKeyboard.Controls.Add(Me.btnKey13)
        Me.gbKeyboard.Controls.Add(Me.btnKey12)
        Me.gbKeyboard.Controls.Add(Me.btnKey10)
        Me.gbKeyboard.Controls.Add(Me.btnKey8)
        Me.gbKeyboard.Controls.Add(Me.btnKey6)
        Me.gbKeyboard.Controls.Add(Me.btnKey5)
        Me.gbKeyboard.Controls.Add(Me.btnKey3)
        Me.gbKeyboard.Controls.Add(Me.btnKey1)
        Me.gbKeyboard.Location = New System.Drawing.Point(24, 416)
        Me.gbKeyboard.Name = "gbKeyboard"
        Me.gbKeyboard.Size = New System.Drawing.Size(725, 175)
        Me.gbKeyboard.TabIndex = 8
        Me.gbKeyboard.TabStop = False
        'btnKey23
        Me.btnKey23.BackColor = System.Drawing.Color.Black
        Me.btnKey23.Location = New System.Drawing.Point(439, 18)
        Me.btnKey23.Name = "btnKey23"
        Me.btnKey23.Size = New System.Drawing.Size(31, 84)
        Me.btnKey23.TabIndex = 64
        Me.btnKey23.Text = "Button13"
        Me.btnKey23.UseVisualStyleBackColor = False
        'btnKey21
        Me.btnKey21.BackColor = System.Drawing.Color.Black
        Me.btnKey21.Location = New System.Drawing.Point(399, 18)
        Me.btnKey21.Name = "btnKey21"
        Me.btnKey21.Size = New System.Drawing.Size(31, 84)
        Me.btnKey21.TabIndex = 63
        Me.btnKey21.Text = "Button12"
        Me.btnKey21.UseVisualStyleBackColor = False
        'btnKey19
        Me.btnKey19.BackColor = System.Drawing.Color.Black
        Me.btnKey19.Location = New System.Drawing.Point(359, 18)
        Me.btnKey19.Name = "btnKey19"
        Me.btnKey19.Size = New System.Drawing.Size(31, 84)
        Me.btnKey19.TabIndex = 62
        Me.btnKey19.Text = "Button11"
        Me.btnKey19.UseVisualStyleBackColor = False
        'btnKey11
        Me.btnKey11.BackColor = System.Drawing.Color.Black
        Me.btnKey11.Location = New System.Drawing.Point(199, 18)
        Me.btnKey11.Name = "btnKey11"
        Me.btnKey11.Size = New System.Drawing.Size(31, 84)
        Me.btnKey11.TabIndex = 52
        Me.btnKey11.Text = "Button13"
        Me.btnKey11.UseVisualStyleBackColor = False
        'btnKey35
        Me.btnKey35.BackColor = System.Drawing.Color.Black
        Me.btnKey35.Location = New System.Drawing.Point(671, 18)
        Me.btnKey35.Name = "btnKey35"
        Me.btnKey35.Size = New System.Drawing.Size(31, 84)
        Me.btnKey35.TabIndex = 76
        Me.btnKey35.Text = "Button13"
        Me.btnKey35.UseVisualStyleBackColor = False
        'btnKey33
        Me.btnKey33.BackColor = System.Drawing.Color.Black
        Me.btnKey33.Location = New System.Drawing.Point(639, 18)
        Me.btnKey33.Name = "btnKey33"
        Me.btnKey33.Size = New System.Drawing.Size(31, 84)
        Me.btnKey33.TabIndex = 75
        Me.btnKey33.Text = "Button12"
        Me.btnKey33.UseVisualStyleBackColor = False
        'btnKey31
        Me.btnKey31.BackColor = System.Drawing.Color.Black
        Me.btnKey31.Location = New System.Drawing.Point(602, 18)
        Me.btnKey31.Name = "btnKey31"
        Me.btnKey31.Size = New System.Drawing.Size(31, 84)
        Me.btnKey31.TabIndex = 74
        Me.btnKey31.Text = "Button11"
        Me.btnKey31.UseVisualStyleBackColor = False
        'btnKey28
        Me.btnKey28.BackColor = System.Drawing.Color.Black
        Me.btnKey28.Location = New System.Drawing.Point(538, 18)
        Me.btnKey28.Name = "btnKey28"
        Me.btnKey28.Size = New System.Drawing.Size(31, 84)
        Me.btnKey28.TabIndex = 73
        Me.btnKey28.Text = "Button10"
        Me.btnKey28.UseVisualStyleBackColor = False
        'btnKey26
        Me.btnKey26.BackColor = System.Drawing.Color.Black
        Me.btnKey26.Location = New System.Drawing.Point(501, 18)
        Me.btnKey26.Name = "btnKey26"
        Me.btnKey26.Size = New System.Drawing.Size(31, 84)
        Me.btnKey26.TabIndex = 72
        Me.btnKey26.Text = "Button9"
        Me.btnKey26.UseVisualStyleBackColor = False
        'btnKey16
        Me.btnKey16.BackColor = System.Drawing.Color.Black
        Me.btnKey16.Location = New System.Drawing.Point(303, 18)
        Me.btnKey16.Name = "btnKey16"
        Me.btnKey16.Size = New System.Drawing.Size(31, 84)
        Me.btnKey16.TabIndex = 61
        Me.btnKey16.Text = "Button10"
        Me.btnKey16.UseVisualStyleBackColor = False
        'btnKey14
        Me.btnKey14.BackColor = System.Drawing.Color.Black
        Me.btnKey14.Location = New System.Drawing.Point(263, 18)
        Me.btnKey14.Name = "btnKey14"
        Me.btnKey14.Size = New System.Drawing.Size(31, 84)
        Me.btnKey14.TabIndex = 60
        Me.btnKey14.Text = "Button9"
        Me.btnKey14.UseVisualStyleBackColor = False
        'btnKey9
        Me.btnKey9.BackColor = System.Drawing.Color.Black
        Me.btnKey9.Location = New System.Drawing.Point(164, 18)
        Me.btnKey9.Name = "btnKey9"
        Me.btnKey9.Size = New System.Drawing.Size(31, 84)
        Me.btnKey9.TabIndex = 51
        Me.btnKey9.Text = "Button12"
        Me.btnKey9.UseVisualStyleBackColor = False
        'btnKey7
        Me.btnKey7.BackColor = System.Drawing.Color.Black
        Me.btnKey7.Location = New System.Drawing.Point(127, 18)
        Me.btnKey7.Name = "btnKey7"
        Me.btnKey7.Size = New System.Drawing.Size(31, 84)
        Me.btnKey7.TabIndex = 50
        Me.btnKey7.Text = "Button11"
        Me.btnKey7.UseVisualStyleBackColor = False
        'btnKey4
        Me.btnKey4.BackColor = System.Drawing.Color.Black
        Me.btnKey4.Location = New System.Drawing.Point(63, 18)
        Me.btnKey4.Name = "btnKey4"
        Me.btnKey4.Size = New System.Drawing.Size(31, 84)
        Me.btnKey4.TabIndex = 49
        Me.btnKey4.Text = "Button10"
        Me.btnKey4.UseVisualStyleBackColor = False
        'btnKey2
        Me.btnKey2.BackColor = System.Drawing.Color.Black
        Me.btnKey2.Location = New System.Drawing.Point(23, 18)
        Me.btnKey2.Name = "btnKey2"
        Me.btnKey2.Size = New System.Drawing.Size(31, 84)
        Me.btnKey2.TabIndex = 48
        Me.btnKey2.Text = "Button9"
        Me.btnKey2.UseVisualStyleBackColor = False
        'btnKey36
        Me.btnKey36.Location = New System.Drawing.Point(686, 18)
        Me.btnKey36.Name = "btnKey36"
        Me.btnKey36.Size = New System.Drawing.Size(34, 147)
        Me.btnKey36.TabIndex = 71
        Me.btnKey36.Text = "Button7"
        Me.btnKey36.UseVisualStyleBackColor = True
        'btnKey34
        Me.btnKey34.Location = New System.Drawing.Point(652, 18)
        Me.btnKey34.Name = "btnKey34"
        Me.btnKey34.Size = New System.Drawing.Size(34, 147)
        Me.btnKey34.TabIndex = 70
        Me.btnKey34.Text = "Button6"
        Me.btnKey34.UseVisualStyleBackColor = True
        'btnKey32
        Me.btnKey32.Location = New System.Drawing.Point(618, 18)
        Me.btnKey32.Name = "btnKey32"
        Me.btnKey32.Size = New System.Drawing.Size(34, 147)
        Me.btnKey32.TabIndex = 69
        Me.btnKey32.Text = "Button5"
        Me.btnKey32.UseVisualStyleBackColor = True
        'btnKey30
        Me.btnKey30.Location = New System.Drawing.Point(584, 18)
        Me.btnKey30.Name = "btnKey30"
        Me.btnKey30.Size = New System.Drawing.Size(34, 147)
        Me.btnKey30.TabIndex = 68
        Me.btnKey30.Text = "Button4"
        Me.btnKey30.UseVisualStyleBackColor = True
        'btnKey29
        Me.btnKey29.Location = New System.Drawing.Point(550, 18)
        Me.btnKey29.Name = "btnKey29"
        Me.btnKey29.Size = New System.Drawing.Size(34, 147)
        Me.btnKey29.TabIndex = 67
        Me.btnKey29.Text = "Button3"
        Me.btnKey29.UseVisualStyleBackColor = True
        'btnKey27
        Me.btnKey27.Location = New System.Drawing.Point(516, 18)
        Me.btnKey27.Name = "btnKey27"
        Me.btnKey27.Size = New System.Drawing.Size(34, 147)
        Me.btnKey27.TabIndex = 66
        Me.btnKey27.Text = "Button2"
        Me.btnKey27.UseVisualStyleBackColor = True
        'btnKey25
        Me.btnKey25.Location = New System.Drawing.Point(482, 18)
        Me.btnKey25.Name = "btnKey25"
        Me.btnKey25.Size = New System.Drawing.Size(34, 147)
        Me.btnKey25.TabIndex = 65
        Me.btnKey25.Text = "Button37"
        Me.btnKey25.UseVisualStyleBackColor = True
        'btnKey24
        Me.btnKey24.Location = New System.Drawing.Point(448, 18)
        Me.btnKey24.Name = "btnKey24"
        Me.btnKey24.Size = New System.Drawing.Size(34, 147)
        Me.btnKey24.TabIndex = 59
        Me.btnKey24.Text = "Button7"
        Me.btnKey24.UseVisualStyleBackColor = True
        'btnKey22
        Me.btnKey22.Location = New System.Drawing.Point(414, 18)
        Me.btnKey22.Name = "btnKey22"
        Me.btnKey22.Size = New System.Drawing.Size(34, 147)
        Me.btnKey22.TabIndex = 58
        Me.btnKey22.Text = "Button6"
        Me.btnKey22.UseVisualStyleBackColor = True
        'btnKey20
        Me.btnKey20.Location = New System.Drawing.Point(380, 18)
        Me.btnKey20.Name = "btnKey20"
        Me.btnKey20.Size = New System.Drawing.Size(34, 147)
        Me.btnKey20.TabIndex = 57
        Me.btnKey20.Text = "Button5"
        Me.btnKey20.UseVisualStyleBackColor = True
        'btnKey18
        Me.btnKey18.Location = New System.Drawing.Point(346, 18)
        Me.btnKey18.Name = "btnKey18"
        Me.btnKey18.Size = New System.Drawing.Size(34, 147)
        Me.btnKey18.TabIndex = 56
        Me.btnKey18.Text = "Button4"
        Me.btnKey18.UseVisualStyleBackColor = True
        'btnKey17
        Me.btnKey17.Location = New System.Drawing.Point(312, 18)
        Me.btnKey17.Name = "btnKey17"
        Me.btnKey17.Size = New System.Drawing.Size(34, 147)
        Me.btnKey17.TabIndex = 55
        Me.btnKey17.Text = "Button3"
        Me.btnKey17.UseVisualStyleBackColor = True
        'btnKey15
        Me.btnKey15.Location = New System.Drawing.Point(278, 18)
        Me.btnKey15.Name = "btnKey15"
        Me.btnKey15.Size = New System.Drawing.Size(34, 147)
        Me.btnKey15.TabIndex = 54
        Me.btnKey15.Text = "Button2"
        Me.btnKey15.UseVisualStyleBackColor = True
        'btnKey13
        Me.btnKey13.Location = New System.Drawing.Point(244, 18)
        Me.btnKey13.Name = "btnKey13"
        Me.btnKey13.Size = New System.Drawing.Size(34, 147)
        Me.btnKey13.TabIndex = 53
        Me.btnKey13.Text = "Button26"
        Me.btnKey13.UseVisualStyleBackColor = True
        'btnKey12
        Me.btnKey12.Location = New System.Drawing.Point(210, 18)
        Me.btnKey12.Name = "btnKey12"
        Me.btnKey12.Size = New System.Drawing.Size(34, 147)
        Me.btnKey12.TabIndex = 47
        Me.btnKey12.Text = "Button7"
        Me.btnKey12.UseVisualStyleBackColor = True
        'btnKey10
        Me.btnKey10.Location = New System.Drawing.Point(176, 18)
        Me.btnKey10.Name = "btnKey10"
        Me.btnKey10.Size = New System.Drawing.Size(34, 147)
        Me.btnKey10.TabIndex = 46
        Me.btnKey10.Text = "Button6"
        Me.btnKey10.UseVisualStyleBackColor = True
        'btnKey8
        Me.btnKey8.Location = New System.Drawing.Point(142, 18)
        Me.btnKey8.Name = "btnKey8"
        Me.btnKey8.Size = New System.Drawing.Size(34, 147)
        Me.btnKey8.TabIndex = 45
        Me.btnKey8.Text = "Button5"
        Me.btnKey8.UseVisualStyleBackColor = True
        'btnKey6
        Me.btnKey6.Location = New System.Drawing.Point(108, 18)
        Me.btnKey6.Name = "btnKey6"
        Me.btnKey6.Size = New System.Drawing.Size(34, 147)
        Me.btnKey6.TabIndex = 44
        Me.btnKey6.Text = "Button4"
        Me.btnKey6.UseVisualStyleBackColor = True
        'btnKey5
        Me.btnKey5.Location = New System.Drawing.Point(74, 18)
        Me.btnKey5.Name = "btnKey5"
        Me.btnKey5.Size = New System.Drawing.Size(34, 147)
        Me.btnKey5.TabIndex = 43
        Me.btnKey5.Text = "Button3"
        Me.btnKey5.UseVisualStyleBackColor = True
        'btnKey3
        Me.btnKey3.Location = New System.Drawing.Point(40, 18)
        Me.btnKey3.Name = "btnKey3"
        Me.btnKey3.Size = New System.Drawing.Size(34, 147)
        Me.btnKey3.TabIndex = 42
        Me.btnKey3.Text = "Button2"
        Me.btnKey3.UseVisualStyleBackColor = True
        'btnKey1
        Me.btnKey1.Location = New System.Drawing.Point(6, 18)
        Me.btnKey1.Name = "btnKey1"
        Me.btnKey1.Size = New System.Drawing.Size(34, 147)
        Me.btnKey1.TabIndex = 41
        Me.btnKey1.Text = "Button1"
        Me.btnKey1.UseVisualStyleBackColor = True
        'MenuStrip
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルToolStripMenuItem, Me.編集ToolStripMenuItem, Me.ヘルプHToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(829, 24)
        Me.MenuStrip.TabIndex = 16
        Me.MenuStrip.Text = "MenuStrip1"
        'ファイルToolStripMenuItem
        Me.ファイルToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.開くOToolStripMenuItem, Me.名前を付けて保存AToolStripMenuItem, Me.ToolStripMenuItem1, Me.終了XToolStripMenuItem})
        Me.ファイルToolStripMenuItem.Name = "ファイルToolStripMenuItem"
        Me.ファイルToolStripMenuItem.Size = New System.Drawing.Size(70, 20)
        Me.ファイルToolStripMenuItem.Text = "ファイル(&F)"
        '開くOToolStripMenuItem
        Me.開くOToolStripMenuItem.Name = "開くOToolStripMenuItem"
        Me.開くOToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.開くOToolStripMenuItem.Text = "開く(&O)..."
        '名前を付けて保存AToolStripMenuItem
        Me.名前を付けて保存AToolStripMenuItem.Name = "名前を付けて保存AToolStripMenuItem"
        Me.名前を付けて保存AToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.名前を付けて保存AToolStripMenuItem.Text = "名前を付けて保存(&A)..."
        'ToolStripMenuItem1
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(189, 6)
        '終了XToolStripMenuItem
        Me.終了XToolStripMenuItem.Name = "終了XToolStripMenuItem"
        Me.終了XToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.終了XToolStripMenuItem.Text = "終了(&X)"
        '編集ToolStripMenuItem
        Me.編集ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.コピーCToolStripMenuItem, Me.貼り付けPToolStripMenuItem})
        Me.編集ToolStripMenuItem.Name = "編集ToolStripMenuItem"
        Me.編集ToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.編集ToolStripMenuItem.Text = "編集(&E)"
        'コピーCToolStripMenuItem
        Me.コピーCToolStripMenuItem.Name = "コピーCToolStripMenuItem"
        Me.コピーCToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.コピーCToolStripMenuItem.Text = "コピー(&C)"
        '貼り付けPToolStripMenuItem
        Me.貼り付けPToolStripMenuItem.Name = "貼り付けPToolStripMenuItem"
        Me.貼り付けPToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.貼り付けPToolStripMenuItem.Text = "貼り付け(&P)"
        'ヘルプHToolStripMenuItem
        Me.ヘルプHToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToneEditor仮についてToolStripMenuItem})
        Me.ヘルプHToolStripMenuItem.Name = "ヘルプHToolStripMenuItem"
        Me.ヘルプHToolStripMenuItem.Size = New System.Drawing.Size(67, 20)
        Me.ヘルプHToolStripMenuItem.Text = "ヘルプ(&H)"
        'ToneEditor仮についてToolStripMenuItem
        Me.ToneEditor仮についてToolStripMenuItem.Name = "ToneEditor仮についてToolStripMenuItem"
        Me.ToneEditor仮についてToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.ToneEditor仮についてToolStripMenuItem.Text = "ToneEditor(仮)のバージョン情報(&A)"
        'btnLoadADPCM
        Me.btnLoadADPCM.Enabled = False
        Me.btnLoadADPCM.Location = New System.Drawing.Point(704, 184)
        Me.btnLoadADPCM.Name = "btnLoadADPCM"
        Me.btnLoadADPCM.Size = New System.Drawing.Size(96, 24)
        Me.btnLoadADPCM.TabIndex = 19
        Me.btnLoadADPCM.Text = "ADPCMロード(&L)"
        Me.btnLoadADPCM.UseVisualStyleBackColor = True
        Me.btnLoadADPCM.Visible = False
        'gbChannel
        Me.gbChannel.Controls.Add(Me.txtChannel)
        Me.gbChannel.Location = New System.Drawing.Point(118, 29)
        Me.gbChannel.Name = "gbChannel"
        Me.gbChannel.Size = New System.Drawing.Size(64, 40)
        Me.gbChannel.TabIndex = 1
        Me.gbChannel.TabStop = False
        Me.gbChannel.Text = "Channel"
        'txtChannel
        Me.txtChannel.Location = New System.Drawing.Point(8, 16)
        Me.txtChannel.Name = "txtChannel"
        Me.txtChannel.Size = New System.Drawing.Size(48, 19)
        Me.txtChannel.TabIndex = 1
        Me.txtChannel.Text = "0"
        'btnADPCMPlay
        Me.btnADPCMPlay.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.btnADPCMPlay.Enabled = False
        Me.btnADPCMPlay.Location = New System.Drawing.Point(704, 208)
        Me.btnADPCMPlay.Name = "btnADPCMPlay"
        Me.btnADPCMPlay.Size = New System.Drawing.Size(96, 23)
        Me.btnADPCMPlay.TabIndex = 21
        Me.btnADPCMPlay.Text = "ADPCM再生(&P)"
        Me.btnADPCMPlay.UseVisualStyleBackColor = True
        Me.btnADPCMPlay.Visible = False
        'TE
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(829, 594)
        Me.Controls.Add(Me.gbType)
        Me.Controls.Add(Me.btnADPCMPlay)
        Me.Controls.Add(Me.gbChannel)
        Me.Controls.Add(Me.btnLoadADPCM)
        Me.Controls.Add(Me.gbKeyboard)
        Me.Controls.Add(Me.gbCommon)
        Me.Controls.Add(Me.btnSetToneFMChip)
        Me.Controls.Add(Me.gbFile)
        Me.Controls.Add(Me.gbOP4)
        Me.Controls.Add(Me.gbOP3)
        Me.Controls.Add(Me.gbOP2)
        Me.Controls.Add(Me.gbOP1)
        Me.Controls.Add(Me.MenuStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "TE"
        Me.Text = "ToneEditor"
        Me.gbOP1.ResumeLayout(False)
        Me.gbOP1.PerformLayout()
        Me.gbOP1AME.ResumeLayout(False)
        Me.gbOP1AME.PerformLayout()
        Me.gbOP1DT2.ResumeLayout(False)
        Me.gbOP1DT2.PerformLayout()
        Me.gbOP1DT1.ResumeLayout(False)
        Me.gbOP1DT1.PerformLayout()
        Me.gbOP1MUL.ResumeLayout(False)
        Me.gbOP1MUL.PerformLayout()
        Me.gbOP1RS.ResumeLayout(False)
        Me.gbOP1RS.PerformLayout()
        Me.gbOP1TL.ResumeLayout(False)
        Me.gbOP1TL.PerformLayout()
        Me.gbOP1D1L.ResumeLayout(False)
        Me.gbOP1D1L.PerformLayout()
        Me.gbOP1RR.ResumeLayout(False)
        Me.gbOP1RR.PerformLayout()
        Me.gbOP1D2R.ResumeLayout(False)
        Me.gbOP1D2R.PerformLayout()
        Me.gbOP1D1R.ResumeLayout(False)
        Me.gbOP1D1R.PerformLayout()
        Me.gbOP1AR.ResumeLayout(False)
        Me.gbOP1AR.PerformLayout()
        Me.gbType.ResumeLayout(False)
        Me.gbOP2.ResumeLayout(False)
        Me.gbOP2.PerformLayout()
        Me.gbOP2AME.ResumeLayout(False)
        Me.gbOP2AME.PerformLayout()
        Me.gbOP2DT2.ResumeLayout(False)
        Me.gbOP2DT2.PerformLayout()
        Me.gbOP2DT1.ResumeLayout(False)
        Me.gbOP2DT1.PerformLayout()
        Me.gbOP2MUL.ResumeLayout(False)
        Me.gbOP2MUL.PerformLayout()
        Me.gbOP2RS.ResumeLayout(False)
        Me.gbOP2RS.PerformLayout()
        Me.gbOP2TL.ResumeLayout(False)
        Me.gbOP2TL.PerformLayout()
        Me.gbOP2D1L.ResumeLayout(False)
        Me.gbOP2D1L.PerformLayout()
        Me.gbOP2RR.ResumeLayout(False)
        Me.gbOP2RR.PerformLayout()
        Me.gbOP2D2R.ResumeLayout(False)
        Me.gbOP2D2R.PerformLayout()
        Me.gbOP2D1R.ResumeLayout(False)
        Me.gbOP2D1R.PerformLayout()
        Me.gbOP2AR.ResumeLayout(False)
        Me.gbOP2AR.PerformLayout()
        Me.gbOP3.ResumeLayout(False)
        Me.gbOP3.PerformLayout()
        Me.gbOP3AME.ResumeLayout(False)
        Me.gbOP3AME.PerformLayout()
        Me.gbOP3DT2.ResumeLayout(False)
        Me.gbOP3DT2.PerformLayout()
        Me.gbOP3DT1.ResumeLayout(False)
        Me.gbOP3DT1.PerformLayout()
        Me.gbOP3MUL.ResumeLayout(False)
        Me.gbOP3MUL.PerformLayout()
        Me.gbOP3RS.ResumeLayout(False)
        Me.gbOP3RS.PerformLayout()
        Me.gbOP3TL.ResumeLayout(False)
        Me.gbOP3TL.PerformLayout()
        Me.gbOP3D1L.ResumeLayout(False)
        Me.gbOP3D1L.PerformLayout()
        Me.gbOP3RR.ResumeLayout(False)
        Me.gbOP3RR.PerformLayout()
        Me.gbOP3D2R.ResumeLayout(False)
        Me.gbOP3D2R.PerformLayout()
        Me.gbOP3D1R.ResumeLayout(False)
        Me.gbOP3D1R.PerformLayout()
        Me.gbOP3AR.ResumeLayout(False)
        Me.gbOP3AR.PerformLayout()
        Me.gbOP4.ResumeLayout(False)
        Me.gbOP4.PerformLayout()
        Me.gbOP4AME.ResumeLayout(False)
        Me.gbOP4AME.PerformLayout()
        Me.gbOP4DT2.ResumeLayout(False)
        Me.gbOP4DT2.PerformLayout()
        Me.gbOP4DT1.ResumeLayout(False)
        Me.gbOP4DT1.PerformLayout()
        Me.gbOP4MUL.ResumeLayout(False)
        Me.gbOP4MUL.PerformLayout()
        Me.gbOP4RS.ResumeLayout(False)
        Me.gbOP4RS.PerformLayout()
        Me.gbOP4TL.ResumeLayout(False)
        Me.gbOP4TL.PerformLayout()
        Me.gbOP4D1L.ResumeLayout(False)
        Me.gbOP4D1L.PerformLayout()
        Me.gbOP4RR.ResumeLayout(False)
        Me.gbOP4RR.PerformLayout()
        Me.gbOP4D2R.ResumeLayout(False)
        Me.gbOP4D2R.PerformLayout()
        Me.gbOP4D1R.ResumeLayout(False)
        Me.gbOP4D1R.PerformLayout()
        Me.gbOP4AR.ResumeLayout(False)
        Me.gbOP4AR.PerformLayout()
        Me.gbFile.ResumeLayout(False)
        Me.gbCommon.ResumeLayout(False)
        Me.gbAlgorithm.ResumeLayout(False)
        Me.pnlConIcon.ResumeLayout(False)
        Me.pnlConIcon.PerformLayout()
        CType(Me.pctOPM7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctOPM6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctOPM1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctOPM2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctOPM3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctOPL3_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctOPL3_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctOPL3_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctOPL3_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctOPL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctOPL0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctOPM0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctOPM5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctOPM4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbAMD.ResumeLayout(False)
        Me.gbAMD.PerformLayout()
        Me.gbPMD.ResumeLayout(False)
        Me.gbPMD.PerformLayout()
        Me.gbSPD.ResumeLayout(False)
        Me.gbSPD.PerformLayout()
        Me.gbSYC.ResumeLayout(False)
        Me.gbSYC.PerformLayout()
        Me.gbWF.ResumeLayout(False)
        Me.gbWF.PerformLayout()
        Me.gbOM.ResumeLayout(False)
        Me.gbOM.PerformLayout()
        Me.gbPAN.ResumeLayout(False)
        Me.gbPAN.PerformLayout()
        Me.gbAMS.ResumeLayout(False)
        Me.gbAMS.PerformLayout()
        Me.gbPMS.ResumeLayout(False)
        Me.gbPMS.PerformLayout()
        Me.gbFB.ResumeLayout(False)
        Me.gbFB.PerformLayout()
        Me.gbCON.ResumeLayout(False)
        Me.gbCON.PerformLayout()
        Me.gbKeyboard.ResumeLayout(False)
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.gbChannel.ResumeLayout(False)
        Me.gbChannel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
