Partial Class f76HorarioCalendario
	Inherits VBLibrary.VB6Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76HorarioCalendario))
        Me.SSTab1 = New VBLibrary.VB6SSTab()
        Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.CRCalendar1 = New CRCldar80.CRCalendar()
        Me.txMes = New VBLibrary.VB6TextBox()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.txeDataFinal = New VBLibrary.VB6MaskEdBox()
        Me.txeDataInicio = New VBLibrary.VB6MaskEdBox()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.optRep_005 = New VBLibrary.VB6OptionButton()
        Me.optRep_004 = New VBLibrary.VB6OptionButton()
        Me.cmdDiaOk = New VBLibrary.VB6CommandButton()
        Me.optRep_000 = New VBLibrary.VB6OptionButton()
        Me.optRep_001 = New VBLibrary.VB6OptionButton()
        Me.optRep_002 = New VBLibrary.VB6OptionButton()
        Me.optRep_003 = New VBLibrary.VB6OptionButton()
        Me.lblCor_005 = New VBLibrary.VB6Label()
        Me.lblCor_004 = New VBLibrary.VB6Label()
        Me.lblCor_000 = New VBLibrary.VB6Label()
        Me.lblCor_001 = New VBLibrary.VB6Label()
        Me.lblCor_002 = New VBLibrary.VB6Label()
        Me.lblCor_003 = New VBLibrary.VB6Label()
        Me.lblCompensado = New VBLibrary.VB6Label()
        Me.lblFerTrab = New VBLibrary.VB6Label()
        Me.cmdSp1Esq = New VBLibrary.VB6CommandButton()
        Me.cmdSP1Dir = New VBLibrary.VB6CommandButton()
        Me.cmdSP2Esq = New VBLibrary.VB6CommandButton()
        Me.cmdSP2Dir = New VBLibrary.VB6CommandButton()
        Me.txAno = New VBLibrary.VB6TextBox()
        Me.frCores = New VBLibrary.VB6Frame()
        Me.cmdCorSai = New VBLibrary.VB6CommandButton()
        Me.L_015 = New VBLibrary.VB6Label()
        Me.L_014 = New VBLibrary.VB6Label()
        Me.L_013 = New VBLibrary.VB6Label()
        Me.L_012 = New VBLibrary.VB6Label()
        Me.L_011 = New VBLibrary.VB6Label()
        Me.L_010 = New VBLibrary.VB6Label()
        Me.L_009 = New VBLibrary.VB6Label()
        Me.L_008 = New VBLibrary.VB6Label()
        Me.L_007 = New VBLibrary.VB6Label()
        Me.L_006 = New VBLibrary.VB6Label()
        Me.L_005 = New VBLibrary.VB6Label()
        Me.L_004 = New VBLibrary.VB6Label()
        Me.L_003 = New VBLibrary.VB6Label()
        Me.L_002 = New VBLibrary.VB6Label()
        Me.L_001 = New VBLibrary.VB6Label()
        Me.L_000 = New VBLibrary.VB6Label()
        Me.grCot = New VBLibrary.VB6MSFlexGrid()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.chkFerTodoInter = New VBLibrary.VB6CheckBox()
        Me.ProgBar = New VBLibrary.VB6ProgressBar()
        Me.chkLimpaCalendario = New VBLibrary.VB6CheckBox()
        Me.cmdGeraCalendario = New VBLibrary.VB6CommandButton()
        Me.chkMarcaSabado = New VBLibrary.VB6CheckBox()
        Me.chkMarcaDomingo = New VBLibrary.VB6CheckBox()
        Me.cmdTira = New VBLibrary.VB6CommandButton()
        Me.cmdAdd = New VBLibrary.VB6CommandButton()
        Me.List1 = New VBLibrary.VB6ListBox()
        Me.txeDataFeriado = New VBLibrary.VB6MaskEdBox()
        Me.Frame3 = New VBLibrary.VB6Frame()
        Me.txAnoFinal = New VBLibrary.VB6TextBox()
        Me.txAnoInicial = New VBLibrary.VB6TextBox()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.lblIntervalo = New VBLibrary.VB6Label()
        Me.Label14 = New VBLibrary.VB6Label()
        Me.Label13 = New VBLibrary.VB6Label()
        Me.Label12 = New VBLibrary.VB6Label()
        Me.Label11 = New VBLibrary.VB6Label()
        Me.SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
        Me.cmdPropHorario = New VBLibrary.VB6CommandButton()
        Me.Frame4 = New VBLibrary.VB6Frame()
        Me.txeDataFinalProp = New VBLibrary.VB6MaskEdBox()
        Me.txeDataInicialProp = New VBLibrary.VB6MaskEdBox()
        Me.Label17 = New VBLibrary.VB6Label()
        Me.Label16 = New VBLibrary.VB6Label()
        Me.grGrade = New VBLibrary.VB6MSFlexGrid()
        Me.ProgBarProp = New VBLibrary.VB6ProgressBar()
        Me.Label20 = New VBLibrary.VB6Label()
        Me.Label19 = New VBLibrary.VB6Label()
        Me.Label18 = New VBLibrary.VB6Label()
        Me.Label15 = New VBLibrary.VB6Label()
        Me.stBar = New VBLibrary.VB6StatusBar()
        Me.stBar_Control = New System.Windows.Forms.StatusStrip()
        Me.stBar_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stBar_Panel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label9 = New VBLibrary.VB6Label()
        Me.Label10 = New VBLibrary.VB6Label()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.SSTab1_TabPage0.SuspendLayout()
        CType(Me.CRCalendar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.frCores.SuspendLayout()
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1_TabPage1.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.SSTab1_TabPage2.SuspendLayout()
        Me.Frame4.SuspendLayout()
        CType(Me.grGrade, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stBar_Control.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage2)
        Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab1.Location = New System.Drawing.Point(8, 112)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(526, 399)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.Tab = CType(0, Short)
        Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab1.TabIndex = 7
        Me.SSTab1.TabMaxWidth = 0.0!
        '
        'SSTab1_TabPage0
        '
        Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage0.Controls.Add(Me.CRCalendar1)
        Me.SSTab1_TabPage0.Controls.Add(Me.txMes)
        Me.SSTab1_TabPage0.Controls.Add(Me.Frame1)
        Me.SSTab1_TabPage0.Controls.Add(Me.Frame2)
        Me.SSTab1_TabPage0.Controls.Add(Me.cmdSp1Esq)
        Me.SSTab1_TabPage0.Controls.Add(Me.cmdSP1Dir)
        Me.SSTab1_TabPage0.Controls.Add(Me.cmdSP2Esq)
        Me.SSTab1_TabPage0.Controls.Add(Me.cmdSP2Dir)
        Me.SSTab1_TabPage0.Controls.Add(Me.txAno)
        Me.SSTab1_TabPage0.Controls.Add(Me.frCores)
        Me.SSTab1_TabPage0.Controls.Add(Me.grCot)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label4)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label5)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label6)
        Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
        Me.SSTab1_TabPage0.Size = New System.Drawing.Size(518, 371)
        Me.SSTab1_TabPage0.TabIndex = 0
        Me.SSTab1_TabPage0.Text = "Geral"
        '
        'CRCalendar1
        '
        Me.CRCalendar1.Ano = CType(2020, Short)
        Me.CRCalendar1.BackColor = System.Drawing.SystemColors.Control
        Me.CRCalendar1.Data = "16/04/2020"
        Me.CRCalendar1.Dia = CType(16, Short)
        Me.CRCalendar1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRCalendar1.Location = New System.Drawing.Point(328, 64)
        Me.CRCalendar1.Mes = CType(4, Short)
        Me.CRCalendar1.Name = "CRCalendar1"
        Me.CRCalendar1.Size = New System.Drawing.Size(182, 206)
        Me.CRCalendar1.TabIndex = 69
        '
        'txMes
        '
        Me.txMes.Enabled = False
        Me.txMes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txMes.Location = New System.Drawing.Point(228, 32)
        Me.txMes.Name = "txMes"
        Me.txMes.Size = New System.Drawing.Size(53, 20)
        Me.txMes.TabIndex = 47
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txeDataFinal)
        Me.Frame1.Controls.Add(Me.txeDataInicio)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(168, 60)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(149, 65)
        Me.Frame1.TabIndex = 42
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Intervalo de Tempo"
        '
        'txeDataFinal
        '
        Me.txeDataFinal.ClipMode = CType(1, VBLibrary.MSMask.ClipModeConstants)
        Me.txeDataFinal.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataFinal.Enabled = False
        Me.txeDataFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataFinal.HidePromptOnLeave = True
        Me.txeDataFinal.Location = New System.Drawing.Point(44, 40)
        Me.txeDataFinal.Mask = "##/##/####"
        Me.txeDataFinal.Name = "txeDataFinal"
        Me.txeDataFinal.ResetOnPrompt = False
        Me.txeDataFinal.ResetOnSpace = False
        Me.txeDataFinal.Size = New System.Drawing.Size(77, 20)
        Me.txeDataFinal.TabIndex = 43
        Me.txeDataFinal.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txeDataInicio
        '
        Me.txeDataInicio.ClipMode = CType(1, VBLibrary.MSMask.ClipModeConstants)
        Me.txeDataInicio.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataInicio.Enabled = False
        Me.txeDataInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataInicio.HidePromptOnLeave = True
        Me.txeDataInicio.Location = New System.Drawing.Point(44, 17)
        Me.txeDataInicio.Mask = "##/##/####"
        Me.txeDataInicio.Name = "txeDataInicio"
        Me.txeDataInicio.ResetOnPrompt = False
        Me.txeDataInicio.ResetOnSpace = False
        Me.txeDataInicio.Size = New System.Drawing.Size(77, 20)
        Me.txeDataInicio.TabIndex = 44
        Me.txeDataInicio.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label3
        '
        Me.Label3.Appearance = CType(0, VBLibrary.VB6AppearanceConstants)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Window
        Me.Label3.BackStyle = CType(0, VBLibrary.VB6BackStyleConstants)
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(15, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 13)
        Me.Label3.TabIndex = 46
        Me.Label3.Text = "Até:"
        '
        'Label2
        '
        Me.Label2.Appearance = CType(0, VBLibrary.VB6AppearanceConstants)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Window
        Me.Label2.BackStyle = CType(0, VBLibrary.VB6BackStyleConstants)
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(17, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 13)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "De:"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.optRep_005)
        Me.Frame2.Controls.Add(Me.optRep_004)
        Me.Frame2.Controls.Add(Me.cmdDiaOk)
        Me.Frame2.Controls.Add(Me.optRep_000)
        Me.Frame2.Controls.Add(Me.optRep_001)
        Me.Frame2.Controls.Add(Me.optRep_002)
        Me.Frame2.Controls.Add(Me.optRep_003)
        Me.Frame2.Controls.Add(Me.lblCor_005)
        Me.Frame2.Controls.Add(Me.lblCor_004)
        Me.Frame2.Controls.Add(Me.lblCor_000)
        Me.Frame2.Controls.Add(Me.lblCor_001)
        Me.Frame2.Controls.Add(Me.lblCor_002)
        Me.Frame2.Controls.Add(Me.lblCor_003)
        Me.Frame2.Controls.Add(Me.lblCompensado)
        Me.Frame2.Controls.Add(Me.lblFerTrab)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(168, 128)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(149, 167)
        Me.Frame2.TabIndex = 31
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Marca / Desmarca"
        '
        'optRep_005
        '
        Me.optRep_005.BackColor = System.Drawing.SystemColors.Control
        Me.optRep_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRep_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRep_005.Location = New System.Drawing.Point(12, 109)
        Me.optRep_005.Name = "optRep_005"
        Me.optRep_005.Size = New System.Drawing.Size(57, 15)
        Me.optRep_005.TabIndex = 86
        Me.optRep_005.TabStop = True
        Me.optRep_005.Text = "NULO"
        Me.optRep_005.UseVisualStyleBackColor = False
        '
        'optRep_004
        '
        Me.optRep_004.BackColor = System.Drawing.SystemColors.Control
        Me.optRep_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRep_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRep_004.Location = New System.Drawing.Point(12, 108)
        Me.optRep_004.Name = "optRep_004"
        Me.optRep_004.Size = New System.Drawing.Size(113, 16)
        Me.optRep_004.TabIndex = 83
        Me.optRep_004.TabStop = True
        Me.optRep_004.Text = "Feriado &Trabalhado"
        Me.optRep_004.UseVisualStyleBackColor = False
        '
        'cmdDiaOk
        '
        Me.cmdDiaOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDiaOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDiaOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDiaOk.Location = New System.Drawing.Point(32, 141)
        Me.cmdDiaOk.Name = "cmdDiaOk"
        Me.cmdDiaOk.Size = New System.Drawing.Size(97, 21)
        Me.cmdDiaOk.TabIndex = 36
        Me.cmdDiaOk.Text = "&Marca"
        Me.cmdDiaOk.UseVisualStyleBackColor = False
        '
        'optRep_000
        '
        Me.optRep_000.BackColor = System.Drawing.SystemColors.Control
        Me.optRep_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRep_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRep_000.Location = New System.Drawing.Point(12, 16)
        Me.optRep_000.Name = "optRep_000"
        Me.optRep_000.Size = New System.Drawing.Size(77, 16)
        Me.optRep_000.TabIndex = 35
        Me.optRep_000.TabStop = True
        Me.optRep_000.Text = "&Repouso"
        Me.optRep_000.UseVisualStyleBackColor = False
        '
        'optRep_001
        '
        Me.optRep_001.BackColor = System.Drawing.SystemColors.Control
        Me.optRep_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRep_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRep_001.Location = New System.Drawing.Point(12, 36)
        Me.optRep_001.Name = "optRep_001"
        Me.optRep_001.Size = New System.Drawing.Size(65, 16)
        Me.optRep_001.TabIndex = 34
        Me.optRep_001.TabStop = True
        Me.optRep_001.Text = "&Feriado"
        Me.optRep_001.UseVisualStyleBackColor = False
        '
        'optRep_002
        '
        Me.optRep_002.BackColor = System.Drawing.SystemColors.Control
        Me.optRep_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRep_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRep_002.Location = New System.Drawing.Point(12, 56)
        Me.optRep_002.Name = "optRep_002"
        Me.optRep_002.Size = New System.Drawing.Size(65, 16)
        Me.optRep_002.TabIndex = 33
        Me.optRep_002.TabStop = True
        Me.optRep_002.Text = "&Normal"
        Me.optRep_002.UseVisualStyleBackColor = False
        '
        'optRep_003
        '
        Me.optRep_003.BackColor = System.Drawing.SystemColors.Control
        Me.optRep_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRep_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRep_003.Location = New System.Drawing.Point(12, 76)
        Me.optRep_003.Name = "optRep_003"
        Me.optRep_003.Size = New System.Drawing.Size(89, 16)
        Me.optRep_003.TabIndex = 32
        Me.optRep_003.TabStop = True
        Me.optRep_003.Text = "&Compensado"
        Me.optRep_003.UseVisualStyleBackColor = False
        '
        'lblCor_005
        '
        Me.lblCor_005.Appearance = CType(0, VBLibrary.VB6AppearanceConstants)
        Me.lblCor_005.BackColor = System.Drawing.SystemColors.Window
        Me.lblCor_005.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.lblCor_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCor_005.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCor_005.Location = New System.Drawing.Point(128, 109)
        Me.lblCor_005.Name = "lblCor_005"
        Me.lblCor_005.Size = New System.Drawing.Size(13, 13)
        Me.lblCor_005.TabIndex = 87
        '
        'lblCor_004
        '
        Me.lblCor_004.Appearance = CType(0, VBLibrary.VB6AppearanceConstants)
        Me.lblCor_004.BackColor = System.Drawing.SystemColors.Window
        Me.lblCor_004.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.lblCor_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCor_004.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCor_004.Location = New System.Drawing.Point(128, 109)
        Me.lblCor_004.Name = "lblCor_004"
        Me.lblCor_004.Size = New System.Drawing.Size(13, 13)
        Me.lblCor_004.TabIndex = 85
        '
        'lblCor_000
        '
        Me.lblCor_000.Appearance = CType(0, VBLibrary.VB6AppearanceConstants)
        Me.lblCor_000.BackColor = System.Drawing.SystemColors.Window
        Me.lblCor_000.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.lblCor_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCor_000.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCor_000.Location = New System.Drawing.Point(128, 16)
        Me.lblCor_000.Name = "lblCor_000"
        Me.lblCor_000.Size = New System.Drawing.Size(13, 13)
        Me.lblCor_000.TabIndex = 40
        '
        'lblCor_001
        '
        Me.lblCor_001.Appearance = CType(0, VBLibrary.VB6AppearanceConstants)
        Me.lblCor_001.BackColor = System.Drawing.SystemColors.Window
        Me.lblCor_001.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.lblCor_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCor_001.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCor_001.Location = New System.Drawing.Point(128, 38)
        Me.lblCor_001.Name = "lblCor_001"
        Me.lblCor_001.Size = New System.Drawing.Size(13, 13)
        Me.lblCor_001.TabIndex = 39
        '
        'lblCor_002
        '
        Me.lblCor_002.Appearance = CType(0, VBLibrary.VB6AppearanceConstants)
        Me.lblCor_002.BackColor = System.Drawing.SystemColors.Window
        Me.lblCor_002.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.lblCor_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCor_002.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCor_002.Location = New System.Drawing.Point(128, 58)
        Me.lblCor_002.Name = "lblCor_002"
        Me.lblCor_002.Size = New System.Drawing.Size(13, 13)
        Me.lblCor_002.TabIndex = 38
        '
        'lblCor_003
        '
        Me.lblCor_003.Appearance = CType(0, VBLibrary.VB6AppearanceConstants)
        Me.lblCor_003.BackColor = System.Drawing.SystemColors.Window
        Me.lblCor_003.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.lblCor_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCor_003.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCor_003.Location = New System.Drawing.Point(128, 79)
        Me.lblCor_003.Name = "lblCor_003"
        Me.lblCor_003.Size = New System.Drawing.Size(13, 13)
        Me.lblCor_003.TabIndex = 37
        '
        'lblCompensado
        '
        Me.lblCompensado.AutoSize = True
        Me.lblCompensado.BackColor = System.Drawing.SystemColors.Control
        Me.lblCompensado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompensado.ForeColor = System.Drawing.Color.Blue
        Me.lblCompensado.Location = New System.Drawing.Point(32, 94)
        Me.lblCompensado.Name = "lblCompensado"
        Me.lblCompensado.Size = New System.Drawing.Size(78, 13)
        Me.lblCompensado.TabIndex = 41
        Me.lblCompensado.Text = "(Sem VT e VR)"
        '
        'lblFerTrab
        '
        Me.lblFerTrab.AutoSize = True
        Me.lblFerTrab.BackColor = System.Drawing.SystemColors.Control
        Me.lblFerTrab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFerTrab.ForeColor = System.Drawing.Color.Blue
        Me.lblFerTrab.Location = New System.Drawing.Point(27, 126)
        Me.lblFerTrab.Name = "lblFerTrab"
        Me.lblFerTrab.Size = New System.Drawing.Size(104, 13)
        Me.lblFerTrab.TabIndex = 84
        Me.lblFerTrab.Text = "(Com DSR,VT e VR)"
        '
        'cmdSp1Esq
        '
        Me.cmdSp1Esq.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSp1Esq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSp1Esq.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSp1Esq.Location = New System.Drawing.Point(284, 31)
        Me.cmdSp1Esq.Name = "cmdSp1Esq"
        Me.cmdSp1Esq.Size = New System.Drawing.Size(17, 22)
        Me.cmdSp1Esq.TabIndex = 30
        Me.cmdSp1Esq.Text = "<"
        Me.cmdSp1Esq.UseVisualStyleBackColor = False
        '
        'cmdSP1Dir
        '
        Me.cmdSP1Dir.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSP1Dir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSP1Dir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSP1Dir.Location = New System.Drawing.Point(304, 31)
        Me.cmdSP1Dir.Name = "cmdSP1Dir"
        Me.cmdSP1Dir.Size = New System.Drawing.Size(17, 22)
        Me.cmdSP1Dir.TabIndex = 29
        Me.cmdSP1Dir.Text = ">"
        Me.cmdSP1Dir.UseVisualStyleBackColor = False
        '
        'cmdSP2Esq
        '
        Me.cmdSP2Esq.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSP2Esq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSP2Esq.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSP2Esq.Location = New System.Drawing.Point(440, 31)
        Me.cmdSP2Esq.Name = "cmdSP2Esq"
        Me.cmdSP2Esq.Size = New System.Drawing.Size(17, 22)
        Me.cmdSP2Esq.TabIndex = 28
        Me.cmdSP2Esq.Text = "<"
        Me.cmdSP2Esq.UseVisualStyleBackColor = False
        '
        'cmdSP2Dir
        '
        Me.cmdSP2Dir.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSP2Dir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSP2Dir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSP2Dir.Location = New System.Drawing.Point(460, 31)
        Me.cmdSP2Dir.Name = "cmdSP2Dir"
        Me.cmdSP2Dir.Size = New System.Drawing.Size(17, 22)
        Me.cmdSP2Dir.TabIndex = 27
        Me.cmdSP2Dir.Text = ">"
        Me.cmdSP2Dir.UseVisualStyleBackColor = False
        '
        'txAno
        '
        Me.txAno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txAno.Location = New System.Drawing.Point(384, 32)
        Me.txAno.Name = "txAno"
        Me.txAno.Size = New System.Drawing.Size(53, 20)
        Me.txAno.TabIndex = 26
        '
        'frCores
        '
        Me.frCores.BackColor = System.Drawing.SystemColors.Control
        Me.frCores.Controls.Add(Me.cmdCorSai)
        Me.frCores.Controls.Add(Me.L_015)
        Me.frCores.Controls.Add(Me.L_014)
        Me.frCores.Controls.Add(Me.L_013)
        Me.frCores.Controls.Add(Me.L_012)
        Me.frCores.Controls.Add(Me.L_011)
        Me.frCores.Controls.Add(Me.L_010)
        Me.frCores.Controls.Add(Me.L_009)
        Me.frCores.Controls.Add(Me.L_008)
        Me.frCores.Controls.Add(Me.L_007)
        Me.frCores.Controls.Add(Me.L_006)
        Me.frCores.Controls.Add(Me.L_005)
        Me.frCores.Controls.Add(Me.L_004)
        Me.frCores.Controls.Add(Me.L_003)
        Me.frCores.Controls.Add(Me.L_002)
        Me.frCores.Controls.Add(Me.L_001)
        Me.frCores.Controls.Add(Me.L_000)
        Me.frCores.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frCores.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frCores.Location = New System.Drawing.Point(168, 296)
        Me.frCores.Name = "frCores"
        Me.frCores.Size = New System.Drawing.Size(345, 69)
        Me.frCores.TabIndex = 8
        Me.frCores.TabStop = False
        Me.frCores.Text = "Palete de Cores"
        Me.frCores.Visible = False
        '
        'cmdCorSai
        '
        Me.cmdCorSai.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCorSai.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCorSai.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCorSai.Location = New System.Drawing.Point(240, 28)
        Me.cmdCorSai.Name = "cmdCorSai"
        Me.cmdCorSai.Size = New System.Drawing.Size(73, 21)
        Me.cmdCorSai.TabIndex = 9
        Me.cmdCorSai.Text = "&Fecha"
        Me.cmdCorSai.UseVisualStyleBackColor = False
        '
        'L_015
        '
        Me.L_015.BackColor = System.Drawing.SystemColors.Control
        Me.L_015.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.L_015.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_015.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_015.Location = New System.Drawing.Point(176, 40)
        Me.L_015.Name = "L_015"
        Me.L_015.Size = New System.Drawing.Size(21, 21)
        Me.L_015.TabIndex = 25
        '
        'L_014
        '
        Me.L_014.BackColor = System.Drawing.SystemColors.Control
        Me.L_014.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.L_014.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_014.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_014.Location = New System.Drawing.Point(152, 40)
        Me.L_014.Name = "L_014"
        Me.L_014.Size = New System.Drawing.Size(21, 21)
        Me.L_014.TabIndex = 24
        '
        'L_013
        '
        Me.L_013.BackColor = System.Drawing.SystemColors.Control
        Me.L_013.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.L_013.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_013.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_013.Location = New System.Drawing.Point(128, 40)
        Me.L_013.Name = "L_013"
        Me.L_013.Size = New System.Drawing.Size(21, 21)
        Me.L_013.TabIndex = 23
        '
        'L_012
        '
        Me.L_012.BackColor = System.Drawing.SystemColors.Control
        Me.L_012.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.L_012.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_012.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_012.Location = New System.Drawing.Point(104, 40)
        Me.L_012.Name = "L_012"
        Me.L_012.Size = New System.Drawing.Size(21, 21)
        Me.L_012.TabIndex = 22
        '
        'L_011
        '
        Me.L_011.BackColor = System.Drawing.SystemColors.Control
        Me.L_011.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.L_011.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_011.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_011.Location = New System.Drawing.Point(80, 40)
        Me.L_011.Name = "L_011"
        Me.L_011.Size = New System.Drawing.Size(21, 21)
        Me.L_011.TabIndex = 21
        '
        'L_010
        '
        Me.L_010.BackColor = System.Drawing.SystemColors.Control
        Me.L_010.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.L_010.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_010.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_010.Location = New System.Drawing.Point(56, 40)
        Me.L_010.Name = "L_010"
        Me.L_010.Size = New System.Drawing.Size(21, 21)
        Me.L_010.TabIndex = 20
        '
        'L_009
        '
        Me.L_009.BackColor = System.Drawing.SystemColors.Control
        Me.L_009.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.L_009.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_009.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_009.Location = New System.Drawing.Point(32, 40)
        Me.L_009.Name = "L_009"
        Me.L_009.Size = New System.Drawing.Size(21, 21)
        Me.L_009.TabIndex = 19
        '
        'L_008
        '
        Me.L_008.BackColor = System.Drawing.SystemColors.Control
        Me.L_008.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.L_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_008.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_008.Location = New System.Drawing.Point(8, 40)
        Me.L_008.Name = "L_008"
        Me.L_008.Size = New System.Drawing.Size(21, 21)
        Me.L_008.TabIndex = 18
        '
        'L_007
        '
        Me.L_007.BackColor = System.Drawing.SystemColors.Control
        Me.L_007.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.L_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_007.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_007.Location = New System.Drawing.Point(176, 16)
        Me.L_007.Name = "L_007"
        Me.L_007.Size = New System.Drawing.Size(21, 21)
        Me.L_007.TabIndex = 17
        '
        'L_006
        '
        Me.L_006.BackColor = System.Drawing.SystemColors.Control
        Me.L_006.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.L_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_006.Location = New System.Drawing.Point(152, 16)
        Me.L_006.Name = "L_006"
        Me.L_006.Size = New System.Drawing.Size(21, 21)
        Me.L_006.TabIndex = 16
        '
        'L_005
        '
        Me.L_005.BackColor = System.Drawing.SystemColors.Control
        Me.L_005.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.L_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_005.Location = New System.Drawing.Point(128, 16)
        Me.L_005.Name = "L_005"
        Me.L_005.Size = New System.Drawing.Size(21, 21)
        Me.L_005.TabIndex = 15
        '
        'L_004
        '
        Me.L_004.BackColor = System.Drawing.SystemColors.Control
        Me.L_004.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.L_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_004.Location = New System.Drawing.Point(104, 16)
        Me.L_004.Name = "L_004"
        Me.L_004.Size = New System.Drawing.Size(21, 21)
        Me.L_004.TabIndex = 14
        '
        'L_003
        '
        Me.L_003.BackColor = System.Drawing.SystemColors.Control
        Me.L_003.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.L_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_003.Location = New System.Drawing.Point(80, 16)
        Me.L_003.Name = "L_003"
        Me.L_003.Size = New System.Drawing.Size(21, 21)
        Me.L_003.TabIndex = 13
        '
        'L_002
        '
        Me.L_002.BackColor = System.Drawing.SystemColors.Control
        Me.L_002.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.L_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_002.Location = New System.Drawing.Point(56, 16)
        Me.L_002.Name = "L_002"
        Me.L_002.Size = New System.Drawing.Size(21, 21)
        Me.L_002.TabIndex = 12
        '
        'L_001
        '
        Me.L_001.BackColor = System.Drawing.SystemColors.Control
        Me.L_001.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.L_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_001.Location = New System.Drawing.Point(32, 16)
        Me.L_001.Name = "L_001"
        Me.L_001.Size = New System.Drawing.Size(21, 21)
        Me.L_001.TabIndex = 11
        '
        'L_000
        '
        Me.L_000.BackColor = System.Drawing.SystemColors.Control
        Me.L_000.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.L_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_000.Location = New System.Drawing.Point(8, 16)
        Me.L_000.Name = "L_000"
        Me.L_000.Size = New System.Drawing.Size(21, 21)
        Me.L_000.TabIndex = 10
        '
        'grCot
        '
        Me.grCot.AllowBigSelection = False
        Me.grCot.AllowUserResizing = CType(1, VBLibrary.MSFlexGridLib.AllowUserResizeSettings)
        Me.grCot.Appearance = CType(0, VBLibrary.MSFlexGridLib.AppearanceSettings)
        Me.grCot.BackColor = System.Drawing.Color.White
        Me.grCot.BackColorBkg = System.Drawing.Color.Empty
        Me.grCot.BackColorFixed = System.Drawing.Color.Empty
        Me.grCot.BackColorSel = System.Drawing.Color.Empty
        Me.grCot.BorderStyle = CType(0, VBLibrary.MSFlexGridLib.BorderStyleSettings)
        Me.grCot.FixedCols = 0
        Me.grCot.FocusRect = CType(0, VBLibrary.MSFlexGridLib.FocusRectSettings)
        Me.grCot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grCot.ForeColorFixed = System.Drawing.Color.Empty
        Me.grCot.ForeColorSel = System.Drawing.Color.Empty
        Me.grCot.FormatString = Nothing
        Me.grCot.GridColor = System.Drawing.Color.Empty
        Me.grCot.GridColorFixed = System.Drawing.Color.Empty
        Me.grCot.GridLines = CType(0, VBLibrary.MSFlexGridLib.GridLineSettings)
        Me.grCot.GridLinesFixed = CType(0, VBLibrary.MSFlexGridLib.GridLineSettings)
        Me.grCot.GridLineWidth = CType(0, Short)
        Me.grCot.HighLight = CType(0, VBLibrary.MSFlexGridLib.HighLightSettings)
        Me.grCot.Location = New System.Drawing.Point(8, 28)
        Me.grCot.Name = "grCot"
        Me.grCot.Redraw = False
        Me.grCot.ScrollBars = CType(2, VBLibrary.MSFlexGridLib.ScrollBarsSettings)
        Me.grCot.SelectionMode = CType(1, VBLibrary.MSFlexGridLib.SelectionModeSettings)
        Me.grCot.Size = New System.Drawing.Size(153, 337)
        Me.grCot.TabIndex = 48
        Me.grCot.TabStop = False
        '
        'Label4
        '
        Me.Label4.Appearance = CType(0, VBLibrary.VB6AppearanceConstants)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Window
        Me.Label4.BackStyle = CType(0, VBLibrary.VB6BackStyleConstants)
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(196, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(27, 13)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "Mês"
        '
        'Label5
        '
        Me.Label5.Appearance = CType(0, VBLibrary.VB6AppearanceConstants)
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Window
        Me.Label5.BackStyle = CType(0, VBLibrary.VB6BackStyleConstants)
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(355, 35)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(26, 13)
        Me.Label5.TabIndex = 50
        Me.Label5.Text = "Ano"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(328, 276)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(181, 17)
        Me.Label6.TabIndex = 49
        Me.Label6.Text = "Label6"
        '
        'SSTab1_TabPage1
        '
        Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage1.Controls.Add(Me.chkFerTodoInter)
        Me.SSTab1_TabPage1.Controls.Add(Me.ProgBar)
        Me.SSTab1_TabPage1.Controls.Add(Me.chkLimpaCalendario)
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdGeraCalendario)
        Me.SSTab1_TabPage1.Controls.Add(Me.chkMarcaSabado)
        Me.SSTab1_TabPage1.Controls.Add(Me.chkMarcaDomingo)
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdTira)
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdAdd)
        Me.SSTab1_TabPage1.Controls.Add(Me.List1)
        Me.SSTab1_TabPage1.Controls.Add(Me.txeDataFeriado)
        Me.SSTab1_TabPage1.Controls.Add(Me.Frame3)
        Me.SSTab1_TabPage1.Controls.Add(Me.lblIntervalo)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label14)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label13)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label12)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label11)
        Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
        Me.SSTab1_TabPage1.Size = New System.Drawing.Size(518, 371)
        Me.SSTab1_TabPage1.TabIndex = 1
        Me.SSTab1_TabPage1.Text = "Geração Automática"
        '
        'chkFerTodoInter
        '
        Me.chkFerTodoInter.BackColor = System.Drawing.SystemColors.Control
        Me.chkFerTodoInter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFerTodoInter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFerTodoInter.Location = New System.Drawing.Point(196, 99)
        Me.chkFerTodoInter.Name = "chkFerTodoInter"
        Me.chkFerTodoInter.Size = New System.Drawing.Size(260, 15)
        Me.chkFerTodoInter.TabIndex = 82
        Me.chkFerTodoInter.Text = "Gera Feriados para todo Intervalo de Anos."
        Me.ToolTip1.SetToolTip(Me.chkFerTodoInter, "O ano dos feriados incluídos é desprezado e os feriados gerados para todos os ano" &
                "s do intervalo de geração do calendário.")
        Me.chkFerTodoInter.UseVisualStyleBackColor = False
        '
        'ProgBar
        '
        Me.ProgBar.Align = CType(0, VBLibrary.VBRUN.AlignConstants)
        Me.ProgBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgBar.Location = New System.Drawing.Point(200, 292)
        Me.ProgBar.Name = "ProgBar"
        Me.ProgBar.Size = New System.Drawing.Size(313, 17)
        Me.ProgBar.TabIndex = 68
        '
        'chkLimpaCalendario
        '
        Me.chkLimpaCalendario.BackColor = System.Drawing.SystemColors.Control
        Me.chkLimpaCalendario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLimpaCalendario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLimpaCalendario.Location = New System.Drawing.Point(196, 80)
        Me.chkLimpaCalendario.Name = "chkLimpaCalendario"
        Me.chkLimpaCalendario.Size = New System.Drawing.Size(210, 15)
        Me.chkLimpaCalendario.TabIndex = 66
        Me.chkLimpaCalendario.Text = "&Limpa Calendário se já exitir"
        Me.chkLimpaCalendario.UseVisualStyleBackColor = False
        '
        'cmdGeraCalendario
        '
        Me.cmdGeraCalendario.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGeraCalendario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGeraCalendario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGeraCalendario.Location = New System.Drawing.Point(308, 324)
        Me.cmdGeraCalendario.Name = "cmdGeraCalendario"
        Me.cmdGeraCalendario.Size = New System.Drawing.Size(125, 25)
        Me.cmdGeraCalendario.TabIndex = 65
        Me.cmdGeraCalendario.Text = "&Gera Calendário"
        Me.cmdGeraCalendario.UseVisualStyleBackColor = False
        '
        'chkMarcaSabado
        '
        Me.chkMarcaSabado.BackColor = System.Drawing.SystemColors.Control
        Me.chkMarcaSabado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMarcaSabado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMarcaSabado.Location = New System.Drawing.Point(196, 60)
        Me.chkMarcaSabado.Name = "chkMarcaSabado"
        Me.chkMarcaSabado.Size = New System.Drawing.Size(287, 16)
        Me.chkMarcaSabado.TabIndex = 64
        Me.chkMarcaSabado.Text = "Marca os Sábados como Jornada Compensatória"
        Me.chkMarcaSabado.UseVisualStyleBackColor = False
        '
        'chkMarcaDomingo
        '
        Me.chkMarcaDomingo.BackColor = System.Drawing.SystemColors.Control
        Me.chkMarcaDomingo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMarcaDomingo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMarcaDomingo.Location = New System.Drawing.Point(196, 40)
        Me.chkMarcaDomingo.Name = "chkMarcaDomingo"
        Me.chkMarcaDomingo.Size = New System.Drawing.Size(211, 16)
        Me.chkMarcaDomingo.TabIndex = 63
        Me.chkMarcaDomingo.Text = "&Marca os Domingos como Repouso"
        Me.chkMarcaDomingo.UseVisualStyleBackColor = False
        '
        'cmdTira
        '
        Me.cmdTira.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTira.Enabled = False
        Me.cmdTira.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTira.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTira.Location = New System.Drawing.Point(196, 192)
        Me.cmdTira.Name = "cmdTira"
        Me.cmdTira.Size = New System.Drawing.Size(77, 21)
        Me.cmdTira.TabIndex = 59
        Me.cmdTira.Text = "&Remove"
        Me.cmdTira.UseVisualStyleBackColor = False
        '
        'cmdAdd
        '
        Me.cmdAdd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAdd.Enabled = False
        Me.cmdAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdd.Location = New System.Drawing.Point(196, 164)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(77, 21)
        Me.cmdAdd.TabIndex = 58
        Me.cmdAdd.Text = "&Acrescenta"
        Me.cmdAdd.UseVisualStyleBackColor = False
        '
        'List1
        '
        Me.List1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List1.Location = New System.Drawing.Point(12, 128)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(173, 212)
        Me.List1.Sorted = True
        Me.List1.TabIndex = 57
        '
        'txeDataFeriado
        '
        Me.txeDataFeriado.ClipMode = CType(1, VBLibrary.MSMask.ClipModeConstants)
        Me.txeDataFeriado.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataFeriado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataFeriado.HidePromptOnLeave = True
        Me.txeDataFeriado.Location = New System.Drawing.Point(196, 128)
        Me.txeDataFeriado.Mask = "##/##/####"
        Me.txeDataFeriado.Name = "txeDataFeriado"
        Me.txeDataFeriado.ResetOnPrompt = False
        Me.txeDataFeriado.ResetOnSpace = False
        Me.txeDataFeriado.Size = New System.Drawing.Size(77, 20)
        Me.txeDataFeriado.TabIndex = 56
        Me.txeDataFeriado.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.txAnoFinal)
        Me.Frame3.Controls.Add(Me.txAnoInicial)
        Me.Frame3.Controls.Add(Me.Label7)
        Me.Frame3.Controls.Add(Me.Label1)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(12, 32)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(157, 53)
        Me.Frame3.TabIndex = 52
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Intervalo em Anos"
        '
        'txAnoFinal
        '
        Me.txAnoFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txAnoFinal.Location = New System.Drawing.Point(104, 24)
        Me.txAnoFinal.MaxLength = 4
        Me.txAnoFinal.Name = "txAnoFinal"
        Me.txAnoFinal.Size = New System.Drawing.Size(37, 20)
        Me.txAnoFinal.TabIndex = 1
        '
        'txAnoInicial
        '
        Me.txAnoInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txAnoInicial.Location = New System.Drawing.Point(32, 24)
        Me.txAnoInicial.MaxLength = 4
        Me.txAnoInicial.Name = "txAnoInicial"
        Me.txAnoInicial.Size = New System.Drawing.Size(37, 20)
        Me.txAnoInicial.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(21, 13)
        Me.Label7.TabIndex = 54
        Me.Label7.Text = "De"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(77, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 13)
        Me.Label1.TabIndex = 53
        Me.Label1.Text = "até"
        '
        'lblIntervalo
        '
        Me.lblIntervalo.BackColor = System.Drawing.SystemColors.Control
        Me.lblIntervalo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntervalo.ForeColor = System.Drawing.Color.Blue
        Me.lblIntervalo.Location = New System.Drawing.Point(282, 248)
        Me.lblIntervalo.Name = "lblIntervalo"
        Me.lblIntervalo.Size = New System.Drawing.Size(228, 33)
        Me.lblIntervalo.TabIndex = 67
        Me.lblIntervalo.Text = "Intervalo vai de 01/01 do Ano Inicial até 31/12 do Ano Final"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(282, 216)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(228, 26)
        Me.Label14.TabIndex = 62
        Me.Label14.Text = "Dias normais não são fisicamente gravados no Calendário."
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(282, 172)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(228, 39)
        Me.Label13.TabIndex = 61
        Me.Label13.Text = "Se já houver algum Calendário definido neste intervalo será apagado e regerado pel" &
    "os dados definidos nesta rotina."
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(282, 124)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(233, 42)
        Me.Label12.TabIndex = 60
        Me.Label12.Text = "Os dias feriados serão gerados no intervalo definido para o Calendário do Grupo de" &
    " Horários correntemente selecionado."
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(12, 96)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(170, 26)
        Me.Label11.TabIndex = 55
        Me.Label11.Text = "Indique os feriados existentes no intervalo"
        '
        'SSTab1_TabPage2
        '
        Me.SSTab1_TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage2.Controls.Add(Me.cmdPropHorario)
        Me.SSTab1_TabPage2.Controls.Add(Me.Frame4)
        Me.SSTab1_TabPage2.Controls.Add(Me.grGrade)
        Me.SSTab1_TabPage2.Controls.Add(Me.ProgBarProp)
        Me.SSTab1_TabPage2.Controls.Add(Me.Label20)
        Me.SSTab1_TabPage2.Controls.Add(Me.Label19)
        Me.SSTab1_TabPage2.Controls.Add(Me.Label18)
        Me.SSTab1_TabPage2.Controls.Add(Me.Label15)
        Me.SSTab1_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage2.Name = "SSTab1_TabPage2"
        Me.SSTab1_TabPage2.Size = New System.Drawing.Size(518, 371)
        Me.SSTab1_TabPage2.TabIndex = 2
        Me.SSTab1_TabPage2.Text = "Propagação Calendário Principal"
        '
        'cmdPropHorario
        '
        Me.cmdPropHorario.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPropHorario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPropHorario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPropHorario.Location = New System.Drawing.Point(368, 132)
        Me.cmdPropHorario.Name = "cmdPropHorario"
        Me.cmdPropHorario.Size = New System.Drawing.Size(131, 25)
        Me.cmdPropHorario.TabIndex = 78
        Me.cmdPropHorario.Text = "Propaga Calendário"
        Me.cmdPropHorario.UseVisualStyleBackColor = False
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.txeDataFinalProp)
        Me.Frame4.Controls.Add(Me.txeDataInicialProp)
        Me.Frame4.Controls.Add(Me.Label17)
        Me.Frame4.Controls.Add(Me.Label16)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(356, 40)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(157, 65)
        Me.Frame4.TabIndex = 72
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Intervalo de  Propagação      "
        '
        'txeDataFinalProp
        '
        Me.txeDataFinalProp.ClipMode = CType(1, VBLibrary.MSMask.ClipModeConstants)
        Me.txeDataFinalProp.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataFinalProp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataFinalProp.HidePromptOnLeave = True
        Me.txeDataFinalProp.Location = New System.Drawing.Point(60, 40)
        Me.txeDataFinalProp.Mask = "##/##/####"
        Me.txeDataFinalProp.Name = "txeDataFinalProp"
        Me.txeDataFinalProp.ResetOnPrompt = False
        Me.txeDataFinalProp.ResetOnSpace = False
        Me.txeDataFinalProp.Size = New System.Drawing.Size(77, 20)
        Me.txeDataFinalProp.TabIndex = 73
        Me.txeDataFinalProp.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txeDataInicialProp
        '
        Me.txeDataInicialProp.ClipMode = CType(1, VBLibrary.MSMask.ClipModeConstants)
        Me.txeDataInicialProp.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataInicialProp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataInicialProp.HidePromptOnLeave = True
        Me.txeDataInicialProp.Location = New System.Drawing.Point(60, 18)
        Me.txeDataInicialProp.Mask = "##/##/####"
        Me.txeDataInicialProp.Name = "txeDataInicialProp"
        Me.txeDataInicialProp.ResetOnPrompt = False
        Me.txeDataInicialProp.ResetOnSpace = False
        Me.txeDataInicialProp.Size = New System.Drawing.Size(77, 20)
        Me.txeDataInicialProp.TabIndex = 74
        Me.txeDataInicialProp.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label17
        '
        Me.Label17.Appearance = CType(0, VBLibrary.VB6AppearanceConstants)
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Window
        Me.Label17.BackStyle = CType(0, VBLibrary.VB6BackStyleConstants)
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label17.Location = New System.Drawing.Point(22, 21)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(34, 13)
        Me.Label17.TabIndex = 76
        Me.Label17.Text = "Inicial"
        '
        'Label16
        '
        Me.Label16.Appearance = CType(0, VBLibrary.VB6AppearanceConstants)
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Window
        Me.Label16.BackStyle = CType(0, VBLibrary.VB6BackStyleConstants)
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label16.Location = New System.Drawing.Point(27, 43)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(29, 13)
        Me.Label16.TabIndex = 75
        Me.Label16.Text = "Final"
        '
        'grGrade
        '
        Me.grGrade.AllowBigSelection = False
        Me.grGrade.AllowUserResizing = CType(1, VBLibrary.MSFlexGridLib.AllowUserResizeSettings)
        Me.grGrade.Appearance = CType(0, VBLibrary.MSFlexGridLib.AppearanceSettings)
        Me.grGrade.BackColorBkg = System.Drawing.Color.Empty
        Me.grGrade.BackColorFixed = System.Drawing.Color.Empty
        Me.grGrade.BackColorSel = System.Drawing.Color.Empty
        Me.grGrade.BorderStyle = CType(0, VBLibrary.MSFlexGridLib.BorderStyleSettings)
        Me.grGrade.FixedCols = 0
        Me.grGrade.FocusRect = CType(0, VBLibrary.MSFlexGridLib.FocusRectSettings)
        Me.grGrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grGrade.ForeColorFixed = System.Drawing.Color.Empty
        Me.grGrade.ForeColorSel = System.Drawing.Color.Red
        Me.grGrade.FormatString = Nothing
        Me.grGrade.GridColor = System.Drawing.Color.Empty
        Me.grGrade.GridColorFixed = System.Drawing.Color.Empty
        Me.grGrade.GridLines = CType(0, VBLibrary.MSFlexGridLib.GridLineSettings)
        Me.grGrade.GridLinesFixed = CType(0, VBLibrary.MSFlexGridLib.GridLineSettings)
        Me.grGrade.GridLineWidth = CType(0, Short)
        Me.grGrade.HighLight = CType(0, VBLibrary.MSFlexGridLib.HighLightSettings)
        Me.grGrade.Location = New System.Drawing.Point(8, 28)
        Me.grGrade.Name = "grGrade"
        Me.grGrade.Redraw = False
        Me.grGrade.ScrollBars = CType(2, VBLibrary.MSFlexGridLib.ScrollBarsSettings)
        Me.grGrade.SelectionMode = CType(1, VBLibrary.MSFlexGridLib.SelectionModeSettings)
        Me.grGrade.Size = New System.Drawing.Size(340, 321)
        Me.grGrade.TabIndex = 70
        '
        'ProgBarProp
        '
        Me.ProgBarProp.Align = CType(0, VBLibrary.VBRUN.AlignConstants)
        Me.ProgBarProp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgBarProp.Location = New System.Drawing.Point(352, 188)
        Me.ProgBarProp.Name = "ProgBarProp"
        Me.ProgBarProp.Size = New System.Drawing.Size(161, 17)
        Me.ProgBarProp.TabIndex = 80
        '
        'Label20
        '
        Me.Label20.Appearance = CType(0, VBLibrary.VB6AppearanceConstants)
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Window
        Me.Label20.BackStyle = CType(0, VBLibrary.VB6BackStyleConstants)
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Blue
        Me.Label20.Location = New System.Drawing.Point(352, 219)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(58, 13)
        Me.Label20.TabIndex = 81
        Me.Label20.Text = "ATENÇÃO"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Location = New System.Drawing.Point(352, 235)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(160, 121)
        Me.Label19.TabIndex = 79
        Me.Label19.Text = resources.GetString("Label19.Text")
        '
        'Label18
        '
        Me.Label18.Appearance = CType(0, VBLibrary.VB6AppearanceConstants)
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Window
        Me.Label18.BackStyle = CType(0, VBLibrary.VB6BackStyleConstants)
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label18.Location = New System.Drawing.Point(359, 12)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(143, 13)
        Me.Label18.TabIndex = 77
        Me.Label18.Text = "Propagação Calendário "
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(8, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(340, 17)
        Me.Label15.TabIndex = 71
        Me.Label15.Text = "Grupos de Horários Vinculados"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'stBar
        '
        Me.stBar.Location = New System.Drawing.Point(0, 88)
        Me.stBar.Name = "stBar"
        Me.stBar.Size = New System.Drawing.Size(2, 2)
        Me.stBar.StatusStrip = Me.stBar_Control
        '
        'stBar_Control
        '
        Me.stBar_Control.BackColor = System.Drawing.SystemColors.Control
        Me.stBar_Control.Dock = System.Windows.Forms.DockStyle.Top
        Me.stBar_Control.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Control.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stBar_Panel1, Me.stBar_Panel2})
        Me.stBar_Control.Location = New System.Drawing.Point(0, 88)
        Me.stBar_Control.Name = "stBar_Control"
        Me.stBar_Control.ShowItemToolTips = True
        Me.stBar_Control.Size = New System.Drawing.Size(540, 22)
        Me.stBar_Control.TabIndex = 6
        '
        'stBar_Panel1
        '
        Me.stBar_Panel1.AutoSize = False
        Me.stBar_Panel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stBar_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel1.DoubleClickEnabled = True
        Me.stBar_Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel1.Name = "stBar_Panel1"
        Me.stBar_Panel1.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel1.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "1200" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel1.ToolTipText = "Código do Grupo de Horários selecionado"
        '
        'stBar_Panel2
        '
        Me.stBar_Panel2.AutoSize = False
        Me.stBar_Panel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stBar_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel2.DoubleClickEnabled = True
        Me.stBar_Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel2.Name = "stBar_Panel2"
        Me.stBar_Panel2.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel2.Tag = "AutoSize" & Global.Microsoft.VisualBasic.ChrW(13) & "1" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel2.ToolTipText = "Descrição do Grupo de Horários"
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = CType(1, VBLibrary.VBRUN.AlignConstants)
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(540, 39)
        Me.CRTBAR1.TabIndex = 5
        '
        'Picture1
        '
        Me.Picture1.AutoSize = True
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.Picture1.Controls.Add(Me.Label9)
        Me.Picture1.Controls.Add(Me.Label10)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(540, 49)
        Me.Picture1.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BackStyle = CType(0, VBLibrary.VB6BackStyleConstants)
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(8, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(130, 13)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Calendário do Horário"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BackStyle = CType(0, VBLibrary.VB6BackStyleConstants)
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(20, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(432, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Calendário específico do Horário selecionado. Marca os dias de repouso, feriado e " &
    "outros."
        '
        'f76HorarioCalendario
        '
        Me.AcceptButton = Me.cmdDiaOk
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = CType(1, VBLibrary.VBRUN.FormBorderStyleConstants)
        Me.ClientSize = New System.Drawing.Size(540, 519)
        Me.Controls.Add(Me.stBar)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.stBar_Control)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.HelpContextID = 40103200
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(47, 47)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76HorarioCalendario"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Horário"
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me.SSTab1_TabPage0.ResumeLayout(False)
        Me.SSTab1_TabPage0.PerformLayout()
        CType(Me.CRCalendar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.frCores.ResumeLayout(False)
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1_TabPage1.ResumeLayout(False)
        Me.SSTab1_TabPage1.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.SSTab1_TabPage2.ResumeLayout(False)
        Me.SSTab1_TabPage2.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        CType(Me.grGrade, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stBar_Control.ResumeLayout(False)
        Me.stBar_Control.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
