Partial Class f77CadEscDetalheNew
    Inherits VBLibrary.VB6Form

    'NOTA: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Frame4 = New VBLibrary.VB6Frame
        Me.OpRelat_000 = New VBLibrary.VB6OptionButton
        Me.OpRelat_001 = New VBLibrary.VB6OptionButton
        Me.Frame3 = New VBLibrary.VB6Frame
        Me.lblEscala = New VBLibrary.VB6Label
        Me.lblPeriodo = New VBLibrary.VB6Label
        Me.lblLotacao = New VBLibrary.VB6Label
        Me.Frame6 = New VBLibrary.VB6Frame
        Me.GridHorario = New VBLibrary.VB6MSFlexGrid
        Me.frEscala = New VBLibrary.VB6Frame
        Me.cmdCracha = New VBLibrary.VB6CommandButton
        Me.txCracha = New VBLibrary.VB6TextBox
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.chkDia_001 = New VBLibrary.VB6CheckBox
        Me.chkDia_002 = New VBLibrary.VB6CheckBox
        Me.chkDia_003 = New VBLibrary.VB6CheckBox
        Me.chkDia_004 = New VBLibrary.VB6CheckBox
        Me.chkDia_005 = New VBLibrary.VB6CheckBox
        Me.chkDia_006 = New VBLibrary.VB6CheckBox
        Me.chkDia_007 = New VBLibrary.VB6CheckBox
        Me.chkDia_008 = New VBLibrary.VB6CheckBox
        Me.chkDia_009 = New VBLibrary.VB6CheckBox
        Me.chkDia_010 = New VBLibrary.VB6CheckBox
        Me.chkDia_011 = New VBLibrary.VB6CheckBox
        Me.chkDia_012 = New VBLibrary.VB6CheckBox
        Me.chkDia_013 = New VBLibrary.VB6CheckBox
        Me.chkDia_014 = New VBLibrary.VB6CheckBox
        Me.chkDia_015 = New VBLibrary.VB6CheckBox
        Me.chkDia_016 = New VBLibrary.VB6CheckBox
        Me.chkDia_017 = New VBLibrary.VB6CheckBox
        Me.chkDia_018 = New VBLibrary.VB6CheckBox
        Me.chkDia_019 = New VBLibrary.VB6CheckBox
        Me.chkDia_020 = New VBLibrary.VB6CheckBox
        Me.chkDia_021 = New VBLibrary.VB6CheckBox
        Me.chkDia_022 = New VBLibrary.VB6CheckBox
        Me.chkDia_023 = New VBLibrary.VB6CheckBox
        Me.chkDia_024 = New VBLibrary.VB6CheckBox
        Me.chkDia_025 = New VBLibrary.VB6CheckBox
        Me.chkDia_026 = New VBLibrary.VB6CheckBox
        Me.chkDia_027 = New VBLibrary.VB6CheckBox
        Me.chkDia_028 = New VBLibrary.VB6CheckBox
        Me.chkDia_029 = New VBLibrary.VB6CheckBox
        Me.chkDia_030 = New VBLibrary.VB6CheckBox
        Me.chkDia_031 = New VBLibrary.VB6CheckBox
        Me.lblHorario_001 = New VBLibrary.VB6Label
        Me.lblHorario_002 = New VBLibrary.VB6Label
        Me.lblHorario_003 = New VBLibrary.VB6Label
        Me.lblHorario_004 = New VBLibrary.VB6Label
        Me.lblHorario_005 = New VBLibrary.VB6Label
        Me.lblHorario_006 = New VBLibrary.VB6Label
        Me.lblHorario_007 = New VBLibrary.VB6Label
        Me.lblHorario_008 = New VBLibrary.VB6Label
        Me.lblHorario_009 = New VBLibrary.VB6Label
        Me.lblHorario_010 = New VBLibrary.VB6Label
        Me.lblHorario_011 = New VBLibrary.VB6Label
        Me.lblHorario_012 = New VBLibrary.VB6Label
        Me.lblHorario_013 = New VBLibrary.VB6Label
        Me.lblHorario_014 = New VBLibrary.VB6Label
        Me.lblHorario_015 = New VBLibrary.VB6Label
        Me.lblHorario_016 = New VBLibrary.VB6Label
        Me.lblHorario_017 = New VBLibrary.VB6Label
        Me.lblHorario_018 = New VBLibrary.VB6Label
        Me.lblHorario_019 = New VBLibrary.VB6Label
        Me.lblHorario_020 = New VBLibrary.VB6Label
        Me.lblHorario_021 = New VBLibrary.VB6Label
        Me.lblHorario_022 = New VBLibrary.VB6Label
        Me.lblHorario_023 = New VBLibrary.VB6Label
        Me.lblHorario_024 = New VBLibrary.VB6Label
        Me.lblHorario_025 = New VBLibrary.VB6Label
        Me.lblHorario_026 = New VBLibrary.VB6Label
        Me.lblHorario_027 = New VBLibrary.VB6Label
        Me.lblHorario_028 = New VBLibrary.VB6Label
        Me.lblHorario_029 = New VBLibrary.VB6Label
        Me.lblHorario_030 = New VBLibrary.VB6Label
        Me.lblHorario_031 = New VBLibrary.VB6Label
        Me.lblDia_030 = New VBLibrary.VB6Label
        Me.lblDia_029 = New VBLibrary.VB6Label
        Me.lblDia_028 = New VBLibrary.VB6Label
        Me.lblDia_027 = New VBLibrary.VB6Label
        Me.lblDia_026 = New VBLibrary.VB6Label
        Me.lblDia_025 = New VBLibrary.VB6Label
        Me.lblDia_024 = New VBLibrary.VB6Label
        Me.lblDia_023 = New VBLibrary.VB6Label
        Me.lblDia_022 = New VBLibrary.VB6Label
        Me.lblDia_021 = New VBLibrary.VB6Label
        Me.lblDia_020 = New VBLibrary.VB6Label
        Me.lblDia_019 = New VBLibrary.VB6Label
        Me.lblDia_018 = New VBLibrary.VB6Label
        Me.lblDia_017 = New VBLibrary.VB6Label
        Me.lblDia_016 = New VBLibrary.VB6Label
        Me.lblDia_015 = New VBLibrary.VB6Label
        Me.lblDia_014 = New VBLibrary.VB6Label
        Me.lblDia_013 = New VBLibrary.VB6Label
        Me.lblDia_012 = New VBLibrary.VB6Label
        Me.lblDia_011 = New VBLibrary.VB6Label
        Me.lblDia_010 = New VBLibrary.VB6Label
        Me.lblDia_009 = New VBLibrary.VB6Label
        Me.lblDia_008 = New VBLibrary.VB6Label
        Me.lblDia_007 = New VBLibrary.VB6Label
        Me.lblDia_006 = New VBLibrary.VB6Label
        Me.lblDia_005 = New VBLibrary.VB6Label
        Me.lblDia_004 = New VBLibrary.VB6Label
        Me.lblDia_003 = New VBLibrary.VB6Label
        Me.lblDia_002 = New VBLibrary.VB6Label
        Me.lblDia_001 = New VBLibrary.VB6Label
        Me.lblDiaSemana_031 = New VBLibrary.VB6Label
        Me.lblDiaSemana_030 = New VBLibrary.VB6Label
        Me.lblDiaSemana_029 = New VBLibrary.VB6Label
        Me.lblDiaSemana_028 = New VBLibrary.VB6Label
        Me.lblDiaSemana_027 = New VBLibrary.VB6Label
        Me.lblDiaSemana_026 = New VBLibrary.VB6Label
        Me.lblDiaSemana_025 = New VBLibrary.VB6Label
        Me.lblDiaSemana_024 = New VBLibrary.VB6Label
        Me.lblDiaSemana_023 = New VBLibrary.VB6Label
        Me.lblDiaSemana_022 = New VBLibrary.VB6Label
        Me.lblDiaSemana_021 = New VBLibrary.VB6Label
        Me.lblDiaSemana_020 = New VBLibrary.VB6Label
        Me.lblDiaSemana_019 = New VBLibrary.VB6Label
        Me.lblDiaSemana_018 = New VBLibrary.VB6Label
        Me.lblDiaSemana_017 = New VBLibrary.VB6Label
        Me.lblDiaSemana_016 = New VBLibrary.VB6Label
        Me.lblDiaSemana_015 = New VBLibrary.VB6Label
        Me.lblDiaSemana_014 = New VBLibrary.VB6Label
        Me.lblDiaSemana_013 = New VBLibrary.VB6Label
        Me.lblDiaSemana_012 = New VBLibrary.VB6Label
        Me.lblDiaSemana_011 = New VBLibrary.VB6Label
        Me.lblDiaSemana_010 = New VBLibrary.VB6Label
        Me.lblDiaSemana_009 = New VBLibrary.VB6Label
        Me.lblDiaSemana_008 = New VBLibrary.VB6Label
        Me.lblDiaSemana_007 = New VBLibrary.VB6Label
        Me.lblDiaSemana_006 = New VBLibrary.VB6Label
        Me.lblDiaSemana_005 = New VBLibrary.VB6Label
        Me.lblDiaSemana_004 = New VBLibrary.VB6Label
        Me.lblDiaSemana_003 = New VBLibrary.VB6Label
        Me.lblDiaSemana_002 = New VBLibrary.VB6Label
        Me.lblDiaSemana_001 = New VBLibrary.VB6Label
        Me.lblDia_031 = New VBLibrary.VB6Label
        Me.lblMes1 = New VBLibrary.VB6Label
        Me.lblMes2 = New VBLibrary.VB6Label
        Me.Frame2 = New VBLibrary.VB6Frame
        Me.lblDiaCal_031 = New VBLibrary.VB6Label
        Me.lblDiaCal_001 = New VBLibrary.VB6Label
        Me.lblDiaCal_002 = New VBLibrary.VB6Label
        Me.lblDiaCal_003 = New VBLibrary.VB6Label
        Me.lblDiaCal_004 = New VBLibrary.VB6Label
        Me.lblDiaCal_005 = New VBLibrary.VB6Label
        Me.lblDiaCal_006 = New VBLibrary.VB6Label
        Me.lblDiaCal_007 = New VBLibrary.VB6Label
        Me.lblDiaCal_008 = New VBLibrary.VB6Label
        Me.lblDiaCal_009 = New VBLibrary.VB6Label
        Me.lblDiaCal_010 = New VBLibrary.VB6Label
        Me.lblDiaCal_011 = New VBLibrary.VB6Label
        Me.lblDiaCal_012 = New VBLibrary.VB6Label
        Me.lblDiaCal_013 = New VBLibrary.VB6Label
        Me.lblDiaCal_014 = New VBLibrary.VB6Label
        Me.lblDiaCal_015 = New VBLibrary.VB6Label
        Me.lblDiaCal_016 = New VBLibrary.VB6Label
        Me.lblDiaCal_017 = New VBLibrary.VB6Label
        Me.lblDiaCal_018 = New VBLibrary.VB6Label
        Me.lblDiaCal_019 = New VBLibrary.VB6Label
        Me.lblDiaCal_020 = New VBLibrary.VB6Label
        Me.lblDiaCal_021 = New VBLibrary.VB6Label
        Me.lblDiaCal_022 = New VBLibrary.VB6Label
        Me.lblDiaCal_023 = New VBLibrary.VB6Label
        Me.lblDiaCal_024 = New VBLibrary.VB6Label
        Me.lblDiaCal_025 = New VBLibrary.VB6Label
        Me.lblDiaCal_026 = New VBLibrary.VB6Label
        Me.lblDiaCal_027 = New VBLibrary.VB6Label
        Me.lblDiaCal_028 = New VBLibrary.VB6Label
        Me.lblDiaCal_029 = New VBLibrary.VB6Label
        Me.lblDiaCal_030 = New VBLibrary.VB6Label
        Me.lblCor_000 = New VBLibrary.VB6Label
        Me.lblCor_001 = New VBLibrary.VB6Label
        Me.lblCor_003 = New VBLibrary.VB6Label
        Me.lblCor_002 = New VBLibrary.VB6Label
        Me.lblCor_004 = New VBLibrary.VB6Label
        Me.PL1 = New CRPLst80.PL
        Me.Label3 = New VBLibrary.VB6Label
        Me.lblPessoa = New VBLibrary.VB6Label
        Me.Label2 = New VBLibrary.VB6Label
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.picTitulo = New VBLibrary.VB6PictureBox
        Me.lblTitulo = New VBLibrary.VB6Label
        Me.lblSubtitulo = New VBLibrary.VB6Label
        Me.grGrid = New VBLibrary.VB6MSFlexGrid
        Me.Label1 = New VBLibrary.VB6Label
        Me.lblDia_061 = New VBLibrary.VB6Label
        Me.lblDia_060 = New VBLibrary.VB6Label
        Me.lblDia_059 = New VBLibrary.VB6Label
        Me.lblDia_058 = New VBLibrary.VB6Label
        Me.lblDia_057 = New VBLibrary.VB6Label
        Me.lblDia_056 = New VBLibrary.VB6Label
        Me.lblDia_055 = New VBLibrary.VB6Label
        Me.lblDia_054 = New VBLibrary.VB6Label
        Me.lblDia_053 = New VBLibrary.VB6Label
        Me.lblDia_052 = New VBLibrary.VB6Label
        Me.lblDia_051 = New VBLibrary.VB6Label
        Me.lblDia_050 = New VBLibrary.VB6Label
        Me.lblDia_049 = New VBLibrary.VB6Label
        Me.lblDia_048 = New VBLibrary.VB6Label
        Me.lblDia_047 = New VBLibrary.VB6Label
        Me.lblDia_046 = New VBLibrary.VB6Label
        Me.lblDia_045 = New VBLibrary.VB6Label
        Me.lblDia_044 = New VBLibrary.VB6Label
        Me.lblDia_043 = New VBLibrary.VB6Label
        Me.lblDia_042 = New VBLibrary.VB6Label
        Me.lblDia_041 = New VBLibrary.VB6Label
        Me.lblDia_040 = New VBLibrary.VB6Label
        Me.lblDia_039 = New VBLibrary.VB6Label
        Me.lblDia_038 = New VBLibrary.VB6Label
        Me.lblDia_037 = New VBLibrary.VB6Label
        Me.lblDia_036 = New VBLibrary.VB6Label
        Me.lblDia_035 = New VBLibrary.VB6Label
        Me.lblDia_034 = New VBLibrary.VB6Label
        Me.lblDia_033 = New VBLibrary.VB6Label
        Me.lblDia_032 = New VBLibrary.VB6Label
        Me.lblDia_000 = New VBLibrary.VB6Label
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame6.SuspendLayout()
        CType(Me.GridHorario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frEscala.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picTitulo.SuspendLayout()
        CType(Me.grGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.OpRelat_000)
        Me.Frame4.Controls.Add(Me.OpRelat_001)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(496, 88)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(161, 41)
        Me.Frame4.TabIndex = 213
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Relatório"
        '
        'OpRelat_000
        '
        Me.OpRelat_000.BackColor = System.Drawing.SystemColors.Control
        Me.OpRelat_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpRelat_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpRelat_000.Location = New System.Drawing.Point(80, 16)
        Me.OpRelat_000.Name = "OpRelat_000"
        Me.OpRelat_000.Size = New System.Drawing.Size(78, 17)
        Me.OpRelat_000.TabIndex = 215
        Me.OpRelat_000.TabStop = True
        Me.OpRelat_000.Text = "Calendário"
        Me.OpRelat_000.UseVisualStyleBackColor = False
        '
        'OpRelat_001
        '
        Me.OpRelat_001.BackColor = System.Drawing.SystemColors.Control
        Me.OpRelat_001.Checked = True
        Me.OpRelat_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpRelat_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpRelat_001.Location = New System.Drawing.Point(6, 16)
        Me.OpRelat_001.Name = "OpRelat_001"
        Me.OpRelat_001.Size = New System.Drawing.Size(73, 17)
        Me.OpRelat_001.TabIndex = 214
        Me.OpRelat_001.TabStop = True
        Me.OpRelat_001.Text = "Listagem"
        Me.OpRelat_001.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.lblEscala)
        Me.Frame3.Controls.Add(Me.lblPeriodo)
        Me.Frame3.Controls.Add(Me.lblLotacao)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(8, 88)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(481, 41)
        Me.Frame3.TabIndex = 209
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Escala"
        '
        'lblEscala
        '
        Me.lblEscala.BackColor = System.Drawing.SystemColors.Control
        Me.lblEscala.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblEscala.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEscala.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblEscala.Location = New System.Drawing.Point(8, 16)
        Me.lblEscala.Name = "lblEscala"
        Me.lblEscala.Size = New System.Drawing.Size(57, 17)
        Me.lblEscala.TabIndex = 212
        '
        'lblPeriodo
        '
        Me.lblPeriodo.BackColor = System.Drawing.SystemColors.Control
        Me.lblPeriodo.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblPeriodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriodo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPeriodo.Location = New System.Drawing.Point(276, 16)
        Me.lblPeriodo.Name = "lblPeriodo"
        Me.lblPeriodo.Size = New System.Drawing.Size(193, 17)
        Me.lblPeriodo.TabIndex = 211
        '
        'lblLotacao
        '
        Me.lblLotacao.BackColor = System.Drawing.SystemColors.Control
        Me.lblLotacao.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLotacao.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblLotacao.Location = New System.Drawing.Point(72, 16)
        Me.lblLotacao.Name = "lblLotacao"
        Me.lblLotacao.Size = New System.Drawing.Size(193, 17)
        Me.lblLotacao.TabIndex = 210
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.GridHorario)
        Me.Frame6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(672, 88)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Size = New System.Drawing.Size(425, 465)
        Me.Frame6.TabIndex = 207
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
        Me.GridHorario.GridLineWidth = CType(0, Short)
        Me.GridHorario.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.GridHorario.Location = New System.Drawing.Point(8, 16)
        Me.GridHorario.Name = "GridHorario"
        Me.GridHorario.Redraw = False
        Me.GridHorario.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.GridHorario.Size = New System.Drawing.Size(409, 441)
        Me.GridHorario.TabIndex = 208
        '
        'frEscala
        '
        Me.frEscala.BackColor = System.Drawing.SystemColors.Control
        Me.frEscala.Controls.Add(Me.cmdCracha)
        Me.frEscala.Controls.Add(Me.txCracha)
        Me.frEscala.Controls.Add(Me.Frame1)
        Me.frEscala.Controls.Add(Me.Frame2)
        Me.frEscala.Controls.Add(Me.PL1)
        Me.frEscala.Controls.Add(Me.Label3)
        Me.frEscala.Controls.Add(Me.lblPessoa)
        Me.frEscala.Controls.Add(Me.Label2)
        Me.frEscala.Enabled = False
        Me.frEscala.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frEscala.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEscala.Location = New System.Drawing.Point(8, 296)
        Me.frEscala.Name = "frEscala"
        Me.frEscala.Size = New System.Drawing.Size(653, 257)
        Me.frEscala.TabIndex = 37
        Me.frEscala.TabStop = False
        Me.frEscala.Text = "<...>"
        '
        'cmdCracha
        '
        Me.cmdCracha.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCracha.Enabled = False
        Me.cmdCracha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCracha.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCracha.Location = New System.Drawing.Point(164, 35)
        Me.cmdCracha.Name = "cmdCracha"
        Me.cmdCracha.Size = New System.Drawing.Size(24, 22)
        Me.cmdCracha.TabIndex = 174
        Me.cmdCracha.Text = "..."
        Me.cmdCracha.UseVisualStyleBackColor = False
        '
        'txCracha
        '
        Me.txCracha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCracha.Location = New System.Drawing.Point(56, 36)
        Me.txCracha.Name = "txCracha"
        Me.txCracha.Size = New System.Drawing.Size(105, 20)
        Me.txCracha.TabIndex = 171
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.chkDia_001)
        Me.Frame1.Controls.Add(Me.chkDia_002)
        Me.Frame1.Controls.Add(Me.chkDia_003)
        Me.Frame1.Controls.Add(Me.chkDia_004)
        Me.Frame1.Controls.Add(Me.chkDia_005)
        Me.Frame1.Controls.Add(Me.chkDia_006)
        Me.Frame1.Controls.Add(Me.chkDia_007)
        Me.Frame1.Controls.Add(Me.chkDia_008)
        Me.Frame1.Controls.Add(Me.chkDia_009)
        Me.Frame1.Controls.Add(Me.chkDia_010)
        Me.Frame1.Controls.Add(Me.chkDia_011)
        Me.Frame1.Controls.Add(Me.chkDia_012)
        Me.Frame1.Controls.Add(Me.chkDia_013)
        Me.Frame1.Controls.Add(Me.chkDia_014)
        Me.Frame1.Controls.Add(Me.chkDia_015)
        Me.Frame1.Controls.Add(Me.chkDia_016)
        Me.Frame1.Controls.Add(Me.chkDia_017)
        Me.Frame1.Controls.Add(Me.chkDia_018)
        Me.Frame1.Controls.Add(Me.chkDia_019)
        Me.Frame1.Controls.Add(Me.chkDia_020)
        Me.Frame1.Controls.Add(Me.chkDia_021)
        Me.Frame1.Controls.Add(Me.chkDia_022)
        Me.Frame1.Controls.Add(Me.chkDia_023)
        Me.Frame1.Controls.Add(Me.chkDia_024)
        Me.Frame1.Controls.Add(Me.chkDia_025)
        Me.Frame1.Controls.Add(Me.chkDia_026)
        Me.Frame1.Controls.Add(Me.chkDia_027)
        Me.Frame1.Controls.Add(Me.chkDia_028)
        Me.Frame1.Controls.Add(Me.chkDia_029)
        Me.Frame1.Controls.Add(Me.chkDia_030)
        Me.Frame1.Controls.Add(Me.chkDia_031)
        Me.Frame1.Controls.Add(Me.lblHorario_001)
        Me.Frame1.Controls.Add(Me.lblHorario_002)
        Me.Frame1.Controls.Add(Me.lblHorario_003)
        Me.Frame1.Controls.Add(Me.lblHorario_004)
        Me.Frame1.Controls.Add(Me.lblHorario_005)
        Me.Frame1.Controls.Add(Me.lblHorario_006)
        Me.Frame1.Controls.Add(Me.lblHorario_007)
        Me.Frame1.Controls.Add(Me.lblHorario_008)
        Me.Frame1.Controls.Add(Me.lblHorario_009)
        Me.Frame1.Controls.Add(Me.lblHorario_010)
        Me.Frame1.Controls.Add(Me.lblHorario_011)
        Me.Frame1.Controls.Add(Me.lblHorario_012)
        Me.Frame1.Controls.Add(Me.lblHorario_013)
        Me.Frame1.Controls.Add(Me.lblHorario_014)
        Me.Frame1.Controls.Add(Me.lblHorario_015)
        Me.Frame1.Controls.Add(Me.lblHorario_016)
        Me.Frame1.Controls.Add(Me.lblHorario_017)
        Me.Frame1.Controls.Add(Me.lblHorario_018)
        Me.Frame1.Controls.Add(Me.lblHorario_019)
        Me.Frame1.Controls.Add(Me.lblHorario_020)
        Me.Frame1.Controls.Add(Me.lblHorario_021)
        Me.Frame1.Controls.Add(Me.lblHorario_022)
        Me.Frame1.Controls.Add(Me.lblHorario_023)
        Me.Frame1.Controls.Add(Me.lblHorario_024)
        Me.Frame1.Controls.Add(Me.lblHorario_025)
        Me.Frame1.Controls.Add(Me.lblHorario_026)
        Me.Frame1.Controls.Add(Me.lblHorario_027)
        Me.Frame1.Controls.Add(Me.lblHorario_028)
        Me.Frame1.Controls.Add(Me.lblHorario_029)
        Me.Frame1.Controls.Add(Me.lblHorario_030)
        Me.Frame1.Controls.Add(Me.lblHorario_031)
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
        Me.Frame1.Controls.Add(Me.lblDia_001)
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
        Me.Frame1.Controls.Add(Me.lblDiaSemana_001)
        Me.Frame1.Controls.Add(Me.lblDia_031)
        Me.Frame1.Controls.Add(Me.lblMes1)
        Me.Frame1.Controls.Add(Me.lblMes2)
        Me.Frame1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 61)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(637, 120)
        Me.Frame1.TabIndex = 75
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Escalação"
        '
        'chkDia_001
        '
        Me.chkDia_001.BackColor = System.Drawing.SystemColors.Control
        Me.chkDia_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDia_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDia_001.Location = New System.Drawing.Point(8, 78)
        Me.chkDia_001.Name = "chkDia_001"
        Me.chkDia_001.Size = New System.Drawing.Size(13, 13)
        Me.chkDia_001.TabIndex = 106
        Me.chkDia_001.UseVisualStyleBackColor = False
        '
        'chkDia_002
        '
        Me.chkDia_002.BackColor = System.Drawing.SystemColors.Control
        Me.chkDia_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDia_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDia_002.Location = New System.Drawing.Point(28, 78)
        Me.chkDia_002.Name = "chkDia_002"
        Me.chkDia_002.Size = New System.Drawing.Size(13, 13)
        Me.chkDia_002.TabIndex = 105
        Me.chkDia_002.UseVisualStyleBackColor = False
        '
        'chkDia_003
        '
        Me.chkDia_003.BackColor = System.Drawing.SystemColors.Control
        Me.chkDia_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDia_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDia_003.Location = New System.Drawing.Point(48, 78)
        Me.chkDia_003.Name = "chkDia_003"
        Me.chkDia_003.Size = New System.Drawing.Size(13, 13)
        Me.chkDia_003.TabIndex = 104
        Me.chkDia_003.UseVisualStyleBackColor = False
        '
        'chkDia_004
        '
        Me.chkDia_004.BackColor = System.Drawing.SystemColors.Control
        Me.chkDia_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDia_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDia_004.Location = New System.Drawing.Point(68, 78)
        Me.chkDia_004.Name = "chkDia_004"
        Me.chkDia_004.Size = New System.Drawing.Size(13, 13)
        Me.chkDia_004.TabIndex = 103
        Me.chkDia_004.UseVisualStyleBackColor = False
        '
        'chkDia_005
        '
        Me.chkDia_005.BackColor = System.Drawing.SystemColors.Control
        Me.chkDia_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDia_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDia_005.Location = New System.Drawing.Point(88, 78)
        Me.chkDia_005.Name = "chkDia_005"
        Me.chkDia_005.Size = New System.Drawing.Size(13, 13)
        Me.chkDia_005.TabIndex = 102
        Me.chkDia_005.UseVisualStyleBackColor = False
        '
        'chkDia_006
        '
        Me.chkDia_006.BackColor = System.Drawing.SystemColors.Control
        Me.chkDia_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDia_006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDia_006.Location = New System.Drawing.Point(108, 78)
        Me.chkDia_006.Name = "chkDia_006"
        Me.chkDia_006.Size = New System.Drawing.Size(13, 13)
        Me.chkDia_006.TabIndex = 101
        Me.chkDia_006.UseVisualStyleBackColor = False
        '
        'chkDia_007
        '
        Me.chkDia_007.BackColor = System.Drawing.SystemColors.Control
        Me.chkDia_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDia_007.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDia_007.Location = New System.Drawing.Point(128, 78)
        Me.chkDia_007.Name = "chkDia_007"
        Me.chkDia_007.Size = New System.Drawing.Size(13, 13)
        Me.chkDia_007.TabIndex = 100
        Me.chkDia_007.UseVisualStyleBackColor = False
        '
        'chkDia_008
        '
        Me.chkDia_008.BackColor = System.Drawing.SystemColors.Control
        Me.chkDia_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDia_008.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDia_008.Location = New System.Drawing.Point(148, 78)
        Me.chkDia_008.Name = "chkDia_008"
        Me.chkDia_008.Size = New System.Drawing.Size(13, 13)
        Me.chkDia_008.TabIndex = 99
        Me.chkDia_008.UseVisualStyleBackColor = False
        '
        'chkDia_009
        '
        Me.chkDia_009.BackColor = System.Drawing.SystemColors.Control
        Me.chkDia_009.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDia_009.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDia_009.Location = New System.Drawing.Point(168, 78)
        Me.chkDia_009.Name = "chkDia_009"
        Me.chkDia_009.Size = New System.Drawing.Size(13, 13)
        Me.chkDia_009.TabIndex = 98
        Me.chkDia_009.UseVisualStyleBackColor = False
        '
        'chkDia_010
        '
        Me.chkDia_010.BackColor = System.Drawing.SystemColors.Control
        Me.chkDia_010.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDia_010.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDia_010.Location = New System.Drawing.Point(188, 78)
        Me.chkDia_010.Name = "chkDia_010"
        Me.chkDia_010.Size = New System.Drawing.Size(13, 13)
        Me.chkDia_010.TabIndex = 97
        Me.chkDia_010.UseVisualStyleBackColor = False
        '
        'chkDia_011
        '
        Me.chkDia_011.BackColor = System.Drawing.SystemColors.Control
        Me.chkDia_011.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDia_011.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDia_011.Location = New System.Drawing.Point(208, 78)
        Me.chkDia_011.Name = "chkDia_011"
        Me.chkDia_011.Size = New System.Drawing.Size(13, 13)
        Me.chkDia_011.TabIndex = 96
        Me.chkDia_011.UseVisualStyleBackColor = False
        '
        'chkDia_012
        '
        Me.chkDia_012.BackColor = System.Drawing.SystemColors.Control
        Me.chkDia_012.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDia_012.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDia_012.Location = New System.Drawing.Point(228, 78)
        Me.chkDia_012.Name = "chkDia_012"
        Me.chkDia_012.Size = New System.Drawing.Size(13, 13)
        Me.chkDia_012.TabIndex = 95
        Me.chkDia_012.UseVisualStyleBackColor = False
        '
        'chkDia_013
        '
        Me.chkDia_013.BackColor = System.Drawing.SystemColors.Control
        Me.chkDia_013.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDia_013.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDia_013.Location = New System.Drawing.Point(248, 78)
        Me.chkDia_013.Name = "chkDia_013"
        Me.chkDia_013.Size = New System.Drawing.Size(13, 13)
        Me.chkDia_013.TabIndex = 94
        Me.chkDia_013.UseVisualStyleBackColor = False
        '
        'chkDia_014
        '
        Me.chkDia_014.BackColor = System.Drawing.SystemColors.Control
        Me.chkDia_014.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDia_014.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDia_014.Location = New System.Drawing.Point(268, 78)
        Me.chkDia_014.Name = "chkDia_014"
        Me.chkDia_014.Size = New System.Drawing.Size(13, 13)
        Me.chkDia_014.TabIndex = 93
        Me.chkDia_014.UseVisualStyleBackColor = False
        '
        'chkDia_015
        '
        Me.chkDia_015.BackColor = System.Drawing.SystemColors.Control
        Me.chkDia_015.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDia_015.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDia_015.Location = New System.Drawing.Point(288, 78)
        Me.chkDia_015.Name = "chkDia_015"
        Me.chkDia_015.Size = New System.Drawing.Size(13, 13)
        Me.chkDia_015.TabIndex = 92
        Me.chkDia_015.UseVisualStyleBackColor = False
        '
        'chkDia_016
        '
        Me.chkDia_016.BackColor = System.Drawing.SystemColors.Control
        Me.chkDia_016.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDia_016.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDia_016.Location = New System.Drawing.Point(308, 78)
        Me.chkDia_016.Name = "chkDia_016"
        Me.chkDia_016.Size = New System.Drawing.Size(13, 13)
        Me.chkDia_016.TabIndex = 91
        Me.chkDia_016.UseVisualStyleBackColor = False
        '
        'chkDia_017
        '
        Me.chkDia_017.BackColor = System.Drawing.SystemColors.Control
        Me.chkDia_017.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDia_017.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDia_017.Location = New System.Drawing.Point(328, 78)
        Me.chkDia_017.Name = "chkDia_017"
        Me.chkDia_017.Size = New System.Drawing.Size(13, 13)
        Me.chkDia_017.TabIndex = 90
        Me.chkDia_017.UseVisualStyleBackColor = False
        '
        'chkDia_018
        '
        Me.chkDia_018.BackColor = System.Drawing.SystemColors.Control
        Me.chkDia_018.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDia_018.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDia_018.Location = New System.Drawing.Point(348, 78)
        Me.chkDia_018.Name = "chkDia_018"
        Me.chkDia_018.Size = New System.Drawing.Size(13, 13)
        Me.chkDia_018.TabIndex = 89
        Me.chkDia_018.UseVisualStyleBackColor = False
        '
        'chkDia_019
        '
        Me.chkDia_019.BackColor = System.Drawing.SystemColors.Control
        Me.chkDia_019.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDia_019.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDia_019.Location = New System.Drawing.Point(368, 78)
        Me.chkDia_019.Name = "chkDia_019"
        Me.chkDia_019.Size = New System.Drawing.Size(13, 13)
        Me.chkDia_019.TabIndex = 88
        Me.chkDia_019.UseVisualStyleBackColor = False
        '
        'chkDia_020
        '
        Me.chkDia_020.BackColor = System.Drawing.SystemColors.Control
        Me.chkDia_020.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDia_020.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDia_020.Location = New System.Drawing.Point(388, 78)
        Me.chkDia_020.Name = "chkDia_020"
        Me.chkDia_020.Size = New System.Drawing.Size(13, 13)
        Me.chkDia_020.TabIndex = 87
        Me.chkDia_020.UseVisualStyleBackColor = False
        '
        'chkDia_021
        '
        Me.chkDia_021.BackColor = System.Drawing.SystemColors.Control
        Me.chkDia_021.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDia_021.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDia_021.Location = New System.Drawing.Point(408, 78)
        Me.chkDia_021.Name = "chkDia_021"
        Me.chkDia_021.Size = New System.Drawing.Size(13, 13)
        Me.chkDia_021.TabIndex = 86
        Me.chkDia_021.UseVisualStyleBackColor = False
        '
        'chkDia_022
        '
        Me.chkDia_022.BackColor = System.Drawing.SystemColors.Control
        Me.chkDia_022.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDia_022.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDia_022.Location = New System.Drawing.Point(428, 78)
        Me.chkDia_022.Name = "chkDia_022"
        Me.chkDia_022.Size = New System.Drawing.Size(13, 13)
        Me.chkDia_022.TabIndex = 85
        Me.chkDia_022.UseVisualStyleBackColor = False
        '
        'chkDia_023
        '
        Me.chkDia_023.BackColor = System.Drawing.SystemColors.Control
        Me.chkDia_023.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDia_023.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDia_023.Location = New System.Drawing.Point(448, 78)
        Me.chkDia_023.Name = "chkDia_023"
        Me.chkDia_023.Size = New System.Drawing.Size(13, 13)
        Me.chkDia_023.TabIndex = 84
        Me.chkDia_023.UseVisualStyleBackColor = False
        '
        'chkDia_024
        '
        Me.chkDia_024.BackColor = System.Drawing.SystemColors.Control
        Me.chkDia_024.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDia_024.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDia_024.Location = New System.Drawing.Point(468, 78)
        Me.chkDia_024.Name = "chkDia_024"
        Me.chkDia_024.Size = New System.Drawing.Size(13, 13)
        Me.chkDia_024.TabIndex = 83
        Me.chkDia_024.UseVisualStyleBackColor = False
        '
        'chkDia_025
        '
        Me.chkDia_025.BackColor = System.Drawing.SystemColors.Control
        Me.chkDia_025.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDia_025.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDia_025.Location = New System.Drawing.Point(488, 78)
        Me.chkDia_025.Name = "chkDia_025"
        Me.chkDia_025.Size = New System.Drawing.Size(13, 13)
        Me.chkDia_025.TabIndex = 82
        Me.chkDia_025.UseVisualStyleBackColor = False
        '
        'chkDia_026
        '
        Me.chkDia_026.BackColor = System.Drawing.SystemColors.Control
        Me.chkDia_026.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDia_026.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDia_026.Location = New System.Drawing.Point(508, 78)
        Me.chkDia_026.Name = "chkDia_026"
        Me.chkDia_026.Size = New System.Drawing.Size(13, 13)
        Me.chkDia_026.TabIndex = 81
        Me.chkDia_026.UseVisualStyleBackColor = False
        '
        'chkDia_027
        '
        Me.chkDia_027.BackColor = System.Drawing.SystemColors.Control
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
    End Sub
End Class
