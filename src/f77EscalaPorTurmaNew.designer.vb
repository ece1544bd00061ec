Partial Class f77EscalaPorTurmaNew
    Inherits VBLibrary.VB6Form

    'This method is required by the Visual Basic Form Designer
    'It can be modified using the Visual Basic Form Editor.  Do not
    'modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Frame3 = New VBLibrary.VB6Frame()
        Me.chkColab = New VBLibrary.VB6CheckBox()
        Me.Frame6 = New VBLibrary.VB6Frame()
        Me.GridHorario = New VBLibrary.VB6MSFlexGrid()
        Me.frEscala = New VBLibrary.VB6Frame()
        Me.Frame7 = New VBLibrary.VB6Frame()
        Me.CbDiasFolga_002 = New VBLibrary.VB6ComboBox()
        Me.CbDiasTrab_002 = New VBLibrary.VB6ComboBox()
        Me.cbHorario_002 = New VBLibrary.VB6ComboBox()
        Me.Label15 = New VBLibrary.VB6Label()
        Me.Label12 = New VBLibrary.VB6Label()
        Me.Label11 = New VBLibrary.VB6Label()
        Me.Frame9 = New VBLibrary.VB6Frame()
        Me.CbDiasTrab_000 = New VBLibrary.VB6ComboBox()
        Me.CbDiasFolga_000 = New VBLibrary.VB6ComboBox()
        Me.cbHorario_000 = New VBLibrary.VB6ComboBox()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.Label9 = New VBLibrary.VB6Label()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.Frame8 = New VBLibrary.VB6Frame()
        Me.cbHorario_001 = New VBLibrary.VB6ComboBox()
        Me.CbDiasTrab_001 = New VBLibrary.VB6ComboBox()
        Me.CbDiasFolga_001 = New VBLibrary.VB6ComboBox()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.Label13 = New VBLibrary.VB6Label()
        Me.Label14 = New VBLibrary.VB6Label()
        Me.CmdVisualiza = New VBLibrary.VB6CommandButton()
        Me.CbDiaInicio = New VBLibrary.VB6ComboBox()
        Me.Frame5 = New VBLibrary.VB6Frame()
        Me.CbReplica = New VBLibrary.VB6ComboBox()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.Label10 = New VBLibrary.VB6Label()
        Me.frProcessa = New VBLibrary.VB6Frame()
        Me.cmdProcessa = New VBLibrary.VB6CommandButton()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.lblHorario_031 = New VBLibrary.VB6Label()
        Me.lblHorario_030 = New VBLibrary.VB6Label()
        Me.lblHorario_029 = New VBLibrary.VB6Label()
        Me.lblHorario_028 = New VBLibrary.VB6Label()
        Me.lblHorario_027 = New VBLibrary.VB6Label()
        Me.lblHorario_026 = New VBLibrary.VB6Label()
        Me.lblHorario_025 = New VBLibrary.VB6Label()
        Me.lblHorario_024 = New VBLibrary.VB6Label()
        Me.lblHorario_023 = New VBLibrary.VB6Label()
        Me.lblHorario_022 = New VBLibrary.VB6Label()
        Me.lblHorario_021 = New VBLibrary.VB6Label()
        Me.lblHorario_020 = New VBLibrary.VB6Label()
        Me.lblHorario_019 = New VBLibrary.VB6Label()
        Me.lblHorario_018 = New VBLibrary.VB6Label()
        Me.lblHorario_017 = New VBLibrary.VB6Label()
        Me.lblHorario_016 = New VBLibrary.VB6Label()
        Me.lblHorario_015 = New VBLibrary.VB6Label()
        Me.lblHorario_014 = New VBLibrary.VB6Label()
        Me.lblHorario_013 = New VBLibrary.VB6Label()
        Me.lblHorario_012 = New VBLibrary.VB6Label()
        Me.lblHorario_011 = New VBLibrary.VB6Label()
        Me.lblHorario_010 = New VBLibrary.VB6Label()
        Me.lblHorario_009 = New VBLibrary.VB6Label()
        Me.lblHorario_008 = New VBLibrary.VB6Label()
        Me.lblHorario_007 = New VBLibrary.VB6Label()
        Me.lblHorario_006 = New VBLibrary.VB6Label()
        Me.lblHorario_005 = New VBLibrary.VB6Label()
        Me.lblHorario_004 = New VBLibrary.VB6Label()
        Me.lblHorario_003 = New VBLibrary.VB6Label()
        Me.lblHorario_002 = New VBLibrary.VB6Label()
        Me.lblDia_030 = New VBLibrary.VB6Label()
        Me.lblDia_029 = New VBLibrary.VB6Label()
        Me.lblDia_028 = New VBLibrary.VB6Label()
        Me.lblDia_027 = New VBLibrary.VB6Label()
        Me.lblDia_026 = New VBLibrary.VB6Label()
        Me.lblDia_025 = New VBLibrary.VB6Label()
        Me.lblDia_024 = New VBLibrary.VB6Label()
        Me.lblDia_023 = New VBLibrary.VB6Label()
        Me.lblDia_022 = New VBLibrary.VB6Label()
        Me.lblDia_021 = New VBLibrary.VB6Label()
        Me.lblDia_020 = New VBLibrary.VB6Label()
        Me.lblDia_019 = New VBLibrary.VB6Label()
        Me.lblDia_018 = New VBLibrary.VB6Label()
        Me.lblDia_017 = New VBLibrary.VB6Label()
        Me.lblDia_016 = New VBLibrary.VB6Label()
        Me.lblDia_015 = New VBLibrary.VB6Label()
        Me.lblDia_014 = New VBLibrary.VB6Label()
        Me.lblDia_013 = New VBLibrary.VB6Label()
        Me.lblDia_012 = New VBLibrary.VB6Label()
        Me.lblDia_011 = New VBLibrary.VB6Label()
        Me.lblDia_010 = New VBLibrary.VB6Label()
        Me.lblDia_009 = New VBLibrary.VB6Label()
        Me.lblDia_008 = New VBLibrary.VB6Label()
        Me.lblDia_007 = New VBLibrary.VB6Label()
        Me.lblDia_006 = New VBLibrary.VB6Label()
        Me.lblDia_005 = New VBLibrary.VB6Label()
        Me.lblDia_004 = New VBLibrary.VB6Label()
        Me.lblDia_003 = New VBLibrary.VB6Label()
        Me.lblDia_002 = New VBLibrary.VB6Label()
        Me.lblDiaSemana_031 = New VBLibrary.VB6Label()
        Me.lblDiaSemana_030 = New VBLibrary.VB6Label()
        Me.lblDiaSemana_029 = New VBLibrary.VB6Label()
        Me.lblDiaSemana_028 = New VBLibrary.VB6Label()
        Me.lblDiaSemana_027 = New VBLibrary.VB6Label()
        Me.lblDiaSemana_026 = New VBLibrary.VB6Label()
        Me.lblDiaSemana_025 = New VBLibrary.VB6Label()
        Me.lblDiaSemana_024 = New VBLibrary.VB6Label()
        Me.lblDiaSemana_023 = New VBLibrary.VB6Label()
        Me.lblDiaSemana_022 = New VBLibrary.VB6Label()
        Me.lblDiaSemana_021 = New VBLibrary.VB6Label()
        Me.lblDiaSemana_020 = New VBLibrary.VB6Label()
        Me.lblDiaSemana_019 = New VBLibrary.VB6Label()
        Me.lblDiaSemana_018 = New VBLibrary.VB6Label()
        Me.lblDiaSemana_017 = New VBLibrary.VB6Label()
        Me.lblDiaSemana_016 = New VBLibrary.VB6Label()
        Me.lblDiaSemana_015 = New VBLibrary.VB6Label()
        Me.lblDiaSemana_014 = New VBLibrary.VB6Label()
        Me.lblDiaSemana_013 = New VBLibrary.VB6Label()
        Me.lblDiaSemana_012 = New VBLibrary.VB6Label()
        Me.lblDiaSemana_011 = New VBLibrary.VB6Label()
        Me.lblDiaSemana_010 = New VBLibrary.VB6Label()
        Me.lblDiaSemana_009 = New VBLibrary.VB6Label()
        Me.lblDiaSemana_008 = New VBLibrary.VB6Label()
        Me.lblDiaSemana_007 = New VBLibrary.VB6Label()
        Me.lblDiaSemana_006 = New VBLibrary.VB6Label()
        Me.lblDiaSemana_005 = New VBLibrary.VB6Label()
        Me.lblDiaSemana_004 = New VBLibrary.VB6Label()
        Me.lblDiaSemana_003 = New VBLibrary.VB6Label()
        Me.lblDiaSemana_002 = New VBLibrary.VB6Label()
        Me.lblDia_031 = New VBLibrary.VB6Label()
        Me.lblHorario_001 = New VBLibrary.VB6Label()
        Me.lblMes2 = New VBLibrary.VB6Label()
        Me.lblMes1 = New VBLibrary.VB6Label()
        Me.lblDiaSemana_001 = New VBLibrary.VB6Label()
        Me.lblDia_001 = New VBLibrary.VB6Label()
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.lblCor_004 = New VBLibrary.VB6Label()
        Me.lblCor_002 = New VBLibrary.VB6Label()
        Me.lblCor_003 = New VBLibrary.VB6Label()
        Me.lblCor_001 = New VBLibrary.VB6Label()
        Me.lblCor_000 = New VBLibrary.VB6Label()
        Me.picTitulo = New VBLibrary.VB6PictureBox()
        Me.lblTitulo = New VBLibrary.VB6Label()
        Me.lblSubtitulo = New VBLibrary.VB6Label()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.PL1 = New CRPLst80.PL()
        Me.frCompet = New VBLibrary.VB6Frame()
        Me.cmdBuscaEscalas = New VBLibrary.VB6CommandButton()
        Me.txDescricao = New VBLibrary.VB6TextBox()
        Me.txCodEscala = New VBLibrary.VB6TextBox()
        Me.Frame4 = New VBLibrary.VB6Frame()
        Me.lblDataTermino = New VBLibrary.VB6Label()
        Me.lblDataInicio = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.txCompetencia = New VBLibrary.VB6MaskEdBox()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.Label0 = New VBLibrary.VB6Label()
        Me.Frame3.SuspendLayout()
        Me.Frame6.SuspendLayout()
        CType(Me.GridHorario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frEscala.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame9.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.frProcessa.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picTitulo.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frCompet.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.chkColab)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(508, 152)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(137, 53)
        Me.Frame3.TabIndex = 147
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Relatório"
        '
        'chkColab
        '
        Me.chkColab.BackColor = System.Drawing.SystemColors.Control
        Me.chkColab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkColab.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkColab.Location = New System.Drawing.Point(4, 14)
        Me.chkColab.Name = "chkColab"
        Me.chkColab.Size = New System.Drawing.Size(128, 35)
        Me.chkColab.TabIndex = 148
        Me.chkColab.Text = "Lista colaboradores associados a escala."
        Me.chkColab.UseVisualStyleBackColor = False
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.GridHorario)
        Me.Frame6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(656, 88)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Size = New System.Drawing.Size(425, 449)
        Me.Frame6.TabIndex = 135
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Horários"
        '
        'GridHorario
        '
        Me.GridHorario.AllowBigSelection = False
        Me.GridHorario.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.GridHorario.BackColor = System.Drawing.Color.White
        Me.GridHorario.BackColorBkg = System.Drawing.Color.Empty
        Me.GridHorario.BackColorFixed = System.Drawing.Color.Empty
        Me.GridHorario.BackColorSel = System.Drawing.Color.Empty
        Me.GridHorario.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.GridHorario.Cols = 4
        Me.GridHorario.FixedCols = 0
        Me.GridHorario.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.GridHorario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridHorario.ForeColorFixed = System.Drawing.Color.Empty
        Me.GridHorario.ForeColorSel = System.Drawing.Color.Empty
        Me.GridHorario.FormatString = Nothing
        Me.GridHorario.GridColor = System.Drawing.Color.Empty
        Me.GridHorario.GridColorFixed = System.Drawing.Color.Empty
        Me.GridHorario.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.GridHorario.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.GridHorario.GridLineWidth = CShort(0)
        Me.GridHorario.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.GridHorario.Location = New System.Drawing.Point(8, 16)
        Me.GridHorario.Name = "GridHorario"
        Me.GridHorario.Redraw = False
        Me.GridHorario.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.GridHorario.Size = New System.Drawing.Size(409, 425)
        Me.GridHorario.TabIndex = 136
        '
        'frEscala
        '
        Me.frEscala.BackColor = System.Drawing.SystemColors.Control
        Me.frEscala.Controls.Add(Me.Frame7)
        Me.frEscala.Controls.Add(Me.Frame9)
        Me.frEscala.Controls.Add(Me.Frame8)
        Me.frEscala.Controls.Add(Me.CmdVisualiza)
        Me.frEscala.Controls.Add(Me.CbDiaInicio)
        Me.frEscala.Controls.Add(Me.Frame5)
        Me.frEscala.Controls.Add(Me.Label10)
        Me.frEscala.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frEscala.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEscala.Location = New System.Drawing.Point(8, 336)
        Me.frEscala.Name = "frEscala"
        Me.frEscala.Size = New System.Drawing.Size(637, 145)
        Me.frEscala.TabIndex = 40
        Me.frEscala.TabStop = False
        Me.frEscala.Text = "Escala Pré-Definida"
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.CbDiasFolga_002)
        Me.Frame7.Controls.Add(Me.CbDiasTrab_002)
        Me.Frame7.Controls.Add(Me.cbHorario_002)
        Me.Frame7.Controls.Add(Me.Label15)
        Me.Frame7.Controls.Add(Me.Label12)
        Me.Frame7.Controls.Add(Me.Label11)
        Me.Frame7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(328, 24)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(153, 105)
        Me.Frame7.TabIndex = 149
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Terceiro Horário"
        '
        'CbDiasFolga_002
        '
        Me.CbDiasFolga_002.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbDiasFolga_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbDiasFolga_002.Location = New System.Drawing.Point(96, 48)
        Me.CbDiasFolga_002.Name = "CbDiasFolga_002"
        Me.CbDiasFolga_002.Size = New System.Drawing.Size(49, 21)
        Me.CbDiasFolga_002.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.CbDiasFolga_002.TabIndex = 11
        '
        'CbDiasTrab_002
        '
        Me.CbDiasTrab_002.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbDiasTrab_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbDiasTrab_002.Location = New System.Drawing.Point(96, 24)
        Me.CbDiasTrab_002.Name = "CbDiasTrab_002"
        Me.CbDiasTrab_002.Size = New System.Drawing.Size(49, 21)
        Me.CbDiasTrab_002.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.CbDiasTrab_002.TabIndex = 10
        '
        'cbHorario_002
        '
        Me.cbHorario_002.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbHorario_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbHorario_002.Location = New System.Drawing.Point(96, 72)
        Me.cbHorario_002.Name = "cbHorario_002"
        Me.cbHorario_002.Size = New System.Drawing.Size(49, 21)
        Me.cbHorario_002.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbHorario_002.TabIndex = 12
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(2, 27)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(90, 13)
        Me.Label15.TabIndex = 152
        Me.Label15.Text = "Dias Trabalhados"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(34, 51)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(57, 13)
        Me.Label12.TabIndex = 151
        Me.Label12.Text = "Dias Folga"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(51, 75)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(41, 13)
        Me.Label11.TabIndex = 150
        Me.Label11.Text = "Horário"
        '
        'Frame9
        '
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.Controls.Add(Me.CbDiasTrab_000)
        Me.Frame9.Controls.Add(Me.CbDiasFolga_000)
        Me.Frame9.Controls.Add(Me.cbHorario_000)
        Me.Frame9.Controls.Add(Me.Label8)
        Me.Frame9.Controls.Add(Me.Label9)
        Me.Frame9.Controls.Add(Me.Label5)
        Me.Frame9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame9.Location = New System.Drawing.Point(8, 24)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.Size = New System.Drawing.Size(153, 105)
        Me.Frame9.TabIndex = 143
        Me.Frame9.TabStop = False
        Me.Frame9.Text = "Primeiro Horário"
        '
        'CbDiasTrab_000
        '
        Me.CbDiasTrab_000.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbDiasTrab_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbDiasTrab_000.Location = New System.Drawing.Point(96, 24)
        Me.CbDiasTrab_000.Name = "CbDiasTrab_000"
        Me.CbDiasTrab_000.Size = New System.Drawing.Size(49, 21)
        Me.CbDiasTrab_000.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.CbDiasTrab_000.TabIndex = 4
        '
        'CbDiasFolga_000
        '
        Me.CbDiasFolga_000.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbDiasFolga_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbDiasFolga_000.Location = New System.Drawing.Point(96, 48)
        Me.CbDiasFolga_000.Name = "CbDiasFolga_000"
        Me.CbDiasFolga_000.Size = New System.Drawing.Size(49, 21)
        Me.CbDiasFolga_000.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.CbDiasFolga_000.TabIndex = 5
        '
        'cbHorario_000
        '
        Me.cbHorario_000.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbHorario_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbHorario_000.Location = New System.Drawing.Point(96, 72)
        Me.cbHorario_000.Name = "cbHorario_000"
        Me.cbHorario_000.Size = New System.Drawing.Size(49, 21)
        Me.cbHorario_000.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbHorario_000.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(2, 27)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 13)
        Me.Label8.TabIndex = 146
        Me.Label8.Text = "Dias Trabalhados"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(35, 51)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 13)
        Me.Label9.TabIndex = 145
        Me.Label9.Text = "Dias Folga"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(51, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 144
        Me.Label5.Text = "Horário"
        '
        'Frame8
        '
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.Controls.Add(Me.cbHorario_001)
        Me.Frame8.Controls.Add(Me.CbDiasTrab_001)
        Me.Frame8.Controls.Add(Me.CbDiasFolga_001)
        Me.Frame8.Controls.Add(Me.Label7)
        Me.Frame8.Controls.Add(Me.Label13)
        Me.Frame8.Controls.Add(Me.Label14)
        Me.Frame8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame8.Location = New System.Drawing.Point(168, 24)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.Size = New System.Drawing.Size(153, 105)
        Me.Frame8.TabIndex = 139
        Me.Frame8.TabStop = False
        Me.Frame8.Text = "Segundo Horário"
        '
        'cbHorario_001
        '
        Me.cbHorario_001.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbHorario_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbHorario_001.Location = New System.Drawing.Point(96, 72)
        Me.cbHorario_001.Name = "cbHorario_001"
        Me.cbHorario_001.Size = New System.Drawing.Size(49, 21)
        Me.cbHorario_001.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbHorario_001.TabIndex = 9
        '
        'CbDiasTrab_001
        '
        Me.CbDiasTrab_001.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbDiasTrab_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbDiasTrab_001.Location = New System.Drawing.Point(96, 24)
        Me.CbDiasTrab_001.Name = "CbDiasTrab_001"
        Me.CbDiasTrab_001.Size = New System.Drawing.Size(49, 21)
        Me.CbDiasTrab_001.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.CbDiasTrab_001.TabIndex = 7
        '
        'CbDiasFolga_001
        '
        Me.CbDiasFolga_001.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbDiasFolga_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbDiasFolga_001.Location = New System.Drawing.Point(96, 48)
        Me.CbDiasFolga_001.Name = "CbDiasFolga_001"
        Me.CbDiasFolga_001.Size = New System.Drawing.Size(49, 21)
        Me.CbDiasFolga_001.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.CbDiasFolga_001.TabIndex = 8
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(51, 75)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 13)
        Me.Label7.TabIndex = 142
        Me.Label7.Text = "Horário"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(35, 51)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(57, 13)
        Me.Label13.TabIndex = 141
        Me.Label13.Text = "Dias Folga"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(2, 27)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(90, 13)
        Me.Label14.TabIndex = 140
        Me.Label14.Text = "Dias Trabalhados"
        '
        'CmdVisualiza
        '
        Me.CmdVisualiza.BackColor = System.Drawing.SystemColors.Control
        Me.CmdVisualiza.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdVisualiza.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdVisualiza.Location = New System.Drawing.Point(520, 50)
        Me.CmdVisualiza.Name = "CmdVisualiza"
        Me.CmdVisualiza.Size = New System.Drawing.Size(87, 22)
        Me.CmdVisualiza.TabIndex = 14
        Me.CmdVisualiza.Text = "Visualiza"
        Me.CmdVisualiza.UseVisualStyleBackColor = False
        '
        'CbDiaInicio
        '
        Me.CbDiaInicio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbDiaInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbDiaInicio.Location = New System.Drawing.Point(560, 24)
        Me.CbDiaInicio.Name = "CbDiaInicio"
        Me.CbDiaInicio.Size = New System.Drawing.Size(57, 21)
        Me.CbDiaInicio.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.CbDiaInicio.TabIndex = 13
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.CbReplica)
        Me.Frame5.Controls.Add(Me.Label6)
        Me.Frame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(486, 76)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(146, 53)
        Me.Frame5.TabIndex = 41
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Replica a escala próximos"
        '
        'CbReplica
        '
        Me.CbReplica.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbReplica.Enabled = False
        Me.CbReplica.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbReplica.Location = New System.Drawing.Point(16, 20)
        Me.CbReplica.Name = "CbReplica"
        Me.CbReplica.Size = New System.Drawing.Size(57, 21)
        Me.CbReplica.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.CbReplica.TabIndex = 15
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(82, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 17)
        Me.Label6.TabIndex = 42
        Me.Label6.Text = "Meses"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(503, 27)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 13)
        Me.Label10.TabIndex = 43
        Me.Label10.Text = "Dia Inicial"
        '
        'frProcessa
        '
        Me.frProcessa.BackColor = System.Drawing.SystemColors.Control
        Me.frProcessa.Controls.Add(Me.cmdProcessa)
        Me.frProcessa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frProcessa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frProcessa.Location = New System.Drawing.Point(508, 88)
        Me.frProcessa.Name = "frProcessa"
        Me.frProcessa.Size = New System.Drawing.Size(137, 61)
        Me.frProcessa.TabIndex = 39
        Me.frProcessa.TabStop = False
        Me.frProcessa.Text = "Processamento"
        '
        'cmdProcessa
        '
        Me.cmdProcessa.BackColor = System.Drawing.SystemColors.Control
        Me.cmdProcessa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProcessa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdProcessa.Location = New System.Drawing.Point(12, 25)
        Me.cmdProcessa.Name = "cmdProcessa"
        Me.cmdProcessa.Size = New System.Drawing.Size(110, 22)
        Me.cmdProcessa.TabIndex = 16
        Me.cmdProcessa.Text = "&Processa a escala"
        Me.cmdProcessa.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.lblHorario_031)
        Me.Frame1.Controls.Add(Me.lblHorario_030)
        Me.Frame1.Controls.Add(Me.lblHorario_029)
        Me.Frame1.Controls.Add(Me.lblHorario_028)
        Me.Frame1.Controls.Add(Me.lblHorario_027)
        Me.Frame1.Controls.Add(Me.lblHorario_026)
        Me.Frame1.Controls.Add(Me.lblHorario_025)
        Me.Frame1.Controls.Add(Me.lblHorario_024)
        Me.Frame1.Controls.Add(Me.lblHorario_023)
        Me.Frame1.Controls.Add(Me.lblHorario_022)
        Me.Frame1.Controls.Add(Me.lblHorario_021)
        Me.Frame1.Controls.Add(Me.lblHorario_020)
        Me.Frame1.Controls.Add(Me.lblHorario_019)
        Me.Frame1.Controls.Add(Me.lblHorario_018)
        Me.Frame1.Controls.Add(Me.lblHorario_017)
        Me.Frame1.Controls.Add(Me.lblHorario_016)
        Me.Frame1.Controls.Add(Me.lblHorario_015)
        Me.Frame1.Controls.Add(Me.lblHorario_014)
        Me.Frame1.Controls.Add(Me.lblHorario_013)
        Me.Frame1.Controls.Add(Me.lblHorario_012)
        Me.Frame1.Controls.Add(Me.lblHorario_011)
        Me.Frame1.Controls.Add(Me.lblHorario_010)
        Me.Frame1.Controls.Add(Me.lblHorario_009)
        Me.Frame1.Controls.Add(Me.lblHorario_008)
        Me.Frame1.Controls.Add(Me.lblHorario_007)
        Me.Frame1.Controls.Add(Me.lblHorario_006)
        Me.Frame1.Controls.Add(Me.lblHorario_005)
        Me.Frame1.Controls.Add(Me.lblHorario_004)
        Me.Frame1.Controls.Add(Me.lblHorario_003)
        Me.Frame1.Controls.Add(Me.lblHorario_002)
        Me.Frame1.Controls.Add(Me.lblDia_030)
        Me.Frame1.Controls.Add(Me.lblDia_029)
        Me.Frame1.Controls.Add(Me.lblDia_028)
        Me.Frame1.Controls.Add(Me.lblDia_027)
        Me.Frame1.Controls.Add(Me.lblDia_026)
        Me.Frame1.Controls.Add(Me.lblDia_025)
        Me.Frame1.Controls.Add(Me.lblDia_024)
        Me.Frame1.Controls.Add(Me.lblDia_023)
        Me.Frame1.Controls.Add(Me.lblDia_022)
        Me.Frame1.Controls.Add(Me.lblDia_021)
        Me.Frame1.Controls.Add(Me.lblDia_020)
        Me.Frame1.Controls.Add(Me.lblDia_019)
        Me.Frame1.Controls.Add(Me.lblDia_018)
        Me.Frame1.Controls.Add(Me.lblDia_017)
        Me.Frame1.Controls.Add(Me.lblDia_016)
        Me.Frame1.Controls.Add(Me.lblDia_015)
        Me.Frame1.Controls.Add(Me.lblDia_014)
        Me.Frame1.Controls.Add(Me.lblDia_013)
        Me.Frame1.Controls.Add(Me.lblDia_012)
        Me.Frame1.Controls.Add(Me.lblDia_011)
        Me.Frame1.Controls.Add(Me.lblDia_010)
        Me.Frame1.Controls.Add(Me.lblDia_009)
        Me.Frame1.Controls.Add(Me.lblDia_008)
        Me.Frame1.Controls.Add(Me.lblDia_007)
        Me.Frame1.Controls.Add(Me.lblDia_006)
        Me.Frame1.Controls.Add(Me.lblDia_005)
        Me.Frame1.Controls.Add(Me.lblDia_004)
        Me.Frame1.Controls.Add(Me.lblDia_003)
        Me.Frame1.Controls.Add(Me.lblDia_002)
        Me.Frame1.Controls.Add(Me.lblDiaSemana_031)
        Me.Frame1.Controls.Add(Me.lblDiaSemana_030)
        Me.Frame1.Controls.Add(Me.lblDiaSemana_029)
        Me.Frame1.Controls.Add(Me.lblDiaSemana_028)
        Me.Frame1.Controls.Add(Me.lblDiaSemana_027)
        Me.Frame1.Controls.Add(Me.lblDiaSemana_026)
        Me.Frame1.Controls.Add(Me.lblDiaSemana_025)
        Me.Frame1.Controls.Add(Me.lblDiaSemana_024)
        Me.Frame1.Controls.Add(Me.lblDiaSemana_023)
        Me.Frame1.Controls.Add(Me.lblDiaSemana_022)
        Me.Frame1.Controls.Add(Me.lblDiaSemana_021)
        Me.Frame1.Controls.Add(Me.lblDiaSemana_020)
        Me.Frame1.Controls.Add(Me.lblDiaSemana_019)
        Me.Frame1.Controls.Add(Me.lblDiaSemana_018)
        Me.Frame1.Controls.Add(Me.lblDiaSemana_017)
        Me.Frame1.Controls.Add(Me.lblDiaSemana_016)
        Me.Frame1.Controls.Add(Me.lblDiaSemana_015)
        Me.Frame1.Controls.Add(Me.lblDiaSemana_014)
        Me.Frame1.Controls.Add(Me.lblDiaSemana_013)
        Me.Frame1.Controls.Add(Me.lblDiaSemana_012)
        Me.Frame1.Controls.Add(Me.lblDiaSemana_011)
        Me.Frame1.Controls.Add(Me.lblDiaSemana_010)
        Me.Frame1.Controls.Add(Me.lblDiaSemana_009)
        Me.Frame1.Controls.Add(Me.lblDiaSemana_008)
        Me.Frame1.Controls.Add(Me.lblDiaSemana_007)
        Me.Frame1.Controls.Add(Me.lblDiaSemana_006)
        Me.Frame1.Controls.Add(Me.lblDiaSemana_005)
        Me.Frame1.Controls.Add(Me.lblDiaSemana_004)
        Me.Frame1.Controls.Add(Me.lblDiaSemana_003)
        Me.Frame1.Controls.Add(Me.lblDiaSemana_002)
        Me.Frame1.Controls.Add(Me.lblDia_031)
        Me.Frame1.Controls.Add(Me.lblHorario_001)
        Me.Frame1.Controls.Add(Me.lblMes2)
        Me.Frame1.Controls.Add(Me.lblMes1)
        Me.Frame1.Controls.Add(Me.lblDiaSemana_001)
        Me.Frame1.Controls.Add(Me.lblDia_001)
        Me.Frame1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 216)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(637, 113)
        Me.Frame1.TabIndex = 27
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Escalação"
        '
        'lblHorario_031
        '
        Me.lblHorario_031.BackColor = System.Drawing.Color.White
        Me.lblHorario_031.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_031.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_031.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_031.Location = New System.Drawing.Point(608, 84)
        Me.lblHorario_031.Name = "lblHorario_031"
        Me.lblHorario_031.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_031.TabIndex = 134
        Me.lblHorario_031.Text = "AB"
        Me.lblHorario_031.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_030
        '
        Me.lblHorario_030.BackColor = System.Drawing.Color.White
        Me.lblHorario_030.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_030.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_030.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_030.Location = New System.Drawing.Point(588, 84)
        Me.lblHorario_030.Name = "lblHorario_030"
        Me.lblHorario_030.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_030.TabIndex = 133
        Me.lblHorario_030.Text = "AB"
        Me.lblHorario_030.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_029
        '
        Me.lblHorario_029.BackColor = System.Drawing.Color.White
        Me.lblHorario_029.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_029.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_029.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_029.Location = New System.Drawing.Point(568, 84)
        Me.lblHorario_029.Name = "lblHorario_029"
        Me.lblHorario_029.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_029.TabIndex = 132
        Me.lblHorario_029.Text = "AB"
        Me.lblHorario_029.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_028
        '
        Me.lblHorario_028.BackColor = System.Drawing.Color.White
        Me.lblHorario_028.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_028.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_028.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_028.Location = New System.Drawing.Point(548, 84)
        Me.lblHorario_028.Name = "lblHorario_028"
        Me.lblHorario_028.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_028.TabIndex = 131
        Me.lblHorario_028.Text = "AB"
        Me.lblHorario_028.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_027
        '
        Me.lblHorario_027.BackColor = System.Drawing.Color.White
        Me.lblHorario_027.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_027.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_027.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_027.Location = New System.Drawing.Point(528, 84)
        Me.lblHorario_027.Name = "lblHorario_027"
        Me.lblHorario_027.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_027.TabIndex = 130
        Me.lblHorario_027.Text = "AB"
        Me.lblHorario_027.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_026
        '
        Me.lblHorario_026.BackColor = System.Drawing.Color.White
        Me.lblHorario_026.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_026.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_026.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_026.Location = New System.Drawing.Point(508, 84)
        Me.lblHorario_026.Name = "lblHorario_026"
        Me.lblHorario_026.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_026.TabIndex = 129
        Me.lblHorario_026.Text = "AB"
        Me.lblHorario_026.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_025
        '
        Me.lblHorario_025.BackColor = System.Drawing.Color.White
        Me.lblHorario_025.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_025.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_025.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_025.Location = New System.Drawing.Point(488, 84)
        Me.lblHorario_025.Name = "lblHorario_025"
        Me.lblHorario_025.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_025.TabIndex = 128
        Me.lblHorario_025.Text = "AB"
        Me.lblHorario_025.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_024
        '
        Me.lblHorario_024.BackColor = System.Drawing.Color.White
        Me.lblHorario_024.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_024.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_024.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_024.Location = New System.Drawing.Point(468, 84)
        Me.lblHorario_024.Name = "lblHorario_024"
        Me.lblHorario_024.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_024.TabIndex = 127
        Me.lblHorario_024.Text = "AB"
        Me.lblHorario_024.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_023
        '
        Me.lblHorario_023.BackColor = System.Drawing.Color.White
        Me.lblHorario_023.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_023.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_023.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_023.Location = New System.Drawing.Point(448, 84)
        Me.lblHorario_023.Name = "lblHorario_023"
        Me.lblHorario_023.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_023.TabIndex = 126
        Me.lblHorario_023.Text = "AB"
        Me.lblHorario_023.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_022
        '
        Me.lblHorario_022.BackColor = System.Drawing.Color.White
        Me.lblHorario_022.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_022.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_022.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_022.Location = New System.Drawing.Point(428, 84)
        Me.lblHorario_022.Name = "lblHorario_022"
        Me.lblHorario_022.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_022.TabIndex = 125
        Me.lblHorario_022.Text = "AB"
        Me.lblHorario_022.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_021
        '
        Me.lblHorario_021.BackColor = System.Drawing.Color.White
        Me.lblHorario_021.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_021.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_021.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_021.Location = New System.Drawing.Point(408, 84)
        Me.lblHorario_021.Name = "lblHorario_021"
        Me.lblHorario_021.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_021.TabIndex = 124
        Me.lblHorario_021.Text = "AB"
        Me.lblHorario_021.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_020
        '
        Me.lblHorario_020.BackColor = System.Drawing.Color.White
        Me.lblHorario_020.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_020.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_020.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_020.Location = New System.Drawing.Point(388, 84)
        Me.lblHorario_020.Name = "lblHorario_020"
        Me.lblHorario_020.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_020.TabIndex = 123
        Me.lblHorario_020.Text = "AB"
        Me.lblHorario_020.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_019
        '
        Me.lblHorario_019.BackColor = System.Drawing.Color.White
        Me.lblHorario_019.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_019.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_019.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_019.Location = New System.Drawing.Point(368, 84)
        Me.lblHorario_019.Name = "lblHorario_019"
        Me.lblHorario_019.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_019.TabIndex = 122
        Me.lblHorario_019.Text = "AB"
        Me.lblHorario_019.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_018
        '
        Me.lblHorario_018.BackColor = System.Drawing.Color.White
        Me.lblHorario_018.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_018.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_018.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_018.Location = New System.Drawing.Point(348, 84)
        Me.lblHorario_018.Name = "lblHorario_018"
        Me.lblHorario_018.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_018.TabIndex = 121
        Me.lblHorario_018.Text = "AB"
        Me.lblHorario_018.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_017
        '
        Me.lblHorario_017.BackColor = System.Drawing.Color.White
        Me.lblHorario_017.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_017.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_017.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_017.Location = New System.Drawing.Point(328, 84)
        Me.lblHorario_017.Name = "lblHorario_017"
        Me.lblHorario_017.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_017.TabIndex = 120
        Me.lblHorario_017.Text = "AB"
        Me.lblHorario_017.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_016
        '
        Me.lblHorario_016.BackColor = System.Drawing.Color.White
        Me.lblHorario_016.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_016.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_016.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_016.Location = New System.Drawing.Point(308, 84)
        Me.lblHorario_016.Name = "lblHorario_016"
        Me.lblHorario_016.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_016.TabIndex = 119
        Me.lblHorario_016.Text = "AB"
        Me.lblHorario_016.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_015
        '
        Me.lblHorario_015.BackColor = System.Drawing.Color.White
        Me.lblHorario_015.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_015.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_015.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_015.Location = New System.Drawing.Point(288, 84)
        Me.lblHorario_015.Name = "lblHorario_015"
        Me.lblHorario_015.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_015.TabIndex = 118
        Me.lblHorario_015.Text = "AB"
        Me.lblHorario_015.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_014
        '
        Me.lblHorario_014.BackColor = System.Drawing.Color.White
        Me.lblHorario_014.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_014.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_014.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_014.Location = New System.Drawing.Point(268, 84)
        Me.lblHorario_014.Name = "lblHorario_014"
        Me.lblHorario_014.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_014.TabIndex = 117
        Me.lblHorario_014.Text = "AB"
        Me.lblHorario_014.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_013
        '
        Me.lblHorario_013.BackColor = System.Drawing.Color.White
        Me.lblHorario_013.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_013.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_013.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_013.Location = New System.Drawing.Point(248, 84)
        Me.lblHorario_013.Name = "lblHorario_013"
        Me.lblHorario_013.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_013.TabIndex = 116
        Me.lblHorario_013.Text = "AB"
        Me.lblHorario_013.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_012
        '
        Me.lblHorario_012.BackColor = System.Drawing.Color.White
        Me.lblHorario_012.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_012.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_012.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_012.Location = New System.Drawing.Point(228, 84)
        Me.lblHorario_012.Name = "lblHorario_012"
        Me.lblHorario_012.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_012.TabIndex = 115
        Me.lblHorario_012.Text = "AB"
        Me.lblHorario_012.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_011
        '
        Me.lblHorario_011.BackColor = System.Drawing.Color.White
        Me.lblHorario_011.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_011.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_011.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_011.Location = New System.Drawing.Point(208, 84)
        Me.lblHorario_011.Name = "lblHorario_011"
        Me.lblHorario_011.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_011.TabIndex = 114
        Me.lblHorario_011.Text = "AB"
        Me.lblHorario_011.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_010
        '
        Me.lblHorario_010.BackColor = System.Drawing.Color.White
        Me.lblHorario_010.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_010.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_010.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_010.Location = New System.Drawing.Point(188, 84)
        Me.lblHorario_010.Name = "lblHorario_010"
        Me.lblHorario_010.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_010.TabIndex = 113
        Me.lblHorario_010.Text = "AB"
        Me.lblHorario_010.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_009
        '
        Me.lblHorario_009.BackColor = System.Drawing.Color.White
        Me.lblHorario_009.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_009.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_009.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_009.Location = New System.Drawing.Point(168, 84)
        Me.lblHorario_009.Name = "lblHorario_009"
        Me.lblHorario_009.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_009.TabIndex = 112
        Me.lblHorario_009.Text = "AB"
        Me.lblHorario_009.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_008
        '
        Me.lblHorario_008.BackColor = System.Drawing.Color.White
        Me.lblHorario_008.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_008.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_008.Location = New System.Drawing.Point(148, 84)
        Me.lblHorario_008.Name = "lblHorario_008"
        Me.lblHorario_008.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_008.TabIndex = 111
        Me.lblHorario_008.Text = "AB"
        Me.lblHorario_008.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_007
        '
        Me.lblHorario_007.BackColor = System.Drawing.Color.White
        Me.lblHorario_007.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_007.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_007.Location = New System.Drawing.Point(128, 84)
        Me.lblHorario_007.Name = "lblHorario_007"
        Me.lblHorario_007.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_007.TabIndex = 110
        Me.lblHorario_007.Text = "AB"
        Me.lblHorario_007.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_006
        '
        Me.lblHorario_006.BackColor = System.Drawing.Color.White
        Me.lblHorario_006.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_006.Location = New System.Drawing.Point(108, 84)
        Me.lblHorario_006.Name = "lblHorario_006"
        Me.lblHorario_006.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_006.TabIndex = 109
        Me.lblHorario_006.Text = "AB"
        Me.lblHorario_006.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_005
        '
        Me.lblHorario_005.BackColor = System.Drawing.Color.White
        Me.lblHorario_005.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_005.Location = New System.Drawing.Point(88, 84)
        Me.lblHorario_005.Name = "lblHorario_005"
        Me.lblHorario_005.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_005.TabIndex = 108
        Me.lblHorario_005.Text = "AB"
        Me.lblHorario_005.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_004
        '
        Me.lblHorario_004.BackColor = System.Drawing.Color.White
        Me.lblHorario_004.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_004.Location = New System.Drawing.Point(68, 84)
        Me.lblHorario_004.Name = "lblHorario_004"
        Me.lblHorario_004.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_004.TabIndex = 107
        Me.lblHorario_004.Text = "AB"
        Me.lblHorario_004.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_003
        '
        Me.lblHorario_003.BackColor = System.Drawing.Color.White
        Me.lblHorario_003.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_003.Location = New System.Drawing.Point(48, 84)
        Me.lblHorario_003.Name = "lblHorario_003"
        Me.lblHorario_003.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_003.TabIndex = 106
        Me.lblHorario_003.Text = "AB"
        Me.lblHorario_003.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_002
        '
        Me.lblHorario_002.BackColor = System.Drawing.Color.White
        Me.lblHorario_002.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_002.Location = New System.Drawing.Point(28, 84)
        Me.lblHorario_002.Name = "lblHorario_002"
        Me.lblHorario_002.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_002.TabIndex = 105
        Me.lblHorario_002.Text = "AB"
        Me.lblHorario_002.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_030
        '
        Me.lblDia_030.BackColor = System.Drawing.Color.White
        Me.lblDia_030.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_030.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_030.Location = New System.Drawing.Point(588, 64)
        Me.lblDia_030.Name = "lblDia_030"
        Me.lblDia_030.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_030.TabIndex = 104
        Me.lblDia_030.Text = "01"
        Me.lblDia_030.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_029
        '
        Me.lblDia_029.BackColor = System.Drawing.Color.White
        Me.lblDia_029.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_029.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_029.Location = New System.Drawing.Point(568, 64)
        Me.lblDia_029.Name = "lblDia_029"
        Me.lblDia_029.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_029.TabIndex = 103
        Me.lblDia_029.Text = "01"
        Me.lblDia_029.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_028
        '
        Me.lblDia_028.BackColor = System.Drawing.Color.White
        Me.lblDia_028.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_028.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_028.Location = New System.Drawing.Point(548, 64)
        Me.lblDia_028.Name = "lblDia_028"
        Me.lblDia_028.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_028.TabIndex = 102
        Me.lblDia_028.Text = "01"
        Me.lblDia_028.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_027
        '
        Me.lblDia_027.BackColor = System.Drawing.Color.White
        Me.lblDia_027.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_027.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_027.Location = New System.Drawing.Point(528, 64)
        Me.lblDia_027.Name = "lblDia_027"
        Me.lblDia_027.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_027.TabIndex = 101
        Me.lblDia_027.Text = "01"
        Me.lblDia_027.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_026
        '
        Me.lblDia_026.BackColor = System.Drawing.Color.White
        Me.lblDia_026.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_026.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_026.Location = New System.Drawing.Point(508, 64)
        Me.lblDia_026.Name = "lblDia_026"
        Me.lblDia_026.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_026.TabIndex = 100
        Me.lblDia_026.Text = "01"
        Me.lblDia_026.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_025
        '
        Me.lblDia_025.BackColor = System.Drawing.Color.White
        Me.lblDia_025.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_025.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_025.Location = New System.Drawing.Point(488, 64)
        Me.lblDia_025.Name = "lblDia_025"
        Me.lblDia_025.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_025.TabIndex = 99
        Me.lblDia_025.Text = "01"
        Me.lblDia_025.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_024
        '
        Me.lblDia_024.BackColor = System.Drawing.Color.White
        Me.lblDia_024.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_024.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_024.Location = New System.Drawing.Point(468, 64)
        Me.lblDia_024.Name = "lblDia_024"
        Me.lblDia_024.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_024.TabIndex = 98
        Me.lblDia_024.Text = "01"
        Me.lblDia_024.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_023
        '
        Me.lblDia_023.BackColor = System.Drawing.Color.White
        Me.lblDia_023.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_023.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_023.Location = New System.Drawing.Point(448, 64)
        Me.lblDia_023.Name = "lblDia_023"
        Me.lblDia_023.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_023.TabIndex = 97
        Me.lblDia_023.Text = "01"
        Me.lblDia_023.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_022
        '
        Me.lblDia_022.BackColor = System.Drawing.Color.White
        Me.lblDia_022.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_022.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_022.Location = New System.Drawing.Point(428, 64)
        Me.lblDia_022.Name = "lblDia_022"
        Me.lblDia_022.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_022.TabIndex = 96
        Me.lblDia_022.Text = "01"
        Me.lblDia_022.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_021
        '
        Me.lblDia_021.BackColor = System.Drawing.Color.White
        Me.lblDia_021.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_021.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_021.Location = New System.Drawing.Point(408, 64)
        Me.lblDia_021.Name = "lblDia_021"
        Me.lblDia_021.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_021.TabIndex = 95
        Me.lblDia_021.Text = "01"
        Me.lblDia_021.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_020
        '
        Me.lblDia_020.BackColor = System.Drawing.Color.White
        Me.lblDia_020.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_020.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_020.Location = New System.Drawing.Point(388, 64)
        Me.lblDia_020.Name = "lblDia_020"
        Me.lblDia_020.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_020.TabIndex = 94
        Me.lblDia_020.Text = "01"
        Me.lblDia_020.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_019
        '
        Me.lblDia_019.BackColor = System.Drawing.Color.White
        Me.lblDia_019.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_019.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_019.Location = New System.Drawing.Point(368, 64)
        Me.lblDia_019.Name = "lblDia_019"
        Me.lblDia_019.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_019.TabIndex = 93
        Me.lblDia_019.Text = "01"
        Me.lblDia_019.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_018
        '
        Me.lblDia_018.BackColor = System.Drawing.Color.White
        Me.lblDia_018.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_018.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_018.Location = New System.Drawing.Point(348, 64)
        Me.lblDia_018.Name = "lblDia_018"
        Me.lblDia_018.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_018.TabIndex = 92
        Me.lblDia_018.Text = "01"
        Me.lblDia_018.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_017
        '
        Me.lblDia_017.BackColor = System.Drawing.Color.White
        Me.lblDia_017.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_017.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_017.Location = New System.Drawing.Point(328, 64)
        Me.lblDia_017.Name = "lblDia_017"
        Me.lblDia_017.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_017.TabIndex = 91
        Me.lblDia_017.Text = "01"
        Me.lblDia_017.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_016
        '
        Me.lblDia_016.BackColor = System.Drawing.Color.White
        Me.lblDia_016.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_016.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_016.Location = New System.Drawing.Point(308, 64)
        Me.lblDia_016.Name = "lblDia_016"
        Me.lblDia_016.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_016.TabIndex = 90
        Me.lblDia_016.Text = "01"
        Me.lblDia_016.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_015
        '
        Me.lblDia_015.BackColor = System.Drawing.Color.White
        Me.lblDia_015.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_015.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_015.Location = New System.Drawing.Point(288, 64)
        Me.lblDia_015.Name = "lblDia_015"
        Me.lblDia_015.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_015.TabIndex = 89
        Me.lblDia_015.Text = "01"
        Me.lblDia_015.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_014
        '
        Me.lblDia_014.BackColor = System.Drawing.Color.White
        Me.lblDia_014.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_014.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_014.Location = New System.Drawing.Point(268, 64)
        Me.lblDia_014.Name = "lblDia_014"
        Me.lblDia_014.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_014.TabIndex = 88
        Me.lblDia_014.Text = "01"
        Me.lblDia_014.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_013
        '
        Me.lblDia_013.BackColor = System.Drawing.Color.White
        Me.lblDia_013.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_013.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_013.Location = New System.Drawing.Point(248, 64)
        Me.lblDia_013.Name = "lblDia_013"
        Me.lblDia_013.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_013.TabIndex = 87
        Me.lblDia_013.Text = "01"
        Me.lblDia_013.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_012
        '
        Me.lblDia_012.BackColor = System.Drawing.Color.White
        Me.lblDia_012.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_012.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_012.Location = New System.Drawing.Point(228, 64)
        Me.lblDia_012.Name = "lblDia_012"
        Me.lblDia_012.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_012.TabIndex = 86
        Me.lblDia_012.Text = "01"
        Me.lblDia_012.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_011
        '
        Me.lblDia_011.BackColor = System.Drawing.Color.White
        Me.lblDia_011.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_011.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_011.Location = New System.Drawing.Point(208, 64)
        Me.lblDia_011.Name = "lblDia_011"
        Me.lblDia_011.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_011.TabIndex = 85
        Me.lblDia_011.Text = "01"
        Me.lblDia_011.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_010
        '
        Me.lblDia_010.BackColor = System.Drawing.Color.White
        Me.lblDia_010.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_010.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_010.Location = New System.Drawing.Point(188, 64)
        Me.lblDia_010.Name = "lblDia_010"
        Me.lblDia_010.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_010.TabIndex = 84
        Me.lblDia_010.Text = "01"
        Me.lblDia_010.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_009
        '
        Me.lblDia_009.BackColor = System.Drawing.Color.White
        Me.lblDia_009.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_009.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_009.Location = New System.Drawing.Point(168, 64)
        Me.lblDia_009.Name = "lblDia_009"
        Me.lblDia_009.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_009.TabIndex = 83
        Me.lblDia_009.Text = "01"
        Me.lblDia_009.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_008
        '
        Me.lblDia_008.BackColor = System.Drawing.Color.White
        Me.lblDia_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_008.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_008.Location = New System.Drawing.Point(148, 64)
        Me.lblDia_008.Name = "lblDia_008"
        Me.lblDia_008.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_008.TabIndex = 82
        Me.lblDia_008.Text = "01"
        Me.lblDia_008.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_007
        '
        Me.lblDia_007.BackColor = System.Drawing.Color.White
        Me.lblDia_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_007.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_007.Location = New System.Drawing.Point(128, 64)
        Me.lblDia_007.Name = "lblDia_007"
        Me.lblDia_007.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_007.TabIndex = 81
        Me.lblDia_007.Text = "01"
        Me.lblDia_007.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_006
        '
        Me.lblDia_006.BackColor = System.Drawing.Color.White
        Me.lblDia_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_006.Location = New System.Drawing.Point(108, 64)
        Me.lblDia_006.Name = "lblDia_006"
        Me.lblDia_006.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_006.TabIndex = 80
        Me.lblDia_006.Text = "01"
        Me.lblDia_006.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_005
        '
        Me.lblDia_005.BackColor = System.Drawing.Color.White
        Me.lblDia_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_005.Location = New System.Drawing.Point(88, 64)
        Me.lblDia_005.Name = "lblDia_005"
        Me.lblDia_005.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_005.TabIndex = 79
        Me.lblDia_005.Text = "01"
        Me.lblDia_005.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_004
        '
        Me.lblDia_004.BackColor = System.Drawing.Color.White
        Me.lblDia_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_004.Location = New System.Drawing.Point(68, 64)
        Me.lblDia_004.Name = "lblDia_004"
        Me.lblDia_004.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_004.TabIndex = 78
        Me.lblDia_004.Text = "01"
        Me.lblDia_004.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_003
        '
        Me.lblDia_003.BackColor = System.Drawing.Color.White
        Me.lblDia_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_003.Location = New System.Drawing.Point(48, 64)
        Me.lblDia_003.Name = "lblDia_003"
        Me.lblDia_003.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_003.TabIndex = 77
        Me.lblDia_003.Text = "01"
        Me.lblDia_003.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_002
        '
        Me.lblDia_002.BackColor = System.Drawing.Color.White
        Me.lblDia_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_002.Location = New System.Drawing.Point(28, 64)
        Me.lblDia_002.Name = "lblDia_002"
        Me.lblDia_002.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_002.TabIndex = 76
        Me.lblDia_002.Text = "01"
        Me.lblDia_002.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaSemana_031
        '
        Me.lblDiaSemana_031.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDiaSemana_031.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemana_031.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaSemana_031.Location = New System.Drawing.Point(608, 44)
        Me.lblDiaSemana_031.Name = "lblDiaSemana_031"
        Me.lblDiaSemana_031.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaSemana_031.TabIndex = 75
        Me.lblDiaSemana_031.Text = "01"
        Me.lblDiaSemana_031.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaSemana_030
        '
        Me.lblDiaSemana_030.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDiaSemana_030.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemana_030.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaSemana_030.Location = New System.Drawing.Point(588, 44)
        Me.lblDiaSemana_030.Name = "lblDiaSemana_030"
        Me.lblDiaSemana_030.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaSemana_030.TabIndex = 74
        Me.lblDiaSemana_030.Text = "01"
        Me.lblDiaSemana_030.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaSemana_029
        '
        Me.lblDiaSemana_029.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDiaSemana_029.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemana_029.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaSemana_029.Location = New System.Drawing.Point(568, 44)
        Me.lblDiaSemana_029.Name = "lblDiaSemana_029"
        Me.lblDiaSemana_029.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaSemana_029.TabIndex = 73
        Me.lblDiaSemana_029.Text = "01"
        Me.lblDiaSemana_029.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaSemana_028
        '
        Me.lblDiaSemana_028.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDiaSemana_028.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemana_028.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaSemana_028.Location = New System.Drawing.Point(548, 44)
        Me.lblDiaSemana_028.Name = "lblDiaSemana_028"
        Me.lblDiaSemana_028.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaSemana_028.TabIndex = 72
        Me.lblDiaSemana_028.Text = "01"
        Me.lblDiaSemana_028.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaSemana_027
        '
        Me.lblDiaSemana_027.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDiaSemana_027.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemana_027.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaSemana_027.Location = New System.Drawing.Point(528, 44)
        Me.lblDiaSemana_027.Name = "lblDiaSemana_027"
        Me.lblDiaSemana_027.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaSemana_027.TabIndex = 71
        Me.lblDiaSemana_027.Text = "01"
        Me.lblDiaSemana_027.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaSemana_026
        '
        Me.lblDiaSemana_026.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDiaSemana_026.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemana_026.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaSemana_026.Location = New System.Drawing.Point(508, 44)
        Me.lblDiaSemana_026.Name = "lblDiaSemana_026"
        Me.lblDiaSemana_026.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaSemana_026.TabIndex = 70
        Me.lblDiaSemana_026.Text = "01"
        Me.lblDiaSemana_026.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaSemana_025
        '
        Me.lblDiaSemana_025.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDiaSemana_025.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemana_025.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaSemana_025.Location = New System.Drawing.Point(488, 44)
        Me.lblDiaSemana_025.Name = "lblDiaSemana_025"
        Me.lblDiaSemana_025.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaSemana_025.TabIndex = 69
        Me.lblDiaSemana_025.Text = "01"
        Me.lblDiaSemana_025.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaSemana_024
        '
        Me.lblDiaSemana_024.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDiaSemana_024.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemana_024.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaSemana_024.Location = New System.Drawing.Point(468, 44)
        Me.lblDiaSemana_024.Name = "lblDiaSemana_024"
        Me.lblDiaSemana_024.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaSemana_024.TabIndex = 68
        Me.lblDiaSemana_024.Text = "01"
        Me.lblDiaSemana_024.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaSemana_023
        '
        Me.lblDiaSemana_023.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDiaSemana_023.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemana_023.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaSemana_023.Location = New System.Drawing.Point(448, 44)
        Me.lblDiaSemana_023.Name = "lblDiaSemana_023"
        Me.lblDiaSemana_023.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaSemana_023.TabIndex = 67
        Me.lblDiaSemana_023.Text = "01"
        Me.lblDiaSemana_023.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaSemana_022
        '
        Me.lblDiaSemana_022.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDiaSemana_022.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemana_022.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaSemana_022.Location = New System.Drawing.Point(428, 44)
        Me.lblDiaSemana_022.Name = "lblDiaSemana_022"
        Me.lblDiaSemana_022.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaSemana_022.TabIndex = 66
        Me.lblDiaSemana_022.Text = "01"
        Me.lblDiaSemana_022.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaSemana_021
        '
        Me.lblDiaSemana_021.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDiaSemana_021.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemana_021.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaSemana_021.Location = New System.Drawing.Point(408, 44)
        Me.lblDiaSemana_021.Name = "lblDiaSemana_021"
        Me.lblDiaSemana_021.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaSemana_021.TabIndex = 65
        Me.lblDiaSemana_021.Text = "01"
        Me.lblDiaSemana_021.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaSemana_020
        '
        Me.lblDiaSemana_020.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDiaSemana_020.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemana_020.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaSemana_020.Location = New System.Drawing.Point(388, 44)
        Me.lblDiaSemana_020.Name = "lblDiaSemana_020"
        Me.lblDiaSemana_020.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaSemana_020.TabIndex = 64
        Me.lblDiaSemana_020.Text = "01"
        Me.lblDiaSemana_020.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaSemana_019
        '
        Me.lblDiaSemana_019.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDiaSemana_019.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemana_019.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaSemana_019.Location = New System.Drawing.Point(368, 44)
        Me.lblDiaSemana_019.Name = "lblDiaSemana_019"
        Me.lblDiaSemana_019.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaSemana_019.TabIndex = 63
        Me.lblDiaSemana_019.Text = "01"
        Me.lblDiaSemana_019.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaSemana_018
        '
        Me.lblDiaSemana_018.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDiaSemana_018.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemana_018.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaSemana_018.Location = New System.Drawing.Point(348, 44)
        Me.lblDiaSemana_018.Name = "lblDiaSemana_018"
        Me.lblDiaSemana_018.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaSemana_018.TabIndex = 62
        Me.lblDiaSemana_018.Text = "01"
        Me.lblDiaSemana_018.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaSemana_017
        '
        Me.lblDiaSemana_017.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDiaSemana_017.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemana_017.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaSemana_017.Location = New System.Drawing.Point(328, 44)
        Me.lblDiaSemana_017.Name = "lblDiaSemana_017"
        Me.lblDiaSemana_017.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaSemana_017.TabIndex = 61
        Me.lblDiaSemana_017.Text = "01"
        Me.lblDiaSemana_017.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaSemana_016
        '
        Me.lblDiaSemana_016.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDiaSemana_016.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemana_016.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaSemana_016.Location = New System.Drawing.Point(308, 44)
        Me.lblDiaSemana_016.Name = "lblDiaSemana_016"
        Me.lblDiaSemana_016.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaSemana_016.TabIndex = 60
        Me.lblDiaSemana_016.Text = "01"
        Me.lblDiaSemana_016.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaSemana_015
        '
        Me.lblDiaSemana_015.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDiaSemana_015.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemana_015.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaSemana_015.Location = New System.Drawing.Point(288, 44)
        Me.lblDiaSemana_015.Name = "lblDiaSemana_015"
        Me.lblDiaSemana_015.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaSemana_015.TabIndex = 59
        Me.lblDiaSemana_015.Text = "01"
        Me.lblDiaSemana_015.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaSemana_014
        '
        Me.lblDiaSemana_014.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDiaSemana_014.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemana_014.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaSemana_014.Location = New System.Drawing.Point(268, 44)
        Me.lblDiaSemana_014.Name = "lblDiaSemana_014"
        Me.lblDiaSemana_014.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaSemana_014.TabIndex = 58
        Me.lblDiaSemana_014.Text = "01"
        Me.lblDiaSemana_014.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaSemana_013
        '
        Me.lblDiaSemana_013.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDiaSemana_013.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemana_013.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaSemana_013.Location = New System.Drawing.Point(248, 44)
        Me.lblDiaSemana_013.Name = "lblDiaSemana_013"
        Me.lblDiaSemana_013.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaSemana_013.TabIndex = 57
        Me.lblDiaSemana_013.Text = "01"
        Me.lblDiaSemana_013.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaSemana_012
        '
        Me.lblDiaSemana_012.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDiaSemana_012.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemana_012.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaSemana_012.Location = New System.Drawing.Point(228, 44)
        Me.lblDiaSemana_012.Name = "lblDiaSemana_012"
        Me.lblDiaSemana_012.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaSemana_012.TabIndex = 56
        Me.lblDiaSemana_012.Text = "01"
        Me.lblDiaSemana_012.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaSemana_011
        '
        Me.lblDiaSemana_011.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDiaSemana_011.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemana_011.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaSemana_011.Location = New System.Drawing.Point(208, 44)
        Me.lblDiaSemana_011.Name = "lblDiaSemana_011"
        Me.lblDiaSemana_011.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaSemana_011.TabIndex = 55
        Me.lblDiaSemana_011.Text = "01"
        Me.lblDiaSemana_011.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaSemana_010
        '
        Me.lblDiaSemana_010.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDiaSemana_010.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemana_010.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaSemana_010.Location = New System.Drawing.Point(188, 44)
        Me.lblDiaSemana_010.Name = "lblDiaSemana_010"
        Me.lblDiaSemana_010.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaSemana_010.TabIndex = 54
        Me.lblDiaSemana_010.Text = "01"
        Me.lblDiaSemana_010.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaSemana_009
        '
        Me.lblDiaSemana_009.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDiaSemana_009.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemana_009.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaSemana_009.Location = New System.Drawing.Point(168, 44)
        Me.lblDiaSemana_009.Name = "lblDiaSemana_009"
        Me.lblDiaSemana_009.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaSemana_009.TabIndex = 53
        Me.lblDiaSemana_009.Text = "01"
        Me.lblDiaSemana_009.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaSemana_008
        '
        Me.lblDiaSemana_008.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDiaSemana_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemana_008.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaSemana_008.Location = New System.Drawing.Point(148, 44)
        Me.lblDiaSemana_008.Name = "lblDiaSemana_008"
        Me.lblDiaSemana_008.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaSemana_008.TabIndex = 52
        Me.lblDiaSemana_008.Text = "01"
        Me.lblDiaSemana_008.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaSemana_007
        '
        Me.lblDiaSemana_007.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDiaSemana_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemana_007.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaSemana_007.Location = New System.Drawing.Point(128, 44)
        Me.lblDiaSemana_007.Name = "lblDiaSemana_007"
        Me.lblDiaSemana_007.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaSemana_007.TabIndex = 51
        Me.lblDiaSemana_007.Text = "01"
        Me.lblDiaSemana_007.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaSemana_006
        '
        Me.lblDiaSemana_006.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDiaSemana_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemana_006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaSemana_006.Location = New System.Drawing.Point(108, 44)
        Me.lblDiaSemana_006.Name = "lblDiaSemana_006"
        Me.lblDiaSemana_006.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaSemana_006.TabIndex = 50
        Me.lblDiaSemana_006.Text = "01"
        Me.lblDiaSemana_006.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaSemana_005
        '
        Me.lblDiaSemana_005.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDiaSemana_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemana_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaSemana_005.Location = New System.Drawing.Point(88, 44)
        Me.lblDiaSemana_005.Name = "lblDiaSemana_005"
        Me.lblDiaSemana_005.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaSemana_005.TabIndex = 49
        Me.lblDiaSemana_005.Text = "01"
        Me.lblDiaSemana_005.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaSemana_004
        '
        Me.lblDiaSemana_004.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDiaSemana_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemana_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaSemana_004.Location = New System.Drawing.Point(68, 44)
        Me.lblDiaSemana_004.Name = "lblDiaSemana_004"
        Me.lblDiaSemana_004.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaSemana_004.TabIndex = 48
        Me.lblDiaSemana_004.Text = "01"
        Me.lblDiaSemana_004.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaSemana_003
        '
        Me.lblDiaSemana_003.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDiaSemana_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemana_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaSemana_003.Location = New System.Drawing.Point(48, 44)
        Me.lblDiaSemana_003.Name = "lblDiaSemana_003"
        Me.lblDiaSemana_003.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaSemana_003.TabIndex = 47
        Me.lblDiaSemana_003.Text = "01"
        Me.lblDiaSemana_003.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaSemana_002
        '
        Me.lblDiaSemana_002.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDiaSemana_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemana_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaSemana_002.Location = New System.Drawing.Point(28, 44)
        Me.lblDiaSemana_002.Name = "lblDiaSemana_002"
        Me.lblDiaSemana_002.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaSemana_002.TabIndex = 46
        Me.lblDiaSemana_002.Text = "01"
        Me.lblDiaSemana_002.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_031
        '
        Me.lblDia_031.BackColor = System.Drawing.Color.White
        Me.lblDia_031.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_031.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_031.Location = New System.Drawing.Point(608, 64)
        Me.lblDia_031.Name = "lblDia_031"
        Me.lblDia_031.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_031.TabIndex = 45
        Me.lblDia_031.Text = "01"
        Me.lblDia_031.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_001
        '
        Me.lblHorario_001.BackColor = System.Drawing.Color.White
        Me.lblHorario_001.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_001.Location = New System.Drawing.Point(8, 84)
        Me.lblHorario_001.Name = "lblHorario_001"
        Me.lblHorario_001.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_001.TabIndex = 44
        Me.lblHorario_001.Text = "AB"
        Me.lblHorario_001.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblMes2
        '
        Me.lblMes2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblMes2.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblMes2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMes2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMes2.Location = New System.Drawing.Point(121, 22)
        Me.lblMes2.Name = "lblMes2"
        Me.lblMes2.Size = New System.Drawing.Size(509, 17)
        Me.lblMes2.TabIndex = 31
        '
        'lblMes1
        '
        Me.lblMes1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblMes1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblMes1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMes1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMes1.Location = New System.Drawing.Point(8, 22)
        Me.lblMes1.Name = "lblMes1"
        Me.lblMes1.Size = New System.Drawing.Size(109, 17)
        Me.lblMes1.TabIndex = 30
        '
        'lblDiaSemana_001
        '
        Me.lblDiaSemana_001.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDiaSemana_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemana_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaSemana_001.Location = New System.Drawing.Point(8, 44)
        Me.lblDiaSemana_001.Name = "lblDiaSemana_001"
        Me.lblDiaSemana_001.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaSemana_001.TabIndex = 29
        Me.lblDiaSemana_001.Text = "01"
        Me.lblDiaSemana_001.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_001
        '
        Me.lblDia_001.BackColor = System.Drawing.Color.White
        Me.lblDia_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_001.Location = New System.Drawing.Point(8, 64)
        Me.lblDia_001.Name = "lblDia_001"
        Me.lblDia_001.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_001.TabIndex = 28
        Me.lblDia_001.Text = "01"
        Me.lblDia_001.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.lblCor_004)
        Me.Frame2.Controls.Add(Me.lblCor_002)
        Me.Frame2.Controls.Add(Me.lblCor_003)
        Me.Frame2.Controls.Add(Me.lblCor_001)
        Me.Frame2.Controls.Add(Me.lblCor_000)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 496)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(637, 41)
        Me.Frame2.TabIndex = 21
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Calendário"
        '
        'lblCor_004
        '
        Me.lblCor_004.Appearance = VBLibrary.VB6AppearanceConstants.vbAppearFlat
        Me.lblCor_004.BackColor = System.Drawing.SystemColors.Window
        Me.lblCor_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCor_004.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCor_004.Location = New System.Drawing.Point(499, 16)
        Me.lblCor_004.Name = "lblCor_004"
        Me.lblCor_004.Size = New System.Drawing.Size(127, 17)
        Me.lblCor_004.TabIndex = 26
        Me.lblCor_004.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCor_002
        '
        Me.lblCor_002.Appearance = VBLibrary.VB6AppearanceConstants.vbAppearFlat
        Me.lblCor_002.BackColor = System.Drawing.SystemColors.Window
        Me.lblCor_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCor_002.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCor_002.Location = New System.Drawing.Point(247, 16)
        Me.lblCor_002.Name = "lblCor_002"
        Me.lblCor_002.Size = New System.Drawing.Size(127, 17)
        Me.lblCor_002.TabIndex = 25
        Me.lblCor_002.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCor_003
        '
        Me.lblCor_003.Appearance = VBLibrary.VB6AppearanceConstants.vbAppearFlat
        Me.lblCor_003.BackColor = System.Drawing.SystemColors.Window
        Me.lblCor_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCor_003.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCor_003.Location = New System.Drawing.Point(371, 16)
        Me.lblCor_003.Name = "lblCor_003"
        Me.lblCor_003.Size = New System.Drawing.Size(131, 17)
        Me.lblCor_003.TabIndex = 24
        Me.lblCor_003.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCor_001
        '
        Me.lblCor_001.Appearance = VBLibrary.VB6AppearanceConstants.vbAppearFlat
        Me.lblCor_001.BackColor = System.Drawing.SystemColors.Window
        Me.lblCor_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCor_001.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCor_001.Location = New System.Drawing.Point(127, 16)
        Me.lblCor_001.Name = "lblCor_001"
        Me.lblCor_001.Size = New System.Drawing.Size(123, 17)
        Me.lblCor_001.TabIndex = 23
        Me.lblCor_001.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCor_000
        '
        Me.lblCor_000.Appearance = VBLibrary.VB6AppearanceConstants.vbAppearFlat
        Me.lblCor_000.BackColor = System.Drawing.SystemColors.Window
        Me.lblCor_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCor_000.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCor_000.Location = New System.Drawing.Point(7, 16)
        Me.lblCor_000.Name = "lblCor_000"
        Me.lblCor_000.Size = New System.Drawing.Size(123, 17)
        Me.lblCor_000.TabIndex = 22
        Me.lblCor_000.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'picTitulo
        '
        Me.picTitulo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.picTitulo.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.picTitulo.Controls.Add(Me.lblTitulo)
        Me.picTitulo.Controls.Add(Me.lblSubtitulo)
        Me.picTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.picTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picTitulo.Location = New System.Drawing.Point(0, 0)
        Me.picTitulo.Name = "picTitulo"
        Me.picTitulo.Size = New System.Drawing.Size(1091, 49)
        Me.picTitulo.TabIndex = 18
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitulo.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitulo.Location = New System.Drawing.Point(12, 8)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(110, 13)
        Me.lblTitulo.TabIndex = 19
        Me.lblTitulo.Text = "Escala de Serviço"
        '
        'lblSubtitulo
        '
        Me.lblSubtitulo.AutoSize = True
        Me.lblSubtitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblSubtitulo.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblSubtitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubtitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSubtitulo.Location = New System.Drawing.Point(28, 28)
        Me.lblSubtitulo.Name = "lblSubtitulo"
        Me.lblSubtitulo.Size = New System.Drawing.Size(216, 13)
        Me.lblSubtitulo.TabIndex = 20
        Me.lblSubtitulo.Text = "Escala de Serviço para os Horário definidos."
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.AutoRedraw = True
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(1091, 39)
        Me.CRTBAR1.TabIndex = 17
        '
        'PL1
        '
        Me.PL1.AutoRedraw = True
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(464, 96)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 148
        '
        'frCompet
        '
        Me.frCompet.BackColor = System.Drawing.SystemColors.Control
        Me.frCompet.Controls.Add(Me.cmdBuscaEscalas)
        Me.frCompet.Controls.Add(Me.txDescricao)
        Me.frCompet.Controls.Add(Me.txCodEscala)
        Me.frCompet.Controls.Add(Me.Frame4)
        Me.frCompet.Controls.Add(Me.txCompetencia)
        Me.frCompet.Controls.Add(Me.Label4)
        Me.frCompet.Controls.Add(Me.Label3)
        Me.frCompet.Controls.Add(Me.Label0)
        Me.frCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frCompet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frCompet.Location = New System.Drawing.Point(8, 88)
        Me.frCompet.Name = "frCompet"
        Me.frCompet.Size = New System.Drawing.Size(485, 117)
        Me.frCompet.TabIndex = 32
        Me.frCompet.TabStop = False
        Me.frCompet.Text = "Escala"
        '
        'cmdBuscaEscalas
        '
        Me.cmdBuscaEscalas.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBuscaEscalas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBuscaEscalas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBuscaEscalas.Location = New System.Drawing.Point(112, 40)
        Me.cmdBuscaEscalas.Name = "cmdBuscaEscalas"
        Me.cmdBuscaEscalas.Size = New System.Drawing.Size(24, 21)
        Me.cmdBuscaEscalas.TabIndex = 0
        Me.cmdBuscaEscalas.Text = "..."
        Me.cmdBuscaEscalas.UseVisualStyleBackColor = False
        '
        'txDescricao
        '
        Me.txDescricao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDescricao.Location = New System.Drawing.Point(144, 40)
        Me.txDescricao.MaxLength = 50
        Me.txDescricao.Name = "txDescricao"
        Me.txDescricao.Size = New System.Drawing.Size(321, 20)
        Me.txDescricao.TabIndex = 2
        '
        'txCodEscala
        '
        Me.txCodEscala.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodEscala.Location = New System.Drawing.Point(16, 40)
        Me.txCodEscala.MaxLength = 10
        Me.txCodEscala.Name = "txCodEscala"
        Me.txCodEscala.Size = New System.Drawing.Size(89, 20)
        Me.txCodEscala.TabIndex = 1
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.lblDataTermino)
        Me.Frame4.Controls.Add(Me.lblDataInicio)
        Me.Frame4.Controls.Add(Me.Label2)
        Me.Frame4.Controls.Add(Me.Label1)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(144, 68)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(269, 41)
        Me.Frame4.TabIndex = 33
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Intervalo"
        '
        'lblDataTermino
        '
        Me.lblDataTermino.BackColor = System.Drawing.SystemColors.Control
        Me.lblDataTermino.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblDataTermino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataTermino.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDataTermino.Location = New System.Drawing.Point(180, 16)
        Me.lblDataTermino.Name = "lblDataTermino"
        Me.lblDataTermino.Size = New System.Drawing.Size(69, 17)
        Me.lblDataTermino.TabIndex = 37
        '
        'lblDataInicio
        '
        Me.lblDataInicio.BackColor = System.Drawing.SystemColors.Control
        Me.lblDataInicio.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblDataInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataInicio.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDataInicio.Location = New System.Drawing.Point(48, 16)
        Me.lblDataInicio.Name = "lblDataInicio"
        Me.lblDataInicio.Size = New System.Drawing.Size(69, 17)
        Me.lblDataInicio.TabIndex = 36
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(131, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "Termino"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(13, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "Inicio"
        '
        'txCompetencia
        '
        Me.txCompetencia.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txCompetencia.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txCompetencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCompetencia.HidePromptOnLeave = True
        Me.txCompetencia.Location = New System.Drawing.Point(16, 84)
        Me.txCompetencia.Mask = "####\/##"
        Me.txCompetencia.Name = "txCompetencia"
        Me.txCompetencia.ResetOnPrompt = False
        Me.txCompetencia.ResetOnSpace = False
        Me.txCompetencia.Size = New System.Drawing.Size(61, 20)
        Me.txCompetencia.TabIndex = 3
        Me.txCompetencia.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(141, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 138
        Me.Label4.Text = "Descrição"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(13, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 13)
        Me.Label3.TabIndex = 137
        Me.Label3.Text = "Código Escala"
        '
        'Label0
        '
        Me.Label0.AutoSize = True
        Me.Label0.BackColor = System.Drawing.SystemColors.Control
        Me.Label0.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label0.Location = New System.Drawing.Point(13, 68)
        Me.Label0.Name = "Label0"
        Me.Label0.Size = New System.Drawing.Size(69, 13)
        Me.Label0.TabIndex = 38
        Me.Label0.Text = "Competência"
        '
        'f77EscalaPorTurmaNew
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(1091, 547)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.picTitulo)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame6)
        Me.Controls.Add(Me.frEscala)
        Me.Controls.Add(Me.frProcessa)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.frCompet)
        Me.HelpContextID = 200302200
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77EscalaPorTurmaNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Escalas"
        Me.Frame3.ResumeLayout(False)
        Me.Frame6.ResumeLayout(False)
        CType(Me.GridHorario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frEscala.ResumeLayout(False)
        Me.frEscala.PerformLayout()
        Me.Frame7.ResumeLayout(False)
        Me.Frame7.PerformLayout()
        Me.Frame9.ResumeLayout(False)
        Me.Frame9.PerformLayout()
        Me.Frame8.ResumeLayout(False)
        Me.Frame8.PerformLayout()
        Me.Frame5.ResumeLayout(False)
        Me.frProcessa.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picTitulo.ResumeLayout(False)
        Me.picTitulo.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frCompet.ResumeLayout(False)
        Me.frCompet.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
