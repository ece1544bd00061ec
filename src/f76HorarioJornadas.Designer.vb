Partial Friend Class f76HorarioJornadas
    Inherits VBLibrary.VB6Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76HorarioJornadas))
        Me.frEdicao = New VBLibrary.VB6Frame()
        Me.Frame15 = New VBLibrary.VB6Frame()
        Me.opTpIntervaloAdc0_002 = New VBLibrary.VB6OptionButton()
        Me.opTpIntervaloAdc0_001 = New VBLibrary.VB6OptionButton()
        Me.opTpIntervaloAdc0_000 = New VBLibrary.VB6OptionButton()
        Me.Frame14 = New VBLibrary.VB6Frame()
        Me.txHorasDia = New VBLibrary.VB6TextBox()
        Me.txESdurJornada = New VBLibrary.VB6TextBox()
        Me.Label35 = New VBLibrary.VB6Label()
        Me.Label37 = New VBLibrary.VB6Label()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.Label36 = New VBLibrary.VB6Label()
        Me.Frame13 = New VBLibrary.VB6Frame()
        Me.txeHoraFimT2 = New VBLibrary.VB6MaskEdBox()
        Me.txeHoraInicT2 = New VBLibrary.VB6MaskEdBox()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.Frame12 = New VBLibrary.VB6Frame()
        Me.txeHoraFimT1 = New VBLibrary.VB6MaskEdBox()
        Me.txeHoraInicT1 = New VBLibrary.VB6MaskEdBox()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.SSTab1 = New VBLibrary.VB6SSTab()
        Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.Frame8 = New VBLibrary.VB6Frame()
        Me.opTpIntervaloAdc4_000 = New VBLibrary.VB6OptionButton()
        Me.opTpIntervaloAdc4_001 = New VBLibrary.VB6OptionButton()
        Me.txESTpIntervVariavelDurAdc4 = New VBLibrary.VB6TextBox()
        Me.txeESTpIntervFx4Fim = New VBLibrary.VB6MaskEdBox()
        Me.txeESTpIntervFx4Ini = New VBLibrary.VB6MaskEdBox()
        Me.Label20 = New VBLibrary.VB6Label()
        Me.Label19 = New VBLibrary.VB6Label()
        Me.Label22 = New VBLibrary.VB6Label()
        Me.Frame7 = New VBLibrary.VB6Frame()
        Me.opTpIntervaloAdc3_000 = New VBLibrary.VB6OptionButton()
        Me.opTpIntervaloAdc3_001 = New VBLibrary.VB6OptionButton()
        Me.txESTpIntervVariavelDurAdc3 = New VBLibrary.VB6TextBox()
        Me.txeESTpIntervFx3Fim = New VBLibrary.VB6MaskEdBox()
        Me.txeESTpIntervFx3Ini = New VBLibrary.VB6MaskEdBox()
        Me.Label18 = New VBLibrary.VB6Label()
        Me.Label17 = New VBLibrary.VB6Label()
        Me.Label21 = New VBLibrary.VB6Label()
        Me.Frame6 = New VBLibrary.VB6Frame()
        Me.opTpIntervaloAdc2_000 = New VBLibrary.VB6OptionButton()
        Me.opTpIntervaloAdc2_001 = New VBLibrary.VB6OptionButton()
        Me.txESTpIntervVariavelDurAdc2 = New VBLibrary.VB6TextBox()
        Me.txeESTpIntervFx2Fim = New VBLibrary.VB6MaskEdBox()
        Me.txeESTpIntervFx2Ini = New VBLibrary.VB6MaskEdBox()
        Me.Label16 = New VBLibrary.VB6Label()
        Me.Label15 = New VBLibrary.VB6Label()
        Me.Label14 = New VBLibrary.VB6Label()
        Me.Frame5 = New VBLibrary.VB6Frame()
        Me.txESTpIntervVariavelDurAdc1 = New VBLibrary.VB6TextBox()
        Me.opTpIntervaloAdc1_001 = New VBLibrary.VB6OptionButton()
        Me.opTpIntervaloAdc1_000 = New VBLibrary.VB6OptionButton()
        Me.txeESTpIntervFx1Fim = New VBLibrary.VB6MaskEdBox()
        Me.txeESTpIntervFx1Ini = New VBLibrary.VB6MaskEdBox()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.Label12 = New VBLibrary.VB6Label()
        Me.Label13 = New VBLibrary.VB6Label()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.Frame3 = New VBLibrary.VB6Frame()
        Me.Frame11 = New VBLibrary.VB6Frame()
        Me.opTpIntervaloAdc5_000 = New VBLibrary.VB6OptionButton()
        Me.opTpIntervaloAdc5_001 = New VBLibrary.VB6OptionButton()
        Me.txESTpIntervVariavelDurAdc5 = New VBLibrary.VB6TextBox()
        Me.txeESTpIntervFx5Fim = New VBLibrary.VB6MaskEdBox()
        Me.txeESTpIntervFx5Ini = New VBLibrary.VB6MaskEdBox()
        Me.Label34 = New VBLibrary.VB6Label()
        Me.Label33 = New VBLibrary.VB6Label()
        Me.Label32 = New VBLibrary.VB6Label()
        Me.Label31 = New VBLibrary.VB6Label()
        Me.Frame10 = New VBLibrary.VB6Frame()
        Me.txESTpIntervVariavelDurAdc6 = New VBLibrary.VB6TextBox()
        Me.opTpIntervaloAdc6_001 = New VBLibrary.VB6OptionButton()
        Me.opTpIntervaloAdc6_000 = New VBLibrary.VB6OptionButton()
        Me.txeESTpIntervFx6Fim = New VBLibrary.VB6MaskEdBox()
        Me.txeESTpIntervFx6Ini = New VBLibrary.VB6MaskEdBox()
        Me.Label30 = New VBLibrary.VB6Label()
        Me.Label29 = New VBLibrary.VB6Label()
        Me.Label28 = New VBLibrary.VB6Label()
        Me.Frame9 = New VBLibrary.VB6Frame()
        Me.txESTpIntervVariavelDurAdc7 = New VBLibrary.VB6TextBox()
        Me.opTpIntervaloAdc7_001 = New VBLibrary.VB6OptionButton()
        Me.opTpIntervaloAdc7_000 = New VBLibrary.VB6OptionButton()
        Me.txeESTpIntervFx7Fim = New VBLibrary.VB6MaskEdBox()
        Me.txeESTpIntervFx7Ini = New VBLibrary.VB6MaskEdBox()
        Me.Label27 = New VBLibrary.VB6Label()
        Me.Label26 = New VBLibrary.VB6Label()
        Me.Label25 = New VBLibrary.VB6Label()
        Me.Frame4 = New VBLibrary.VB6Frame()
        Me.txESTpIntervVariavelDurAdc8 = New VBLibrary.VB6TextBox()
        Me.opTpIntervaloAdc8_001 = New VBLibrary.VB6OptionButton()
        Me.opTpIntervaloAdc8_000 = New VBLibrary.VB6OptionButton()
        Me.txeESTpIntervFx8Fim = New VBLibrary.VB6MaskEdBox()
        Me.txeESTpIntervFx8Ini = New VBLibrary.VB6MaskEdBox()
        Me.Label24 = New VBLibrary.VB6Label()
        Me.Label23 = New VBLibrary.VB6Label()
        Me.Label11 = New VBLibrary.VB6Label()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.opDiaDesc_001 = New VBLibrary.VB6OptionButton()
        Me.opDiaDesc_000 = New VBLibrary.VB6OptionButton()
        Me.cbDiaSem = New VBLibrary.VB6ComboBox()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.lblmsg = New VBLibrary.VB6Label()
        Me.Label9 = New VBLibrary.VB6Label()
        Me.Label10 = New VBLibrary.VB6Label()
        Me.grCot = New VBLibrary.VB6MSFlexGrid()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.stBar = New VBLibrary.VB6StatusBar()
        Me.stBar_Control = New System.Windows.Forms.StatusStrip()
        Me.stBar_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stBar_Panel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stBar_Panel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cmdVariavel = New VBLibrary.VB6CommandButton()
        Me.frEdicao.SuspendLayout()
        Me.Frame15.SuspendLayout()
        Me.Frame14.SuspendLayout()
        Me.Frame13.SuspendLayout()
        Me.Frame12.SuspendLayout()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.SSTab1_TabPage0.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.SSTab1_TabPage1.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame11.SuspendLayout()
        Me.Frame10.SuspendLayout()
        Me.Frame9.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stBar_Control.SuspendLayout()
        Me.SuspendLayout()
        '
        'frEdicao
        '
        Me.frEdicao.BackColor = System.Drawing.SystemColors.Control
        Me.frEdicao.Controls.Add(Me.Frame15)
        Me.frEdicao.Controls.Add(Me.Frame14)
        Me.frEdicao.Controls.Add(Me.Frame13)
        Me.frEdicao.Controls.Add(Me.Frame12)
        Me.frEdicao.Controls.Add(Me.SSTab1)
        Me.frEdicao.Controls.Add(Me.Frame1)
        Me.frEdicao.Controls.Add(Me.cbDiaSem)
        Me.frEdicao.Controls.Add(Me.Label1)
        Me.frEdicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frEdicao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEdicao.HelpContextID = 40104100
        Me.frEdicao.Location = New System.Drawing.Point(32, 116)
        Me.frEdicao.Name = "frEdicao"
        Me.frEdicao.Size = New System.Drawing.Size(649, 325)
        Me.frEdicao.TabIndex = 6
        Me.frEdicao.TabStop = False
        Me.frEdicao.Text = "<>"
        Me.frEdicao.Visible = False
        '
        'Frame15
        '
        Me.Frame15.BackColor = System.Drawing.SystemColors.Control
        Me.Frame15.Controls.Add(Me.opTpIntervaloAdc0_002)
        Me.Frame15.Controls.Add(Me.opTpIntervaloAdc0_001)
        Me.Frame15.Controls.Add(Me.opTpIntervaloAdc0_000)
        Me.Frame15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame15.Location = New System.Drawing.Point(471, 40)
        Me.Frame15.Name = "Frame15"
        Me.Frame15.Size = New System.Drawing.Size(170, 47)
        Me.Frame15.TabIndex = 107
        Me.Frame15.TabStop = False
        Me.Frame15.Text = "Intervalo Principal"
        '
        'opTpIntervaloAdc0_002
        '
        Me.opTpIntervaloAdc0_002.BackColor = System.Drawing.SystemColors.Control
        Me.opTpIntervaloAdc0_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpIntervaloAdc0_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpIntervaloAdc0_002.Location = New System.Drawing.Point(87, 14)
        Me.opTpIntervaloAdc0_002.Name = "opTpIntervaloAdc0_002"
        Me.opTpIntervaloAdc0_002.Size = New System.Drawing.Size(81, 15)
        Me.opTpIntervaloAdc0_002.TabIndex = 109
        Me.opTpIntervaloAdc0_002.Text = "Nenhum"
        Me.opTpIntervaloAdc0_002.UseVisualStyleBackColor = False
        '
        'opTpIntervaloAdc0_001
        '
        Me.opTpIntervaloAdc0_001.BackColor = System.Drawing.SystemColors.Control
        Me.opTpIntervaloAdc0_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpIntervaloAdc0_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpIntervaloAdc0_001.Location = New System.Drawing.Point(8, 28)
        Me.opTpIntervaloAdc0_001.Name = "opTpIntervaloAdc0_001"
        Me.opTpIntervaloAdc0_001.Size = New System.Drawing.Size(133, 15)
        Me.opTpIntervaloAdc0_001.TabIndex = 108
        Me.opTpIntervaloAdc0_001.Text = "Hor.Variável - Minutos"
        Me.opTpIntervaloAdc0_001.UseVisualStyleBackColor = False
        '
        'opTpIntervaloAdc0_000
        '
        Me.opTpIntervaloAdc0_000.BackColor = System.Drawing.SystemColors.Control
        Me.opTpIntervaloAdc0_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpIntervaloAdc0_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpIntervaloAdc0_000.Location = New System.Drawing.Point(8, 13)
        Me.opTpIntervaloAdc0_000.Name = "opTpIntervaloAdc0_000"
        Me.opTpIntervaloAdc0_000.Size = New System.Drawing.Size(69, 15)
        Me.opTpIntervaloAdc0_000.TabIndex = 107
        Me.opTpIntervaloAdc0_000.Text = "Hor. Fixo"
        Me.opTpIntervaloAdc0_000.UseVisualStyleBackColor = False
        '
        'Frame14
        '
        Me.Frame14.BackColor = System.Drawing.SystemColors.Control
        Me.Frame14.Controls.Add(Me.txHorasDia)
        Me.Frame14.Controls.Add(Me.txESdurJornada)
        Me.Frame14.Controls.Add(Me.Label35)
        Me.Frame14.Controls.Add(Me.Label37)
        Me.Frame14.Controls.Add(Me.Label6)
        Me.Frame14.Controls.Add(Me.Label36)
        Me.Frame14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame14.Location = New System.Drawing.Point(270, 40)
        Me.Frame14.Name = "Frame14"
        Me.Frame14.Size = New System.Drawing.Size(194, 93)
        Me.Frame14.TabIndex = 101
        Me.Frame14.TabStop = False
        '
        'txHorasDia
        '
        Me.txHorasDia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHorasDia.Location = New System.Drawing.Point(8, 28)
        Me.txHorasDia.MaxLength = 10
        Me.txHorasDia.Multiline = True
        Me.txHorasDia.Name = "txHorasDia"
        Me.txHorasDia.Size = New System.Drawing.Size(69, 19)
        Me.txHorasDia.TabIndex = 14
        Me.txHorasDia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txESdurJornada
        '
        Me.txESdurJornada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESdurJornada.Location = New System.Drawing.Point(8, 68)
        Me.txESdurJornada.MaxLength = 10
        Me.txESdurJornada.Multiline = True
        Me.txESdurJornada.Name = "txESdurJornada"
        Me.txESdurJornada.Size = New System.Drawing.Size(69, 19)
        Me.txESdurJornada.TabIndex = 15
        Me.txESdurJornada.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label35
        '
        Me.Label35.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.SystemColors.Window
        Me.Label35.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label35.Location = New System.Drawing.Point(5, 52)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(64, 13)
        Me.Label35.TabIndex = 105
        Me.Label35.Text = "Jornada Dia"
        '
        'Label37
        '
        Me.Label37.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.SystemColors.Window
        Me.Label37.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Blue
        Me.Label37.Location = New System.Drawing.Point(81, 71)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(50, 13)
        Me.Label37.TabIndex = 104
        Me.Label37.Text = "(Minutos)"
        '
        'Label6
        '
        Me.Label6.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Window
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(5, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 13)
        Me.Label6.TabIndex = 103
        Me.Label6.Text = "Jornada Dia"
        '
        'Label36
        '
        Me.Label36.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.SystemColors.Window
        Me.Label36.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Blue
        Me.Label36.Location = New System.Drawing.Point(80, 30)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(103, 13)
        Me.Label36.TabIndex = 102
        Me.Label36.Text = "(Horas com decimal)"
        '
        'Frame13
        '
        Me.Frame13.BackColor = System.Drawing.SystemColors.Control
        Me.Frame13.Controls.Add(Me.txeHoraFimT2)
        Me.Frame13.Controls.Add(Me.txeHoraInicT2)
        Me.Frame13.Controls.Add(Me.Label4)
        Me.Frame13.Controls.Add(Me.Label5)
        Me.Frame13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame13.Location = New System.Drawing.Point(20, 88)
        Me.Frame13.Name = "Frame13"
        Me.Frame13.Size = New System.Drawing.Size(241, 45)
        Me.Frame13.TabIndex = 98
        Me.Frame13.TabStop = False
        Me.Frame13.Text = "Turno 2"
        '
        'txeHoraFimT2
        '
        Me.txeHoraFimT2.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeHoraFimT2.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeHoraFimT2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeHoraFimT2.HidePromptOnLeave = True
        Me.txeHoraFimT2.Location = New System.Drawing.Point(176, 16)
        Me.txeHoraFimT2.Mask = "##:##"
        Me.txeHoraFimT2.Name = "txeHoraFimT2"
        Me.txeHoraFimT2.ResetOnPrompt = False
        Me.txeHoraFimT2.ResetOnSpace = False
        Me.txeHoraFimT2.Size = New System.Drawing.Size(49, 20)
        Me.txeHoraFimT2.TabIndex = 13
        Me.txeHoraFimT2.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txeHoraInicT2
        '
        Me.txeHoraInicT2.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeHoraInicT2.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeHoraInicT2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeHoraInicT2.HidePromptOnLeave = True
        Me.txeHoraInicT2.Location = New System.Drawing.Point(72, 16)
        Me.txeHoraInicT2.Mask = "##:##"
        Me.txeHoraInicT2.Name = "txeHoraInicT2"
        Me.txeHoraInicT2.ResetOnPrompt = False
        Me.txeHoraInicT2.ResetOnSpace = False
        Me.txeHoraInicT2.Size = New System.Drawing.Size(49, 20)
        Me.txeHoraInicT2.TabIndex = 12
        Me.txeHoraInicT2.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label4
        '
        Me.Label4.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Window
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(9, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 100
        Me.Label4.Text = "Hora Início"
        '
        'Label5
        '
        Me.Label5.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Window
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(124, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 13)
        Me.Label5.TabIndex = 99
        Me.Label5.Text = "Hora Fim"
        '
        'Frame12
        '
        Me.Frame12.BackColor = System.Drawing.SystemColors.Control
        Me.Frame12.Controls.Add(Me.txeHoraFimT1)
        Me.Frame12.Controls.Add(Me.txeHoraInicT1)
        Me.Frame12.Controls.Add(Me.Label2)
        Me.Frame12.Controls.Add(Me.Label3)
        Me.Frame12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame12.Location = New System.Drawing.Point(20, 40)
        Me.Frame12.Name = "Frame12"
        Me.Frame12.Size = New System.Drawing.Size(241, 45)
        Me.Frame12.TabIndex = 95
        Me.Frame12.TabStop = False
        Me.Frame12.Text = "Turno 1"
        '
        'txeHoraFimT1
        '
        Me.txeHoraFimT1.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeHoraFimT1.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeHoraFimT1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeHoraFimT1.HidePromptOnLeave = True
        Me.txeHoraFimT1.Location = New System.Drawing.Point(176, 16)
        Me.txeHoraFimT1.Mask = "##:##"
        Me.txeHoraFimT1.Name = "txeHoraFimT1"
        Me.txeHoraFimT1.ResetOnPrompt = False
        Me.txeHoraFimT1.ResetOnSpace = False
        Me.txeHoraFimT1.Size = New System.Drawing.Size(49, 20)
        Me.txeHoraFimT1.TabIndex = 11
        Me.txeHoraFimT1.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txeHoraInicT1
        '
        Me.txeHoraInicT1.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeHoraInicT1.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeHoraInicT1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeHoraInicT1.HidePromptOnLeave = True
        Me.txeHoraInicT1.Location = New System.Drawing.Point(72, 16)
        Me.txeHoraInicT1.Mask = "##:##"
        Me.txeHoraInicT1.Name = "txeHoraInicT1"
        Me.txeHoraInicT1.ResetOnPrompt = False
        Me.txeHoraInicT1.ResetOnSpace = False
        Me.txeHoraInicT1.Size = New System.Drawing.Size(49, 20)
        Me.txeHoraInicT1.TabIndex = 10
        Me.txeHoraInicT1.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label2
        '
        Me.Label2.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Window
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(9, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 97
        Me.Label2.Text = "Hora Início"
        '
        'Label3
        '
        Me.Label3.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Window
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(124, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 96
        Me.Label3.Text = "Hora Fim"
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
        Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab1.Location = New System.Drawing.Point(12, 144)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(631, 178)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.Tab = 0
        Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab1.TabIndex = 42
        Me.SSTab1.TabMaxWidth = 0.0!
        '
        'SSTab1_TabPage0
        '
        Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage0.Controls.Add(Me.Frame2)
        Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
        Me.SSTab1_TabPage0.Size = New System.Drawing.Size(623, 150)
        Me.SSTab1_TabPage0.TabIndex = 0
        Me.SSTab1_TabPage0.Text = "Intervalos Adicionais"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.Frame8)
        Me.Frame2.Controls.Add(Me.Frame7)
        Me.Frame2.Controls.Add(Me.Frame6)
        Me.Frame2.Controls.Add(Me.Frame5)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(12, 8)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(601, 137)
        Me.Frame2.TabIndex = 43
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "eSocial Intervalos Adicionais  (Intervalos diferentes do fim do turno 1 e início " & _
            "do turno 2)"
        '
        'Frame8
        '
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.Controls.Add(Me.opTpIntervaloAdc4_000)
        Me.Frame8.Controls.Add(Me.opTpIntervaloAdc4_001)
        Me.Frame8.Controls.Add(Me.txESTpIntervVariavelDurAdc4)
        Me.Frame8.Controls.Add(Me.txeESTpIntervFx4Fim)
        Me.Frame8.Controls.Add(Me.txeESTpIntervFx4Ini)
        Me.Frame8.Controls.Add(Me.Label20)
        Me.Frame8.Controls.Add(Me.Label19)
        Me.Frame8.Controls.Add(Me.Label22)
        Me.Frame8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame8.Location = New System.Drawing.Point(452, 16)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.Size = New System.Drawing.Size(141, 115)
        Me.Frame8.TabIndex = 63
        Me.Frame8.TabStop = False
        Me.Frame8.Text = "Interv.Adc. 4"
        '
        'opTpIntervaloAdc4_000
        '
        Me.opTpIntervaloAdc4_000.BackColor = System.Drawing.SystemColors.Control
        Me.opTpIntervaloAdc4_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpIntervaloAdc4_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpIntervaloAdc4_000.Location = New System.Drawing.Point(3, 16)
        Me.opTpIntervaloAdc4_000.Name = "opTpIntervaloAdc4_000"
        Me.opTpIntervaloAdc4_000.Size = New System.Drawing.Size(74, 16)
        Me.opTpIntervaloAdc4_000.TabIndex = 65
        Me.opTpIntervaloAdc4_000.TabStop = True
        Me.opTpIntervaloAdc4_000.Text = "Hor. Fixo"
        Me.opTpIntervaloAdc4_000.UseVisualStyleBackColor = False
        '
        'opTpIntervaloAdc4_001
        '
        Me.opTpIntervaloAdc4_001.BackColor = System.Drawing.SystemColors.Control
        Me.opTpIntervaloAdc4_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpIntervaloAdc4_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpIntervaloAdc4_001.Location = New System.Drawing.Point(4, 72)
        Me.opTpIntervaloAdc4_001.Name = "opTpIntervaloAdc4_001"
        Me.opTpIntervaloAdc4_001.Size = New System.Drawing.Size(135, 16)
        Me.opTpIntervaloAdc4_001.TabIndex = 64
        Me.opTpIntervaloAdc4_001.TabStop = True
        Me.opTpIntervaloAdc4_001.Text = " Hor.Variável - Minutos"
        Me.opTpIntervaloAdc4_001.UseVisualStyleBackColor = False
        '
        'txESTpIntervVariavelDurAdc4
        '
        Me.txESTpIntervVariavelDurAdc4.Enabled = False
        Me.txESTpIntervVariavelDurAdc4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESTpIntervVariavelDurAdc4.Location = New System.Drawing.Point(76, 91)
        Me.txESTpIntervVariavelDurAdc4.MaxLength = 3
        Me.txESTpIntervVariavelDurAdc4.Multiline = True
        Me.txESTpIntervVariavelDurAdc4.Name = "txESTpIntervVariavelDurAdc4"
        Me.txESTpIntervVariavelDurAdc4.Size = New System.Drawing.Size(57, 19)
        Me.txESTpIntervVariavelDurAdc4.TabIndex = 27
        Me.txESTpIntervVariavelDurAdc4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txeESTpIntervFx4Fim
        '
        Me.txeESTpIntervFx4Fim.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeESTpIntervFx4Fim.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeESTpIntervFx4Fim.Enabled = False
        Me.txeESTpIntervFx4Fim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeESTpIntervFx4Fim.HidePromptOnLeave = True
        Me.txeESTpIntervFx4Fim.Location = New System.Drawing.Point(84, 48)
        Me.txeESTpIntervFx4Fim.Mask = "##:##"
        Me.txeESTpIntervFx4Fim.Name = "txeESTpIntervFx4Fim"
        Me.txeESTpIntervFx4Fim.ResetOnPrompt = False
        Me.txeESTpIntervFx4Fim.ResetOnSpace = False
        Me.txeESTpIntervFx4Fim.Size = New System.Drawing.Size(49, 20)
        Me.txeESTpIntervFx4Fim.TabIndex = 23
        Me.txeESTpIntervFx4Fim.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txeESTpIntervFx4Ini
        '
        Me.txeESTpIntervFx4Ini.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeESTpIntervFx4Ini.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeESTpIntervFx4Ini.Enabled = False
        Me.txeESTpIntervFx4Ini.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeESTpIntervFx4Ini.HidePromptOnLeave = True
        Me.txeESTpIntervFx4Ini.Location = New System.Drawing.Point(28, 48)
        Me.txeESTpIntervFx4Ini.Mask = "##:##"
        Me.txeESTpIntervFx4Ini.Name = "txeESTpIntervFx4Ini"
        Me.txeESTpIntervFx4Ini.ResetOnPrompt = False
        Me.txeESTpIntervFx4Ini.ResetOnSpace = False
        Me.txeESTpIntervFx4Ini.Size = New System.Drawing.Size(49, 20)
        Me.txeESTpIntervFx4Ini.TabIndex = 22
        Me.txeESTpIntervFx4Ini.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label20
        '
        Me.Label20.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Window
        Me.Label20.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label20.Location = New System.Drawing.Point(81, 32)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(29, 13)
        Me.Label20.TabIndex = 68
        Me.Label20.Text = "Final"
        '
        'Label19
        '
        Me.Label19.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Window
        Me.Label19.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label19.Location = New System.Drawing.Point(25, 32)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(34, 13)
        Me.Label19.TabIndex = 67
        Me.Label19.Text = "Início"
        '
        'Label22
        '
        Me.Label22.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.SystemColors.Window
        Me.Label22.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label22.Location = New System.Drawing.Point(22, 94)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(51, 13)
        Me.Label22.TabIndex = 66
        Me.Label22.Text = " Duração"
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.opTpIntervaloAdc3_000)
        Me.Frame7.Controls.Add(Me.opTpIntervaloAdc3_001)
        Me.Frame7.Controls.Add(Me.txESTpIntervVariavelDurAdc3)
        Me.Frame7.Controls.Add(Me.txeESTpIntervFx3Fim)
        Me.Frame7.Controls.Add(Me.txeESTpIntervFx3Ini)
        Me.Frame7.Controls.Add(Me.Label18)
        Me.Frame7.Controls.Add(Me.Label17)
        Me.Frame7.Controls.Add(Me.Label21)
        Me.Frame7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(304, 16)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(141, 115)
        Me.Frame7.TabIndex = 57
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Interv.Adc. 3"
        '
        'opTpIntervaloAdc3_000
        '
        Me.opTpIntervaloAdc3_000.BackColor = System.Drawing.SystemColors.Control
        Me.opTpIntervaloAdc3_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpIntervaloAdc3_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpIntervaloAdc3_000.Location = New System.Drawing.Point(3, 16)
        Me.opTpIntervaloAdc3_000.Name = "opTpIntervaloAdc3_000"
        Me.opTpIntervaloAdc3_000.Size = New System.Drawing.Size(74, 16)
        Me.opTpIntervaloAdc3_000.TabIndex = 59
        Me.opTpIntervaloAdc3_000.TabStop = True
        Me.opTpIntervaloAdc3_000.Text = "Hor. Fixo"
        Me.opTpIntervaloAdc3_000.UseVisualStyleBackColor = False
        '
        'opTpIntervaloAdc3_001
        '
        Me.opTpIntervaloAdc3_001.BackColor = System.Drawing.SystemColors.Control
        Me.opTpIntervaloAdc3_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpIntervaloAdc3_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpIntervaloAdc3_001.Location = New System.Drawing.Point(4, 72)
        Me.opTpIntervaloAdc3_001.Name = "opTpIntervaloAdc3_001"
        Me.opTpIntervaloAdc3_001.Size = New System.Drawing.Size(135, 16)
        Me.opTpIntervaloAdc3_001.TabIndex = 58
        Me.opTpIntervaloAdc3_001.TabStop = True
        Me.opTpIntervaloAdc3_001.Text = " Hor.Variável - Minutos"
        Me.opTpIntervaloAdc3_001.UseVisualStyleBackColor = False
        '
        'txESTpIntervVariavelDurAdc3
        '
        Me.txESTpIntervVariavelDurAdc3.Enabled = False
        Me.txESTpIntervVariavelDurAdc3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESTpIntervVariavelDurAdc3.Location = New System.Drawing.Point(76, 91)
        Me.txESTpIntervVariavelDurAdc3.MaxLength = 3
        Me.txESTpIntervVariavelDurAdc3.Multiline = True
        Me.txESTpIntervVariavelDurAdc3.Name = "txESTpIntervVariavelDurAdc3"
        Me.txESTpIntervVariavelDurAdc3.Size = New System.Drawing.Size(57, 19)
        Me.txESTpIntervVariavelDurAdc3.TabIndex = 26
        Me.txESTpIntervVariavelDurAdc3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txeESTpIntervFx3Fim
        '
        Me.txeESTpIntervFx3Fim.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeESTpIntervFx3Fim.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeESTpIntervFx3Fim.Enabled = False
        Me.txeESTpIntervFx3Fim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeESTpIntervFx3Fim.HidePromptOnLeave = True
        Me.txeESTpIntervFx3Fim.Location = New System.Drawing.Point(84, 48)
        Me.txeESTpIntervFx3Fim.Mask = "##:##"
        Me.txeESTpIntervFx3Fim.Name = "txeESTpIntervFx3Fim"
        Me.txeESTpIntervFx3Fim.ResetOnPrompt = False
        Me.txeESTpIntervFx3Fim.ResetOnSpace = False
        Me.txeESTpIntervFx3Fim.Size = New System.Drawing.Size(49, 20)
        Me.txeESTpIntervFx3Fim.TabIndex = 21
        Me.txeESTpIntervFx3Fim.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txeESTpIntervFx3Ini
        '
        Me.txeESTpIntervFx3Ini.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeESTpIntervFx3Ini.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeESTpIntervFx3Ini.Enabled = False
        Me.txeESTpIntervFx3Ini.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeESTpIntervFx3Ini.HidePromptOnLeave = True
        Me.txeESTpIntervFx3Ini.Location = New System.Drawing.Point(28, 48)
        Me.txeESTpIntervFx3Ini.Mask = "##:##"
        Me.txeESTpIntervFx3Ini.Name = "txeESTpIntervFx3Ini"
        Me.txeESTpIntervFx3Ini.ResetOnPrompt = False
        Me.txeESTpIntervFx3Ini.ResetOnSpace = False
        Me.txeESTpIntervFx3Ini.Size = New System.Drawing.Size(49, 20)
        Me.txeESTpIntervFx3Ini.TabIndex = 20
        Me.txeESTpIntervFx3Ini.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label18
        '
        Me.Label18.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Window
        Me.Label18.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label18.Location = New System.Drawing.Point(81, 32)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(29, 13)
        Me.Label18.TabIndex = 62
        Me.Label18.Text = "Final"
        '
        'Label17
        '
        Me.Label17.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Window
        Me.Label17.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label17.Location = New System.Drawing.Point(25, 32)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(34, 13)
        Me.Label17.TabIndex = 61
        Me.Label17.Text = "Início"
        '
        'Label21
        '
        Me.Label21.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.Window
        Me.Label21.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Location = New System.Drawing.Point(22, 94)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(51, 13)
        Me.Label21.TabIndex = 60
        Me.Label21.Text = " Duração"
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.opTpIntervaloAdc2_000)
        Me.Frame6.Controls.Add(Me.opTpIntervaloAdc2_001)
        Me.Frame6.Controls.Add(Me.txESTpIntervVariavelDurAdc2)
        Me.Frame6.Controls.Add(Me.txeESTpIntervFx2Fim)
        Me.Frame6.Controls.Add(Me.txeESTpIntervFx2Ini)
        Me.Frame6.Controls.Add(Me.Label16)
        Me.Frame6.Controls.Add(Me.Label15)
        Me.Frame6.Controls.Add(Me.Label14)
        Me.Frame6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(156, 16)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Size = New System.Drawing.Size(141, 115)
        Me.Frame6.TabIndex = 51
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Interv.Adc. 2"
        '
        'opTpIntervaloAdc2_000
        '
        Me.opTpIntervaloAdc2_000.BackColor = System.Drawing.SystemColors.Control
        Me.opTpIntervaloAdc2_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpIntervaloAdc2_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpIntervaloAdc2_000.Location = New System.Drawing.Point(3, 16)
        Me.opTpIntervaloAdc2_000.Name = "opTpIntervaloAdc2_000"
        Me.opTpIntervaloAdc2_000.Size = New System.Drawing.Size(74, 16)
        Me.opTpIntervaloAdc2_000.TabIndex = 53
        Me.opTpIntervaloAdc2_000.TabStop = True
        Me.opTpIntervaloAdc2_000.Text = "Hor. Fixo"
        Me.opTpIntervaloAdc2_000.UseVisualStyleBackColor = False
        '
        'opTpIntervaloAdc2_001
        '
        Me.opTpIntervaloAdc2_001.BackColor = System.Drawing.SystemColors.Control
        Me.opTpIntervaloAdc2_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpIntervaloAdc2_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpIntervaloAdc2_001.Location = New System.Drawing.Point(4, 72)
        Me.opTpIntervaloAdc2_001.Name = "opTpIntervaloAdc2_001"
        Me.opTpIntervaloAdc2_001.Size = New System.Drawing.Size(135, 16)
        Me.opTpIntervaloAdc2_001.TabIndex = 52
        Me.opTpIntervaloAdc2_001.TabStop = True
        Me.opTpIntervaloAdc2_001.Text = " Hor.Variável - Minutos"
        Me.opTpIntervaloAdc2_001.UseVisualStyleBackColor = False
        '
        'txESTpIntervVariavelDurAdc2
        '
        Me.txESTpIntervVariavelDurAdc2.Enabled = False
        Me.txESTpIntervVariavelDurAdc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESTpIntervVariavelDurAdc2.Location = New System.Drawing.Point(76, 91)
        Me.txESTpIntervVariavelDurAdc2.MaxLength = 3
        Me.txESTpIntervVariavelDurAdc2.Multiline = True
        Me.txESTpIntervVariavelDurAdc2.Name = "txESTpIntervVariavelDurAdc2"
        Me.txESTpIntervVariavelDurAdc2.Size = New System.Drawing.Size(57, 19)
        Me.txESTpIntervVariavelDurAdc2.TabIndex = 25
        Me.txESTpIntervVariavelDurAdc2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txeESTpIntervFx2Fim
        '
        Me.txeESTpIntervFx2Fim.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeESTpIntervFx2Fim.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeESTpIntervFx2Fim.Enabled = False
        Me.txeESTpIntervFx2Fim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeESTpIntervFx2Fim.HidePromptOnLeave = True
        Me.txeESTpIntervFx2Fim.Location = New System.Drawing.Point(84, 48)
        Me.txeESTpIntervFx2Fim.Mask = "##:##"
        Me.txeESTpIntervFx2Fim.Name = "txeESTpIntervFx2Fim"
        Me.txeESTpIntervFx2Fim.ResetOnPrompt = False
        Me.txeESTpIntervFx2Fim.ResetOnSpace = False
        Me.txeESTpIntervFx2Fim.Size = New System.Drawing.Size(49, 20)
        Me.txeESTpIntervFx2Fim.TabIndex = 19
        Me.txeESTpIntervFx2Fim.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txeESTpIntervFx2Ini
        '
        Me.txeESTpIntervFx2Ini.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeESTpIntervFx2Ini.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeESTpIntervFx2Ini.Enabled = False
        Me.txeESTpIntervFx2Ini.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeESTpIntervFx2Ini.HidePromptOnLeave = True
        Me.txeESTpIntervFx2Ini.Location = New System.Drawing.Point(28, 48)
        Me.txeESTpIntervFx2Ini.Mask = "##:##"
        Me.txeESTpIntervFx2Ini.Name = "txeESTpIntervFx2Ini"
        Me.txeESTpIntervFx2Ini.ResetOnPrompt = False
        Me.txeESTpIntervFx2Ini.ResetOnSpace = False
        Me.txeESTpIntervFx2Ini.Size = New System.Drawing.Size(49, 20)
        Me.txeESTpIntervFx2Ini.TabIndex = 18
        Me.txeESTpIntervFx2Ini.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label16
        '
        Me.Label16.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Window
        Me.Label16.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label16.Location = New System.Drawing.Point(81, 32)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(29, 13)
        Me.Label16.TabIndex = 56
        Me.Label16.Text = "Final"
        '
        'Label15
        '
        Me.Label15.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Window
        Me.Label15.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(25, 32)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(34, 13)
        Me.Label15.TabIndex = 55
        Me.Label15.Text = "Início"
        '
        'Label14
        '
        Me.Label14.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Window
        Me.Label14.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(22, 94)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(51, 13)
        Me.Label14.TabIndex = 54
        Me.Label14.Text = " Duração"
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.txESTpIntervVariavelDurAdc1)
        Me.Frame5.Controls.Add(Me.opTpIntervaloAdc1_001)
        Me.Frame5.Controls.Add(Me.opTpIntervaloAdc1_000)
        Me.Frame5.Controls.Add(Me.txeESTpIntervFx1Fim)
        Me.Frame5.Controls.Add(Me.txeESTpIntervFx1Ini)
        Me.Frame5.Controls.Add(Me.Label8)
        Me.Frame5.Controls.Add(Me.Label12)
        Me.Frame5.Controls.Add(Me.Label13)
        Me.Frame5.Controls.Add(Me.Label7)
        Me.Frame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(8, 16)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(141, 115)
        Me.Frame5.TabIndex = 44
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Interv.Adc. 1"
        '
        'txESTpIntervVariavelDurAdc1
        '
        Me.txESTpIntervVariavelDurAdc1.Enabled = False
        Me.txESTpIntervVariavelDurAdc1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESTpIntervVariavelDurAdc1.Location = New System.Drawing.Point(76, 91)
        Me.txESTpIntervVariavelDurAdc1.MaxLength = 3
        Me.txESTpIntervVariavelDurAdc1.Multiline = True
        Me.txESTpIntervVariavelDurAdc1.Name = "txESTpIntervVariavelDurAdc1"
        Me.txESTpIntervVariavelDurAdc1.Size = New System.Drawing.Size(57, 19)
        Me.txESTpIntervVariavelDurAdc1.TabIndex = 24
        Me.txESTpIntervVariavelDurAdc1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'opTpIntervaloAdc1_001
        '
        Me.opTpIntervaloAdc1_001.BackColor = System.Drawing.SystemColors.Control
        Me.opTpIntervaloAdc1_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpIntervaloAdc1_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpIntervaloAdc1_001.Location = New System.Drawing.Point(4, 72)
        Me.opTpIntervaloAdc1_001.Name = "opTpIntervaloAdc1_001"
        Me.opTpIntervaloAdc1_001.Size = New System.Drawing.Size(135, 16)
        Me.opTpIntervaloAdc1_001.TabIndex = 46
        Me.opTpIntervaloAdc1_001.TabStop = True
        Me.opTpIntervaloAdc1_001.Text = " Hor.Variável - Minutos"
        Me.opTpIntervaloAdc1_001.UseVisualStyleBackColor = False
        '
        'opTpIntervaloAdc1_000
        '
        Me.opTpIntervaloAdc1_000.BackColor = System.Drawing.SystemColors.Control
        Me.opTpIntervaloAdc1_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpIntervaloAdc1_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpIntervaloAdc1_000.Location = New System.Drawing.Point(3, 16)
        Me.opTpIntervaloAdc1_000.Name = "opTpIntervaloAdc1_000"
        Me.opTpIntervaloAdc1_000.Size = New System.Drawing.Size(74, 16)
        Me.opTpIntervaloAdc1_000.TabIndex = 45
        Me.opTpIntervaloAdc1_000.TabStop = True
        Me.opTpIntervaloAdc1_000.Text = "Hor. Fixo"
        Me.opTpIntervaloAdc1_000.UseVisualStyleBackColor = False
        '
        'txeESTpIntervFx1Fim
        '
        Me.txeESTpIntervFx1Fim.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeESTpIntervFx1Fim.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeESTpIntervFx1Fim.Enabled = False
        Me.txeESTpIntervFx1Fim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeESTpIntervFx1Fim.HidePromptOnLeave = True
        Me.txeESTpIntervFx1Fim.Location = New System.Drawing.Point(84, 48)
        Me.txeESTpIntervFx1Fim.Mask = "##:##"
        Me.txeESTpIntervFx1Fim.Name = "txeESTpIntervFx1Fim"
        Me.txeESTpIntervFx1Fim.ResetOnPrompt = False
        Me.txeESTpIntervFx1Fim.ResetOnSpace = False
        Me.txeESTpIntervFx1Fim.Size = New System.Drawing.Size(49, 20)
        Me.txeESTpIntervFx1Fim.TabIndex = 17
        Me.txeESTpIntervFx1Fim.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txeESTpIntervFx1Ini
        '
        Me.txeESTpIntervFx1Ini.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeESTpIntervFx1Ini.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeESTpIntervFx1Ini.Enabled = False
        Me.txeESTpIntervFx1Ini.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeESTpIntervFx1Ini.HidePromptOnLeave = True
        Me.txeESTpIntervFx1Ini.Location = New System.Drawing.Point(28, 48)
        Me.txeESTpIntervFx1Ini.Mask = "##:##"
        Me.txeESTpIntervFx1Ini.Name = "txeESTpIntervFx1Ini"
        Me.txeESTpIntervFx1Ini.ResetOnPrompt = False
        Me.txeESTpIntervFx1Ini.ResetOnSpace = False
        Me.txeESTpIntervFx1Ini.Size = New System.Drawing.Size(49, 20)
        Me.txeESTpIntervFx1Ini.TabIndex = 16
        Me.txeESTpIntervFx1Ini.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label8
        '
        Me.Label8.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Window
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(22, 94)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 13)
        Me.Label8.TabIndex = 50
        Me.Label8.Text = " Duração"
        '
        'Label12
        '
        Me.Label12.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Window
        Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(82, 32)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 13)
        Me.Label12.TabIndex = 49
        Me.Label12.Text = "Final"
        '
        'Label13
        '
        Me.Label13.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Window
        Me.Label13.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(25, 32)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(34, 13)
        Me.Label13.TabIndex = 48
        Me.Label13.Text = "Início"
        '
        'Label7
        '
        Me.Label7.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Window
        Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(96, 72)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(0, 13)
        Me.Label7.TabIndex = 47
        '
        'SSTab1_TabPage1
        '
        Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage1.Controls.Add(Me.Frame3)
        Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
        Me.SSTab1_TabPage1.Size = New System.Drawing.Size(623, 150)
        Me.SSTab1_TabPage1.TabIndex = 1
        Me.SSTab1_TabPage1.Text = "Intervalos Adicionais"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.Frame11)
        Me.Frame3.Controls.Add(Me.Frame10)
        Me.Frame3.Controls.Add(Me.Frame9)
        Me.Frame3.Controls.Add(Me.Frame4)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(12, 8)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(601, 137)
        Me.Frame3.TabIndex = 69
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "eSocial Intervalos Adicionais  (Intervalos diferentes do fim do turno 1 e início " & _
            "do turno 2)"
        '
        'Frame11
        '
        Me.Frame11.BackColor = System.Drawing.SystemColors.Control
        Me.Frame11.Controls.Add(Me.opTpIntervaloAdc5_000)
        Me.Frame11.Controls.Add(Me.opTpIntervaloAdc5_001)
        Me.Frame11.Controls.Add(Me.txESTpIntervVariavelDurAdc5)
        Me.Frame11.Controls.Add(Me.txeESTpIntervFx5Fim)
        Me.Frame11.Controls.Add(Me.txeESTpIntervFx5Ini)
        Me.Frame11.Controls.Add(Me.Label34)
        Me.Frame11.Controls.Add(Me.Label33)
        Me.Frame11.Controls.Add(Me.Label32)
        Me.Frame11.Controls.Add(Me.Label31)
        Me.Frame11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame11.Location = New System.Drawing.Point(8, 16)
        Me.Frame11.Name = "Frame11"
        Me.Frame11.Size = New System.Drawing.Size(141, 116)
        Me.Frame11.TabIndex = 88
        Me.Frame11.TabStop = False
        Me.Frame11.Text = "Interv.Adc. 5"
        '
        'opTpIntervaloAdc5_000
        '
        Me.opTpIntervaloAdc5_000.BackColor = System.Drawing.SystemColors.Control
        Me.opTpIntervaloAdc5_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpIntervaloAdc5_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpIntervaloAdc5_000.Location = New System.Drawing.Point(3, 16)
        Me.opTpIntervaloAdc5_000.Name = "opTpIntervaloAdc5_000"
        Me.opTpIntervaloAdc5_000.Size = New System.Drawing.Size(69, 16)
        Me.opTpIntervaloAdc5_000.TabIndex = 90
        Me.opTpIntervaloAdc5_000.TabStop = True
        Me.opTpIntervaloAdc5_000.Text = "Hor. Fixo"
        Me.opTpIntervaloAdc5_000.UseVisualStyleBackColor = False
        '
        'opTpIntervaloAdc5_001
        '
        Me.opTpIntervaloAdc5_001.BackColor = System.Drawing.SystemColors.Control
        Me.opTpIntervaloAdc5_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpIntervaloAdc5_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpIntervaloAdc5_001.Location = New System.Drawing.Point(4, 72)
        Me.opTpIntervaloAdc5_001.Name = "opTpIntervaloAdc5_001"
        Me.opTpIntervaloAdc5_001.Size = New System.Drawing.Size(135, 16)
        Me.opTpIntervaloAdc5_001.TabIndex = 89
        Me.opTpIntervaloAdc5_001.TabStop = True
        Me.opTpIntervaloAdc5_001.Text = " Hor.Variável - Minutos"
        Me.opTpIntervaloAdc5_001.UseVisualStyleBackColor = False
        '
        'txESTpIntervVariavelDurAdc5
        '
        Me.txESTpIntervVariavelDurAdc5.Enabled = False
        Me.txESTpIntervVariavelDurAdc5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESTpIntervVariavelDurAdc5.Location = New System.Drawing.Point(76, 91)
        Me.txESTpIntervVariavelDurAdc5.MaxLength = 3
        Me.txESTpIntervVariavelDurAdc5.Multiline = True
        Me.txESTpIntervVariavelDurAdc5.Name = "txESTpIntervVariavelDurAdc5"
        Me.txESTpIntervVariavelDurAdc5.Size = New System.Drawing.Size(57, 19)
        Me.txESTpIntervVariavelDurAdc5.TabIndex = 36
        Me.txESTpIntervVariavelDurAdc5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txeESTpIntervFx5Fim
        '
        Me.txeESTpIntervFx5Fim.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeESTpIntervFx5Fim.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeESTpIntervFx5Fim.Enabled = False
        Me.txeESTpIntervFx5Fim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeESTpIntervFx5Fim.HidePromptOnLeave = True
        Me.txeESTpIntervFx5Fim.Location = New System.Drawing.Point(84, 48)
        Me.txeESTpIntervFx5Fim.Mask = "##:##"
        Me.txeESTpIntervFx5Fim.Name = "txeESTpIntervFx5Fim"
        Me.txeESTpIntervFx5Fim.ResetOnPrompt = False
        Me.txeESTpIntervFx5Fim.ResetOnSpace = False
        Me.txeESTpIntervFx5Fim.Size = New System.Drawing.Size(49, 20)
        Me.txeESTpIntervFx5Fim.TabIndex = 29
        Me.txeESTpIntervFx5Fim.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txeESTpIntervFx5Ini
        '
        Me.txeESTpIntervFx5Ini.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeESTpIntervFx5Ini.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeESTpIntervFx5Ini.Enabled = False
        Me.txeESTpIntervFx5Ini.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeESTpIntervFx5Ini.HidePromptOnLeave = True
        Me.txeESTpIntervFx5Ini.Location = New System.Drawing.Point(28, 48)
        Me.txeESTpIntervFx5Ini.Mask = "##:##"
        Me.txeESTpIntervFx5Ini.Name = "txeESTpIntervFx5Ini"
        Me.txeESTpIntervFx5Ini.ResetOnPrompt = False
        Me.txeESTpIntervFx5Ini.ResetOnSpace = False
        Me.txeESTpIntervFx5Ini.Size = New System.Drawing.Size(49, 20)
        Me.txeESTpIntervFx5Ini.TabIndex = 28
        Me.txeESTpIntervFx5Ini.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label34
        '
        Me.Label34.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.SystemColors.Window
        Me.Label34.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Blue
        Me.Label34.Location = New System.Drawing.Point(96, 72)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(0, 13)
        Me.Label34.TabIndex = 94
        '
        'Label33
        '
        Me.Label33.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.SystemColors.Window
        Me.Label33.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label33.Location = New System.Drawing.Point(25, 32)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(34, 13)
        Me.Label33.TabIndex = 93
        Me.Label33.Text = "Início"
        '
        'Label32
        '
        Me.Label32.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.SystemColors.Window
        Me.Label32.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label32.Location = New System.Drawing.Point(82, 32)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(29, 13)
        Me.Label32.TabIndex = 92
        Me.Label32.Text = "Final"
        '
        'Label31
        '
        Me.Label31.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.SystemColors.Window
        Me.Label31.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label31.Location = New System.Drawing.Point(22, 94)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(51, 13)
        Me.Label31.TabIndex = 91
        Me.Label31.Text = " Duração"
        '
        'Frame10
        '
        Me.Frame10.BackColor = System.Drawing.SystemColors.Control
        Me.Frame10.Controls.Add(Me.txESTpIntervVariavelDurAdc6)
        Me.Frame10.Controls.Add(Me.opTpIntervaloAdc6_001)
        Me.Frame10.Controls.Add(Me.opTpIntervaloAdc6_000)
        Me.Frame10.Controls.Add(Me.txeESTpIntervFx6Fim)
        Me.Frame10.Controls.Add(Me.txeESTpIntervFx6Ini)
        Me.Frame10.Controls.Add(Me.Label30)
        Me.Frame10.Controls.Add(Me.Label29)
        Me.Frame10.Controls.Add(Me.Label28)
        Me.Frame10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame10.Location = New System.Drawing.Point(156, 16)
        Me.Frame10.Name = "Frame10"
        Me.Frame10.Size = New System.Drawing.Size(141, 116)
        Me.Frame10.TabIndex = 82
        Me.Frame10.TabStop = False
        Me.Frame10.Text = "Interv.Adc. 6"
        '
        'txESTpIntervVariavelDurAdc6
        '
        Me.txESTpIntervVariavelDurAdc6.Enabled = False
        Me.txESTpIntervVariavelDurAdc6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESTpIntervVariavelDurAdc6.Location = New System.Drawing.Point(76, 91)
        Me.txESTpIntervVariavelDurAdc6.MaxLength = 3
        Me.txESTpIntervVariavelDurAdc6.Multiline = True
        Me.txESTpIntervVariavelDurAdc6.Name = "txESTpIntervVariavelDurAdc6"
        Me.txESTpIntervVariavelDurAdc6.Size = New System.Drawing.Size(57, 19)
        Me.txESTpIntervVariavelDurAdc6.TabIndex = 37
        Me.txESTpIntervVariavelDurAdc6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'opTpIntervaloAdc6_001
        '
        Me.opTpIntervaloAdc6_001.BackColor = System.Drawing.SystemColors.Control
        Me.opTpIntervaloAdc6_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpIntervaloAdc6_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpIntervaloAdc6_001.Location = New System.Drawing.Point(4, 72)
        Me.opTpIntervaloAdc6_001.Name = "opTpIntervaloAdc6_001"
        Me.opTpIntervaloAdc6_001.Size = New System.Drawing.Size(135, 16)
        Me.opTpIntervaloAdc6_001.TabIndex = 84
        Me.opTpIntervaloAdc6_001.TabStop = True
        Me.opTpIntervaloAdc6_001.Text = " Hor.Variável - Minutos"
        Me.opTpIntervaloAdc6_001.UseVisualStyleBackColor = False
        '
        'opTpIntervaloAdc6_000
        '
        Me.opTpIntervaloAdc6_000.BackColor = System.Drawing.SystemColors.Control
        Me.opTpIntervaloAdc6_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpIntervaloAdc6_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpIntervaloAdc6_000.Location = New System.Drawing.Point(3, 16)
        Me.opTpIntervaloAdc6_000.Name = "opTpIntervaloAdc6_000"
        Me.opTpIntervaloAdc6_000.Size = New System.Drawing.Size(69, 16)
        Me.opTpIntervaloAdc6_000.TabIndex = 83
        Me.opTpIntervaloAdc6_000.TabStop = True
        Me.opTpIntervaloAdc6_000.Text = "Hor. Fixo"
        Me.opTpIntervaloAdc6_000.UseVisualStyleBackColor = False
        '
        'txeESTpIntervFx6Fim
        '
        Me.txeESTpIntervFx6Fim.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeESTpIntervFx6Fim.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeESTpIntervFx6Fim.Enabled = False
        Me.txeESTpIntervFx6Fim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeESTpIntervFx6Fim.HidePromptOnLeave = True
        Me.txeESTpIntervFx6Fim.Location = New System.Drawing.Point(84, 48)
        Me.txeESTpIntervFx6Fim.Mask = "##:##"
        Me.txeESTpIntervFx6Fim.Name = "txeESTpIntervFx6Fim"
        Me.txeESTpIntervFx6Fim.ResetOnPrompt = False
        Me.txeESTpIntervFx6Fim.ResetOnSpace = False
        Me.txeESTpIntervFx6Fim.Size = New System.Drawing.Size(49, 20)
        Me.txeESTpIntervFx6Fim.TabIndex = 31
        Me.txeESTpIntervFx6Fim.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txeESTpIntervFx6Ini
        '
        Me.txeESTpIntervFx6Ini.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeESTpIntervFx6Ini.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeESTpIntervFx6Ini.Enabled = False
        Me.txeESTpIntervFx6Ini.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeESTpIntervFx6Ini.HidePromptOnLeave = True
        Me.txeESTpIntervFx6Ini.Location = New System.Drawing.Point(28, 48)
        Me.txeESTpIntervFx6Ini.Mask = "##:##"
        Me.txeESTpIntervFx6Ini.Name = "txeESTpIntervFx6Ini"
        Me.txeESTpIntervFx6Ini.ResetOnPrompt = False
        Me.txeESTpIntervFx6Ini.ResetOnSpace = False
        Me.txeESTpIntervFx6Ini.Size = New System.Drawing.Size(49, 20)
        Me.txeESTpIntervFx6Ini.TabIndex = 30
        Me.txeESTpIntervFx6Ini.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label30
        '
        Me.Label30.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.SystemColors.Window
        Me.Label30.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label30.Location = New System.Drawing.Point(22, 94)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(51, 13)
        Me.Label30.TabIndex = 87
        Me.Label30.Text = " Duração"
        '
        'Label29
        '
        Me.Label29.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.SystemColors.Window
        Me.Label29.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label29.Location = New System.Drawing.Point(25, 32)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(34, 13)
        Me.Label29.TabIndex = 86
        Me.Label29.Text = "Início"
        '
        'Label28
        '
        Me.Label28.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.SystemColors.Window
        Me.Label28.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label28.Location = New System.Drawing.Point(81, 32)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(29, 13)
        Me.Label28.TabIndex = 85
        Me.Label28.Text = "Final"
        '
        'Frame9
        '
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.Controls.Add(Me.txESTpIntervVariavelDurAdc7)
        Me.Frame9.Controls.Add(Me.opTpIntervaloAdc7_001)
        Me.Frame9.Controls.Add(Me.opTpIntervaloAdc7_000)
        Me.Frame9.Controls.Add(Me.txeESTpIntervFx7Fim)
        Me.Frame9.Controls.Add(Me.txeESTpIntervFx7Ini)
        Me.Frame9.Controls.Add(Me.Label27)
        Me.Frame9.Controls.Add(Me.Label26)
        Me.Frame9.Controls.Add(Me.Label25)
        Me.Frame9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame9.Location = New System.Drawing.Point(304, 16)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.Size = New System.Drawing.Size(141, 116)
        Me.Frame9.TabIndex = 76
        Me.Frame9.TabStop = False
        Me.Frame9.Text = "Interv.Adc. 7"
        '
        'txESTpIntervVariavelDurAdc7
        '
        Me.txESTpIntervVariavelDurAdc7.Enabled = False
        Me.txESTpIntervVariavelDurAdc7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESTpIntervVariavelDurAdc7.Location = New System.Drawing.Point(76, 91)
        Me.txESTpIntervVariavelDurAdc7.MaxLength = 3
        Me.txESTpIntervVariavelDurAdc7.Multiline = True
        Me.txESTpIntervVariavelDurAdc7.Name = "txESTpIntervVariavelDurAdc7"
        Me.txESTpIntervVariavelDurAdc7.Size = New System.Drawing.Size(57, 19)
        Me.txESTpIntervVariavelDurAdc7.TabIndex = 38
        Me.txESTpIntervVariavelDurAdc7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'opTpIntervaloAdc7_001
        '
        Me.opTpIntervaloAdc7_001.BackColor = System.Drawing.SystemColors.Control
        Me.opTpIntervaloAdc7_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpIntervaloAdc7_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpIntervaloAdc7_001.Location = New System.Drawing.Point(4, 72)
        Me.opTpIntervaloAdc7_001.Name = "opTpIntervaloAdc7_001"
        Me.opTpIntervaloAdc7_001.Size = New System.Drawing.Size(135, 16)
        Me.opTpIntervaloAdc7_001.TabIndex = 78
        Me.opTpIntervaloAdc7_001.TabStop = True
        Me.opTpIntervaloAdc7_001.Text = " Hor.Variável - Minutos"
        Me.opTpIntervaloAdc7_001.UseVisualStyleBackColor = False
        '
        'opTpIntervaloAdc7_000
        '
        Me.opTpIntervaloAdc7_000.BackColor = System.Drawing.SystemColors.Control
        Me.opTpIntervaloAdc7_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpIntervaloAdc7_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpIntervaloAdc7_000.Location = New System.Drawing.Point(3, 16)
        Me.opTpIntervaloAdc7_000.Name = "opTpIntervaloAdc7_000"
        Me.opTpIntervaloAdc7_000.Size = New System.Drawing.Size(69, 16)
        Me.opTpIntervaloAdc7_000.TabIndex = 77
        Me.opTpIntervaloAdc7_000.TabStop = True
        Me.opTpIntervaloAdc7_000.Text = "Hor. Fixo"
        Me.opTpIntervaloAdc7_000.UseVisualStyleBackColor = False
        '
        'txeESTpIntervFx7Fim
        '
        Me.txeESTpIntervFx7Fim.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeESTpIntervFx7Fim.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeESTpIntervFx7Fim.Enabled = False
        Me.txeESTpIntervFx7Fim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeESTpIntervFx7Fim.HidePromptOnLeave = True
        Me.txeESTpIntervFx7Fim.Location = New System.Drawing.Point(84, 48)
        Me.txeESTpIntervFx7Fim.Mask = "##:##"
        Me.txeESTpIntervFx7Fim.Name = "txeESTpIntervFx7Fim"
        Me.txeESTpIntervFx7Fim.ResetOnPrompt = False
        Me.txeESTpIntervFx7Fim.ResetOnSpace = False
        Me.txeESTpIntervFx7Fim.Size = New System.Drawing.Size(49, 20)
        Me.txeESTpIntervFx7Fim.TabIndex = 33
        Me.txeESTpIntervFx7Fim.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txeESTpIntervFx7Ini
        '
        Me.txeESTpIntervFx7Ini.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeESTpIntervFx7Ini.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeESTpIntervFx7Ini.Enabled = False
        Me.txeESTpIntervFx7Ini.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeESTpIntervFx7Ini.HidePromptOnLeave = True
        Me.txeESTpIntervFx7Ini.Location = New System.Drawing.Point(28, 48)
        Me.txeESTpIntervFx7Ini.Mask = "##:##"
        Me.txeESTpIntervFx7Ini.Name = "txeESTpIntervFx7Ini"
        Me.txeESTpIntervFx7Ini.ResetOnPrompt = False
        Me.txeESTpIntervFx7Ini.ResetOnSpace = False
        Me.txeESTpIntervFx7Ini.Size = New System.Drawing.Size(49, 20)
        Me.txeESTpIntervFx7Ini.TabIndex = 32
        Me.txeESTpIntervFx7Ini.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label27
        '
        Me.Label27.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.SystemColors.Window
        Me.Label27.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label27.Location = New System.Drawing.Point(22, 94)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(51, 13)
        Me.Label27.TabIndex = 81
        Me.Label27.Text = " Duração"
        '
        'Label26
        '
        Me.Label26.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.SystemColors.Window
        Me.Label26.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label26.Location = New System.Drawing.Point(25, 32)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(34, 13)
        Me.Label26.TabIndex = 80
        Me.Label26.Text = "Início"
        '
        'Label25
        '
        Me.Label25.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.SystemColors.Window
        Me.Label25.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label25.Location = New System.Drawing.Point(81, 32)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(29, 13)
        Me.Label25.TabIndex = 79
        Me.Label25.Text = "Final"
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.txESTpIntervVariavelDurAdc8)
        Me.Frame4.Controls.Add(Me.opTpIntervaloAdc8_001)
        Me.Frame4.Controls.Add(Me.opTpIntervaloAdc8_000)
        Me.Frame4.Controls.Add(Me.txeESTpIntervFx8Fim)
        Me.Frame4.Controls.Add(Me.txeESTpIntervFx8Ini)
        Me.Frame4.Controls.Add(Me.Label24)
        Me.Frame4.Controls.Add(Me.Label23)
        Me.Frame4.Controls.Add(Me.Label11)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(452, 16)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(141, 116)
        Me.Frame4.TabIndex = 70
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Interv.Adc. 8"
        '
        'txESTpIntervVariavelDurAdc8
        '
        Me.txESTpIntervVariavelDurAdc8.Enabled = False
        Me.txESTpIntervVariavelDurAdc8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESTpIntervVariavelDurAdc8.Location = New System.Drawing.Point(76, 91)
        Me.txESTpIntervVariavelDurAdc8.MaxLength = 3
        Me.txESTpIntervVariavelDurAdc8.Multiline = True
        Me.txESTpIntervVariavelDurAdc8.Name = "txESTpIntervVariavelDurAdc8"
        Me.txESTpIntervVariavelDurAdc8.Size = New System.Drawing.Size(57, 19)
        Me.txESTpIntervVariavelDurAdc8.TabIndex = 39
        Me.txESTpIntervVariavelDurAdc8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'opTpIntervaloAdc8_001
        '
        Me.opTpIntervaloAdc8_001.BackColor = System.Drawing.SystemColors.Control
        Me.opTpIntervaloAdc8_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpIntervaloAdc8_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpIntervaloAdc8_001.Location = New System.Drawing.Point(4, 72)
        Me.opTpIntervaloAdc8_001.Name = "opTpIntervaloAdc8_001"
        Me.opTpIntervaloAdc8_001.Size = New System.Drawing.Size(135, 16)
        Me.opTpIntervaloAdc8_001.TabIndex = 72
        Me.opTpIntervaloAdc8_001.TabStop = True
        Me.opTpIntervaloAdc8_001.Text = " Hor.Variável - Minutos"
        Me.opTpIntervaloAdc8_001.UseVisualStyleBackColor = False
        '
        'opTpIntervaloAdc8_000
        '
        Me.opTpIntervaloAdc8_000.BackColor = System.Drawing.SystemColors.Control
        Me.opTpIntervaloAdc8_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpIntervaloAdc8_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpIntervaloAdc8_000.Location = New System.Drawing.Point(3, 16)
        Me.opTpIntervaloAdc8_000.Name = "opTpIntervaloAdc8_000"
        Me.opTpIntervaloAdc8_000.Size = New System.Drawing.Size(69, 16)
        Me.opTpIntervaloAdc8_000.TabIndex = 71
        Me.opTpIntervaloAdc8_000.TabStop = True
        Me.opTpIntervaloAdc8_000.Text = "Hor. Fixo"
        Me.opTpIntervaloAdc8_000.UseVisualStyleBackColor = False
        '
        'txeESTpIntervFx8Fim
        '
        Me.txeESTpIntervFx8Fim.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeESTpIntervFx8Fim.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeESTpIntervFx8Fim.Enabled = False
        Me.txeESTpIntervFx8Fim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeESTpIntervFx8Fim.HidePromptOnLeave = True
        Me.txeESTpIntervFx8Fim.Location = New System.Drawing.Point(84, 48)
        Me.txeESTpIntervFx8Fim.Mask = "##:##"
        Me.txeESTpIntervFx8Fim.Name = "txeESTpIntervFx8Fim"
        Me.txeESTpIntervFx8Fim.ResetOnPrompt = False
        Me.txeESTpIntervFx8Fim.ResetOnSpace = False
        Me.txeESTpIntervFx8Fim.Size = New System.Drawing.Size(49, 20)
        Me.txeESTpIntervFx8Fim.TabIndex = 35
        Me.txeESTpIntervFx8Fim.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txeESTpIntervFx8Ini
        '
        Me.txeESTpIntervFx8Ini.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeESTpIntervFx8Ini.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeESTpIntervFx8Ini.Enabled = False
        Me.txeESTpIntervFx8Ini.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeESTpIntervFx8Ini.HidePromptOnLeave = True
        Me.txeESTpIntervFx8Ini.Location = New System.Drawing.Point(28, 48)
        Me.txeESTpIntervFx8Ini.Mask = "##:##"
        Me.txeESTpIntervFx8Ini.Name = "txeESTpIntervFx8Ini"
        Me.txeESTpIntervFx8Ini.ResetOnPrompt = False
        Me.txeESTpIntervFx8Ini.ResetOnSpace = False
        Me.txeESTpIntervFx8Ini.Size = New System.Drawing.Size(49, 20)
        Me.txeESTpIntervFx8Ini.TabIndex = 34
        Me.txeESTpIntervFx8Ini.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label24
        '
        Me.Label24.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.SystemColors.Window
        Me.Label24.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label24.Location = New System.Drawing.Point(22, 94)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(51, 13)
        Me.Label24.TabIndex = 75
        Me.Label24.Text = " Duração"
        '
        'Label23
        '
        Me.Label23.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.SystemColors.Window
        Me.Label23.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label23.Location = New System.Drawing.Point(25, 32)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(34, 13)
        Me.Label23.TabIndex = 74
        Me.Label23.Text = "Início"
        '
        'Label11
        '
        Me.Label11.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Window
        Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(81, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 13)
        Me.Label11.TabIndex = 73
        Me.Label11.Text = "Final"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.opDiaDesc_001)
        Me.Frame1.Controls.Add(Me.opDiaDesc_000)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(471, 86)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(170, 47)
        Me.Frame1.TabIndex = 9
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Dia de Descanso?"
        '
        'opDiaDesc_001
        '
        Me.opDiaDesc_001.BackColor = System.Drawing.SystemColors.Control
        Me.opDiaDesc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opDiaDesc_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opDiaDesc_001.Location = New System.Drawing.Point(8, 28)
        Me.opDiaDesc_001.Name = "opDiaDesc_001"
        Me.opDiaDesc_001.Size = New System.Drawing.Size(60, 16)
        Me.opDiaDesc_001.TabIndex = 41
        Me.opDiaDesc_001.TabStop = True
        Me.opDiaDesc_001.Text = "Sim"
        Me.opDiaDesc_001.UseVisualStyleBackColor = False
        '
        'opDiaDesc_000
        '
        Me.opDiaDesc_000.BackColor = System.Drawing.SystemColors.Control
        Me.opDiaDesc_000.Checked = True
        Me.opDiaDesc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opDiaDesc_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opDiaDesc_000.Location = New System.Drawing.Point(8, 12)
        Me.opDiaDesc_000.Name = "opDiaDesc_000"
        Me.opDiaDesc_000.Size = New System.Drawing.Size(64, 16)
        Me.opDiaDesc_000.TabIndex = 40
        Me.opDiaDesc_000.TabStop = True
        Me.opDiaDesc_000.Text = "Não"
        Me.opDiaDesc_000.UseVisualStyleBackColor = False
        '
        'cbDiaSem
        '
        Me.cbDiaSem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDiaSem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbDiaSem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDiaSem.Location = New System.Drawing.Point(103, 16)
        Me.cbDiaSem.Name = "cbDiaSem"
        Me.cbDiaSem.Size = New System.Drawing.Size(157, 21)
        Me.cbDiaSem.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbDiaSem.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Appearance = VBLibrary.VB6AppearanceConstants.ccFlat
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Window
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(13, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Dias da Semana"
        '
        'Picture1
        '
        Me.Picture1.AutoSize = True
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.ccFixedSingle
        Me.Picture1.Controls.Add(Me.lblmsg)
        Me.Picture1.Controls.Add(Me.Label9)
        Me.Picture1.Controls.Add(Me.Label10)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(727, 49)
        Me.Picture1.TabIndex = 3
        '
        'lblmsg
        '
        Me.lblmsg.AutoSize = True
        Me.lblmsg.BackColor = System.Drawing.SystemColors.Control
        Me.lblmsg.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.lblmsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmsg.ForeColor = System.Drawing.Color.Red
        Me.lblmsg.Location = New System.Drawing.Point(277, 24)
        Me.lblmsg.Name = "lblmsg"
        Me.lblmsg.Size = New System.Drawing.Size(419, 13)
        Me.lblmsg.TabIndex = 111
        Me.lblmsg.Text = "(A composição do ""Dia Variável"" do eSocial será obtida a partir dos Horários Var" & _
            "iáveis.)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(12, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(121, 13)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Jornadas do Horário"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.ccTransparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(26, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(225, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Especificação das jornadas diárias do Horário."
        '
        'grCot
        '
        Me.grCot.AllowBigSelection = False
        Me.grCot.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grCot.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grCot.BackColor = System.Drawing.Color.White
        Me.grCot.BackColorBkg = System.Drawing.Color.Empty
        Me.grCot.BackColorFixed = System.Drawing.Color.Empty
        Me.grCot.BackColorSel = System.Drawing.Color.Empty
        Me.grCot.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grCot.Cols = 7
        Me.grCot.FixedCols = 0
        Me.grCot.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grCot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grCot.ForeColorFixed = System.Drawing.Color.Empty
        Me.grCot.ForeColorSel = System.Drawing.Color.Red
        Me.grCot.FormatString = Nothing
        Me.grCot.GridColor = System.Drawing.Color.Empty
        Me.grCot.GridColorFixed = System.Drawing.Color.Empty
        Me.grCot.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCot.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCot.GridLineWidth = CType(0, Short)
        Me.grCot.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grCot.Location = New System.Drawing.Point(4, 112)
        Me.grCot.Name = "grCot"
        Me.grCot.Redraw = False
        Me.grCot.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
        Me.grCot.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grCot.Size = New System.Drawing.Size(714, 337)
        Me.grCot.TabIndex = 2
        Me.grCot.TabStop = False
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(727, 39)
        Me.CRTBAR1.TabIndex = 1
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
        Me.stBar_Control.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stBar_Panel1, Me.stBar_Panel2, Me.stBar_Panel3})
        Me.stBar_Control.Location = New System.Drawing.Point(0, 88)
        Me.stBar_Control.Name = "stBar_Control"
        Me.stBar_Control.ShowItemToolTips = True
        Me.stBar_Control.Size = New System.Drawing.Size(727, 22)
        Me.stBar_Control.TabIndex = 8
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
        Me.stBar_Panel1.ToolTipText = "Código do Grupo de Horários"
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
        Me.stBar_Panel2.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "1200" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel2.ToolTipText = "Código do Horário"
        '
        'stBar_Panel3
        '
        Me.stBar_Panel3.AutoSize = False
        Me.stBar_Panel3.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stBar_Panel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel3.DoubleClickEnabled = True
        Me.stBar_Panel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel3.Name = "stBar_Panel3"
        Me.stBar_Panel3.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel3.Tag = "AutoSize" & Global.Microsoft.VisualBasic.ChrW(13) & "1" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel3.ToolTipText = "Descrição do Horário"
        '
        'cmdVariavel
        '
        Me.cmdVariavel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdVariavel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVariavel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdVariavel.Location = New System.Drawing.Point(575, 453)
        Me.cmdVariavel.Name = "cmdVariavel"
        Me.cmdVariavel.Size = New System.Drawing.Size(145, 22)
        Me.cmdVariavel.TabIndex = 110
        Me.cmdVariavel.Text = "Horários Dias Variáveis"
        Me.cmdVariavel.UseVisualStyleBackColor = False
        '
        'f76HorarioJornadas
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(727, 478)
        Me.Controls.Add(Me.cmdVariavel)
        Me.Controls.Add(Me.stBar)
        Me.Controls.Add(Me.frEdicao)
        Me.Controls.Add(Me.grCot)
        Me.Controls.Add(Me.stBar_Control)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.HelpContextID = 40104100
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(24, 82)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76HorarioJornadas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Horário"
        Me.frEdicao.ResumeLayout(False)
        Me.frEdicao.PerformLayout()
        Me.Frame15.ResumeLayout(False)
        Me.Frame14.ResumeLayout(False)
        Me.Frame14.PerformLayout()
        Me.Frame13.ResumeLayout(False)
        Me.Frame13.PerformLayout()
        Me.Frame12.ResumeLayout(False)
        Me.Frame12.PerformLayout()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me.SSTab1_TabPage0.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame8.ResumeLayout(False)
        Me.Frame8.PerformLayout()
        Me.Frame7.ResumeLayout(False)
        Me.Frame7.PerformLayout()
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        Me.SSTab1_TabPage1.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame11.ResumeLayout(False)
        Me.Frame11.PerformLayout()
        Me.Frame10.ResumeLayout(False)
        Me.Frame10.PerformLayout()
        Me.Frame9.ResumeLayout(False)
        Me.Frame9.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stBar_Control.ResumeLayout(False)
        Me.stBar_Control.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
