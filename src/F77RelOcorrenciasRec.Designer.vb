Imports VBLibrary
Imports VBLibrary.VB6Functions
Imports VBLibrary.VBRUN.DialogResult
Imports VBLibrary.VBRUN.FormStartPosition
Imports VBLibrary.MSXML
Imports VBLibrary.MSComctlLib
Partial Class F77RelOcorrenciasRec
    Inherits VBLibrary.VB6Form

'NOTE: The following procedure is required by the Windows Form Designer
'It can be modified using the Windows Form Designer.  
'Do not modify it using the code editor.
<System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F77RelOcorrenciasRec))
        Me.FrameSalvaCons = New VBLibrary.VB6Frame
        Me.TxNome = New VBLibrary.VB6TextBox
        Me.TxCodigo = New VBLibrary.VB6TextBox
        Me.Grid = New VBLibrary.VB6MSFlexGrid
        Me.CRTBAR2 = New CRToolBar80.CRTBAR
        Me.Label9 = New VBLibrary.VB6Label
        Me.Label7 = New VBLibrary.VB6Label
        Me.frmConsulta = New VBLibrary.VB6Frame
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkGeraFormatoDecimal = New System.Windows.Forms.CheckBox
        Me.optXLS = New System.Windows.Forms.RadioButton
        Me.optCSV = New System.Windows.Forms.RadioButton
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.optQbr_008 = New VBLibrary.VB6OptionButton
        Me.optQbr_002 = New VBLibrary.VB6OptionButton
        Me.optQbr_003 = New VBLibrary.VB6OptionButton
        Me.optQbr_001 = New VBLibrary.VB6OptionButton
        Me.optQbr_000 = New VBLibrary.VB6OptionButton
        Me.optQbr_005 = New VBLibrary.VB6OptionButton
        Me.optQbr_004 = New VBLibrary.VB6OptionButton
        Me.Frame7 = New VBLibrary.VB6Frame
        Me.optAbrangencia_001 = New VBLibrary.VB6OptionButton
        Me.optAbrangencia_000 = New VBLibrary.VB6OptionButton
        Me.cmdInicializa = New VBLibrary.VB6CommandButton
        Me.TxNomeConsulta = New VBLibrary.VB6TextBox
        Me.cmdPLst_001 = New VBLibrary.VB6CommandButton
        Me.TxCodConsulta = New VBLibrary.VB6TextBox
        Me.cmdSalva = New VBLibrary.VB6CommandButton
        Me.SSTab = New VBLibrary.VB6SSTab
        Me.SSTab_TabPage0 = New System.Windows.Forms.TabPage
        Me.VB6CommandButton1 = New VBLibrary.VB6CommandButton
        Me.VB6CommandButton2 = New VBLibrary.VB6CommandButton
        Me.lstOcorrencias = New VBLibrary.VB6CheckedListBox
        Me.SSTab_TabPage1 = New System.Windows.Forms.TabPage
        Me.Command4 = New VBLibrary.VB6CommandButton
        Me.Command3 = New VBLibrary.VB6CommandButton
        Me.lstFilial = New VBLibrary.VB6ListBox
        Me.SSTab_TabPage2 = New System.Windows.Forms.TabPage
        Me.lstLotacao = New VBLibrary.VB6ListBox
        Me.chkDesabilitadas = New VBLibrary.VB6CheckBox
        Me.cmdMarca = New VBLibrary.VB6CommandButton
        Me.cmdDesmarca = New VBLibrary.VB6CommandButton
        Me.SSTab_TabPage3 = New System.Windows.Forms.TabPage
        Me.Check1 = New VBLibrary.VB6CheckBox
        Me.LstCargo = New VBLibrary.VB6ListBox
        Me.Command1 = New VBLibrary.VB6CommandButton
        Me.Command2 = New VBLibrary.VB6CommandButton
        Me.SSTab_TabPage4 = New System.Windows.Forms.TabPage
        Me.Command6 = New VBLibrary.VB6CommandButton
        Me.Command5 = New VBLibrary.VB6CommandButton
        Me.LstEscala = New VBLibrary.VB6ListBox
        Me.SSTab_TabPage5 = New System.Windows.Forms.TabPage
        Me.Command8 = New VBLibrary.VB6CommandButton
        Me.Command7 = New VBLibrary.VB6CommandButton
        Me.LstCentroCusto = New VBLibrary.VB6ListBox
        Me.SSTab_TabPage6 = New System.Windows.Forms.TabPage
        Me.lstHorario = New VBLibrary.VB6ListBox
        Me.Command10 = New VBLibrary.VB6CommandButton
        Me.Command9 = New VBLibrary.VB6CommandButton
        Me.frmMatr = New VBLibrary.VB6Frame
        Me.CRMATR1 = New CRSelMat80.CRMATR
        Me.CMDialog1_old = New VBLibrary.VB6CommonDialog
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.Label8 = New VBLibrary.VB6Label
        Me.PL1 = New CRPLst80.PL
        Me.Label3 = New VBLibrary.VB6Label
        Me.frmCompet = New VBLibrary.VB6Frame
        Me.CRDater2 = New CRDater80.CRDater
        Me.CRDater1 = New CRDater80.CRDater
        Me.mskCompet = New VBLibrary.VB6MaskEdBox
        Me.txDataFinal = New VBLibrary.VB6MaskEdBox
        Me.txDataInicial = New VBLibrary.VB6MaskEdBox
        Me.Label2 = New VBLibrary.VB6Label
        Me.Label1 = New VBLibrary.VB6Label
        Me.Label11 = New VBLibrary.VB6Label
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.CrMsgAviso1 = New CRMsgAviso80.CRMsgAviso(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.FrameSalvaCons.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmConsulta.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame7.SuspendLayout()
        CType(Me.SSTab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab.SuspendLayout()
        Me.SSTab_TabPage0.SuspendLayout()
        Me.SSTab_TabPage1.SuspendLayout()
        Me.SSTab_TabPage2.SuspendLayout()
        Me.SSTab_TabPage3.SuspendLayout()
        Me.SSTab_TabPage4.SuspendLayout()
        Me.SSTab_TabPage5.SuspendLayout()
        Me.SSTab_TabPage6.SuspendLayout()
        Me.frmMatr.SuspendLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmCompet.SuspendLayout()
        CType(Me.CRDater2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRDater1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrameSalvaCons
        '
        Me.FrameSalvaCons.BackColor = System.Drawing.SystemColors.Control
        Me.FrameSalvaCons.Controls.Add(Me.TxNome)
        Me.FrameSalvaCons.Controls.Add(Me.TxCodigo)
        Me.FrameSalvaCons.Controls.Add(Me.Grid)
        Me.FrameSalvaCons.Controls.Add(Me.CRTBAR2)
        Me.FrameSalvaCons.Controls.Add(Me.Label9)
        Me.FrameSalvaCons.Controls.Add(Me.Label7)
        Me.FrameSalvaCons.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameSalvaCons.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameSalvaCons.Location = New System.Drawing.Point(133, 547)
        Me.FrameSalvaCons.Name = "FrameSalvaCons"
        Me.FrameSalvaCons.Size = New System.Drawing.Size(441, 325)
        Me.FrameSalvaCons.TabIndex = 19
        Me.FrameSalvaCons.TabStop = False
        Me.FrameSalvaCons.Text = "Salva Consulta como"
        Me.FrameSalvaCons.Visible = False
        '
        'TxNome
        '
        Me.TxNome.Enabled = False
        Me.TxNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxNome.Location = New System.Drawing.Point(88, 292)
        Me.TxNome.MaxLength = 40
        Me.TxNome.Name = "TxNome"
        Me.TxNome.Size = New System.Drawing.Size(329, 20)
        Me.TxNome.TabIndex = 21
        '
        'TxCodigo
        '
        Me.TxCodigo.Enabled = False
        Me.TxCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxCodigo.Location = New System.Drawing.Point(88, 268)
        Me.TxCodigo.Name = "TxCodigo"
        Me.TxCodigo.Size = New System.Drawing.Size(97, 20)
        Me.TxCodigo.TabIndex = 20
        '
        'Grid
        '
        Me.Grid.AllowBigSelection = False
        Me.Grid.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.Grid.BackColorBkg = System.Drawing.Color.Empty
        Me.Grid.BackColorFixed = System.Drawing.Color.Empty
        Me.Grid.BackColorSel = System.Drawing.Color.Empty
        Me.Grid.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.Grid.FixedCols = 0
        Me.Grid.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.Grid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.ForeColorFixed = System.Drawing.Color.Empty
        Me.Grid.ForeColorSel = System.Drawing.Color.Empty
        Me.Grid.FormatString = Nothing
        Me.Grid.GridColor = System.Drawing.Color.Empty
        Me.Grid.GridColorFixed = System.Drawing.Color.Empty
        Me.Grid.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.Grid.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.Grid.GridLineWidth = CType(0, Short)
        Me.Grid.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.Grid.Location = New System.Drawing.Point(8, 56)
        Me.Grid.Name = "Grid"
        Me.Grid.Redraw = False
        Me.Grid.Size = New System.Drawing.Size(425, 209)
        Me.Grid.TabIndex = 22
        '
        'CRTBAR2
        '
        Me.CRTBAR2.AutoRedraw = True
        Me.CRTBAR2.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR2.Location = New System.Drawing.Point(3, 19)
        Me.CRTBAR2.Name = "CRTBAR2"
        Me.CRTBAR2.Size = New System.Drawing.Size(507, 39)
        Me.CRTBAR2.TabIndex = 23
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(19, 295)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 17)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "Descrição"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(32, 271)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(52, 17)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "Código"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmConsulta
        '
        Me.frmConsulta.BackColor = System.Drawing.SystemColors.Control
        Me.frmConsulta.Controls.Add(Me.GroupBox1)
        Me.frmConsulta.Controls.Add(Me.Frame1)
        Me.frmConsulta.Controls.Add(Me.Frame7)
        Me.frmConsulta.Controls.Add(Me.cmdInicializa)
        Me.frmConsulta.Controls.Add(Me.TxNomeConsulta)
        Me.frmConsulta.Controls.Add(Me.cmdPLst_001)
        Me.frmConsulta.Controls.Add(Me.TxCodConsulta)
        Me.frmConsulta.Controls.Add(Me.cmdSalva)
        Me.frmConsulta.Controls.Add(Me.SSTab)
        Me.frmConsulta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmConsulta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmConsulta.Location = New System.Drawing.Point(4, 232)
        Me.frmConsulta.Name = "frmConsulta"
        Me.frmConsulta.Size = New System.Drawing.Size(568, 309)
        Me.frmConsulta.TabIndex = 28
        Me.frmConsulta.TabStop = False
        Me.frmConsulta.Text = "Consulta predefinida"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkGeraFormatoDecimal)
        Me.GroupBox1.Controls.Add(Me.optXLS)
        Me.GroupBox1.Controls.Add(Me.optCSV)
        Me.GroupBox1.Location = New System.Drawing.Point(340, 229)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(219, 71)
        Me.GroupBox1.TabIndex = 65
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Formato"
        '
        'chkGeraFormatoDecimal
        '
        Me.chkGeraFormatoDecimal.AutoSize = True
        Me.chkGeraFormatoDecimal.Location = New System.Drawing.Point(106, 21)
        Me.chkGeraFormatoDecimal.Name = "chkGeraFormatoDecimal"
        Me.chkGeraFormatoDecimal.Size = New System.Drawing.Size(105, 17)
        Me.chkGeraFormatoDecimal.TabIndex = 2
        Me.chkGeraFormatoDecimal.Text = "Formato Decimal"
        Me.chkGeraFormatoDecimal.UseVisualStyleBackColor = True
        '
        'optXLS
        '
        Me.optXLS.AutoSize = True
        Me.optXLS.Location = New System.Drawing.Point(8, 42)
        Me.optXLS.Name = "optXLS"
        Me.optXLS.Size = New System.Drawing.Size(86, 17)
        Me.optXLS.TabIndex = 1
        Me.optXLS.Text = "Formato XLS"
        Me.optXLS.UseVisualStyleBackColor = True
        '
        'optCSV
        '
        Me.optCSV.AutoSize = True
        Me.optCSV.Checked = True
        Me.optCSV.Location = New System.Drawing.Point(8, 19)
        Me.optCSV.Name = "optCSV"
        Me.optCSV.Size = New System.Drawing.Size(87, 17)
        Me.optCSV.TabIndex = 0
        Me.optCSV.TabStop = True
        Me.optCSV.Text = "Formato CSV"
        Me.optCSV.UseVisualStyleBackColor = True
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.optQbr_008)
        Me.Frame1.Controls.Add(Me.optQbr_002)
        Me.Frame1.Controls.Add(Me.optQbr_003)
        Me.Frame1.Controls.Add(Me.optQbr_001)
        Me.Frame1.Controls.Add(Me.optQbr_000)
        Me.Frame1.Controls.Add(Me.optQbr_005)
        Me.Frame1.Controls.Add(Me.optQbr_004)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(99, 229)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(235, 71)
        Me.Frame1.TabIndex = 64
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Ordenação"
        '
        'optQbr_008
        '
        Me.optQbr_008.AutoSize = True
        Me.optQbr_008.BackColor = System.Drawing.SystemColors.Control
        Me.optQbr_008.Enabled = False
        Me.optQbr_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optQbr_008.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optQbr_008.Location = New System.Drawing.Point(96, 32)
        Me.optQbr_008.Name = "optQbr_008"
        Me.optQbr_008.Size = New System.Drawing.Size(77, 17)
        Me.optQbr_008.TabIndex = 81
        Me.optQbr_008.TabStop = True
        Me.optQbr_008.Text = "Ocorrência"
        Me.optQbr_008.UseVisualStyleBackColor = False
        '
        'optQbr_002
        '
        Me.optQbr_002.AutoSize = True
        Me.optQbr_002.BackColor = System.Drawing.SystemColors.Control
        Me.optQbr_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optQbr_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optQbr_002.Location = New System.Drawing.Point(10, 32)
        Me.optQbr_002.Name = "optQbr_002"
        Me.optQbr_002.Size = New System.Drawing.Size(45, 17)
        Me.optQbr_002.TabIndex = 71
        Me.optQbr_002.TabStop = True
        Me.optQbr_002.Text = "Filial"
        Me.optQbr_002.UseVisualStyleBackColor = False
        '
        'optQbr_003
        '
        Me.optQbr_003.AutoSize = True
        Me.optQbr_003.BackColor = System.Drawing.SystemColors.Control
        Me.optQbr_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optQbr_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optQbr_003.Location = New System.Drawing.Point(10, 49)
        Me.optQbr_003.Name = "optQbr_003"
        Me.optQbr_003.Size = New System.Drawing.Size(64, 17)
        Me.optQbr_003.TabIndex = 70
        Me.optQbr_003.TabStop = True
        Me.optQbr_003.Text = "Lotação"
        Me.optQbr_003.UseVisualStyleBackColor = False
        '
        'optQbr_001
        '
        Me.optQbr_001.AutoSize = True
        Me.optQbr_001.BackColor = System.Drawing.SystemColors.Control
        Me.optQbr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optQbr_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optQbr_001.Location = New System.Drawing.Point(10, 15)
        Me.optQbr_001.Name = "optQbr_001"
        Me.optQbr_001.Size = New System.Drawing.Size(66, 17)
        Me.optQbr_001.TabIndex = 69
        Me.optQbr_001.TabStop = True
        Me.optQbr_001.Text = "Empresa"
        Me.optQbr_001.UseVisualStyleBackColor = False
        '
        'optQbr_000
        '
        Me.optQbr_000.BackColor = System.Drawing.SystemColors.Control
        Me.optQbr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optQbr_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optQbr_000.Location = New System.Drawing.Point(16, -20)
        Me.optQbr_000.Name = "optQbr_000"
        Me.optQbr_000.Size = New System.Drawing.Size(67, 17)
        Me.optQbr_000.TabIndex = 68
        Me.optQbr_000.TabStop = True
        Me.optQbr_000.Text = "Global"
        Me.optQbr_000.UseVisualStyleBackColor = False
        '
        'optQbr_005
        '
        Me.optQbr_005.AutoSize = True
        Me.optQbr_005.BackColor = System.Drawing.SystemColors.Control
        Me.optQbr_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optQbr_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optQbr_005.Location = New System.Drawing.Point(96, 15)
        Me.optQbr_005.Name = "optQbr_005"
        Me.optQbr_005.Size = New System.Drawing.Size(132, 17)
        Me.optQbr_005.TabIndex = 66
        Me.optQbr_005.TabStop = True
        Me.optQbr_005.Text = "Colaborador Alfabética"
        Me.optQbr_005.UseVisualStyleBackColor = False
        '
        'optQbr_004
        '
        Me.optQbr_004.Name = "optQbr_004"
        Me.optQbr_004.Text = "Lotação/Colaborador"
        Me.optQbr_004.Visible = False
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.optAbrangencia_001)
        Me.Frame7.Controls.Add(Me.optAbrangencia_000)
        Me.Frame7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(8, 229)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(87, 71)
        Me.Frame7.TabIndex = 61
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Abrangência"
        '
        'optAbrangencia_001
        '
        Me.optAbrangencia_001.BackColor = System.Drawing.SystemColors.Control
        Me.optAbrangencia_001.Checked = True
        Me.optAbrangencia_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAbrangencia_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optAbrangencia_001.Location = New System.Drawing.Point(8, 42)
        Me.optAbrangencia_001.Name = "optAbrangencia_001"
        Me.optAbrangencia_001.Size = New System.Drawing.Size(68, 17)
        Me.optAbrangencia_001.TabIndex = 63
        Me.optAbrangencia_001.TabStop = True
        Me.optAbrangencia_001.Text = "Empresa"
        Me.optAbrangencia_001.UseVisualStyleBackColor = False
        '
        'optAbrangencia_000
        '
        Me.optAbrangencia_000.BackColor = System.Drawing.SystemColors.Control
        Me.optAbrangencia_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAbrangencia_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optAbrangencia_000.Location = New System.Drawing.Point(8, 19)
        Me.optAbrangencia_000.Name = "optAbrangencia_000"
        Me.optAbrangencia_000.Size = New System.Drawing.Size(68, 17)
        Me.optAbrangencia_000.TabIndex = 62
        Me.optAbrangencia_000.TabStop = True
        Me.optAbrangencia_000.Text = "Global"
        Me.optAbrangencia_000.UseVisualStyleBackColor = False
        '
        'cmdInicializa
        '
        Me.cmdInicializa.BackColor = System.Drawing.SystemColors.Control
        Me.cmdInicializa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInicializa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdInicializa.Location = New System.Drawing.Point(468, 19)
        Me.cmdInicializa.Name = "cmdInicializa"
        Me.cmdInicializa.Size = New System.Drawing.Size(93, 22)
        Me.cmdInicializa.TabIndex = 60
        Me.cmdInicializa.Text = "Inicializa Filtros"
        Me.cmdInicializa.UseVisualStyleBackColor = False
        '
        'TxNomeConsulta
        '
        Me.TxNomeConsulta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxNomeConsulta.Location = New System.Drawing.Point(104, 20)
        Me.TxNomeConsulta.Name = "TxNomeConsulta"
        Me.TxNomeConsulta.ReadOnly = True
        Me.TxNomeConsulta.Size = New System.Drawing.Size(297, 20)
        Me.TxNomeConsulta.TabIndex = 32
        '
        'cmdPLst_001
        '
        Me.cmdPLst_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_001.Location = New System.Drawing.Point(76, 19)
        Me.cmdPLst_001.Name = "cmdPLst_001"
        Me.cmdPLst_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_001.TabIndex = 31
        Me.cmdPLst_001.Text = "..."
        Me.cmdPLst_001.UseVisualStyleBackColor = False
        '
        'TxCodConsulta
        '
        Me.TxCodConsulta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxCodConsulta.Location = New System.Drawing.Point(8, 20)
        Me.TxCodConsulta.Name = "TxCodConsulta"
        Me.TxCodConsulta.ReadOnly = True
        Me.TxCodConsulta.Size = New System.Drawing.Size(65, 20)
        Me.TxCodConsulta.TabIndex = 30
        '
        'cmdSalva
        '
        Me.cmdSalva.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSalva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSalva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSalva.Location = New System.Drawing.Point(408, 19)
        Me.cmdSalva.Name = "cmdSalva"
        Me.cmdSalva.Size = New System.Drawing.Size(57, 22)
        Me.cmdSalva.TabIndex = 29
        Me.cmdSalva.Text = "Salva"
        Me.cmdSalva.UseVisualStyleBackColor = False
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.SSTab_TabPage0)
        Me.SSTab.Controls.Add(Me.SSTab_TabPage1)
        Me.SSTab.Controls.Add(Me.SSTab_TabPage2)
        Me.SSTab.Controls.Add(Me.SSTab_TabPage3)
        Me.SSTab.Controls.Add(Me.SSTab_TabPage4)
        Me.SSTab.Controls.Add(Me.SSTab_TabPage5)
        Me.SSTab.Controls.Add(Me.SSTab_TabPage6)
        Me.SSTab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab.Location = New System.Drawing.Point(8, 47)
        Me.SSTab.Multiline = True
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.ShowToolTips = True
        Me.SSTab.Size = New System.Drawing.Size(555, 176)
        Me.SSTab.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab.Tab = CType(0, Short)
        Me.SSTab.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab.TabIndex = 44
        Me.SSTab.TabMaxWidth = 0
        '
        'SSTab_TabPage0
        '
        Me.SSTab_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage0.Controls.Add(Me.VB6CommandButton1)
        Me.SSTab_TabPage0.Controls.Add(Me.VB6CommandButton2)
        Me.SSTab_TabPage0.Controls.Add(Me.lstOcorrencias)
        Me.SSTab_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage0.Name = "SSTab_TabPage0"
        Me.SSTab_TabPage0.Size = New System.Drawing.Size(547, 148)
        Me.SSTab_TabPage0.TabIndex = 0
        Me.SSTab_TabPage0.Text = "Ocorrência"
        '
        'VB6CommandButton1
        '
        Me.VB6CommandButton1.BackColor = System.Drawing.SystemColors.Control
        Me.VB6CommandButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VB6CommandButton1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.VB6CommandButton1.Location = New System.Drawing.Point(316, 124)
        Me.VB6CommandButton1.Name = "VB6CommandButton1"
        Me.VB6CommandButton1.Size = New System.Drawing.Size(105, 21)
        Me.VB6CommandButton1.TabIndex = 58
        Me.VB6CommandButton1.Text = "Desmarca Todos"
        Me.VB6CommandButton1.UseVisualStyleBackColor = False
        '
        'VB6CommandButton2
        '
        Me.VB6CommandButton2.BackColor = System.Drawing.SystemColors.Control
        Me.VB6CommandButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VB6CommandButton2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.VB6CommandButton2.Location = New System.Drawing.Point(432, 124)
        Me.VB6CommandButton2.Name = "VB6CommandButton2"
        Me.VB6CommandButton2.Size = New System.Drawing.Size(105, 21)
        Me.VB6CommandButton2.TabIndex = 57
        Me.VB6CommandButton2.Text = "Seleciona Todas"
        Me.VB6CommandButton2.UseVisualStyleBackColor = False
        '
        'lstOcorrencias
        '
        Me.lstOcorrencias.CheckOnClick = True
        Me.lstOcorrencias.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstOcorrencias.Location = New System.Drawing.Point(8, 12)
        Me.lstOcorrencias.Name = "lstOcorrencias"
        Me.lstOcorrencias.Size = New System.Drawing.Size(531, 109)
        Me.lstOcorrencias.TabIndex = 45
        '
        'SSTab_TabPage1
        '
        Me.SSTab_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage1.Controls.Add(Me.Command4)
        Me.SSTab_TabPage1.Controls.Add(Me.Command3)
        Me.SSTab_TabPage1.Controls.Add(Me.lstFilial)
        Me.SSTab_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage1.Name = "SSTab_TabPage1"
        Me.SSTab_TabPage1.Size = New System.Drawing.Size(547, 148)
        Me.SSTab_TabPage1.TabIndex = 1
        Me.SSTab_TabPage1.Text = "Filial"
        '
        'Command4
        '
        Me.Command4.BackColor = System.Drawing.SystemColors.Control
        Me.Command4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command4.Location = New System.Drawing.Point(316, 120)
        Me.Command4.Name = "Command4"
        Me.Command4.Size = New System.Drawing.Size(105, 21)
        Me.Command4.TabIndex = 56
        Me.Command4.Text = "Desmarca Todos"
        Me.Command4.UseVisualStyleBackColor = False
        '
        'Command3
        '
        Me.Command3.BackColor = System.Drawing.SystemColors.Control
        Me.Command3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Location = New System.Drawing.Point(432, 120)
        Me.Command3.Name = "Command3"
        Me.Command3.Size = New System.Drawing.Size(105, 21)
        Me.Command3.TabIndex = 55
        Me.Command3.Text = "Seleciona Todas"
        Me.Command3.UseVisualStyleBackColor = False
        '
        'lstFilial
        '
        Me.lstFilial.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFilial.ItemDataValues = "lstFilial\r0"
        Me.lstFilial.ItemHeight = 14
        Me.lstFilial.Location = New System.Drawing.Point(8, 12)
        Me.lstFilial.Name = "lstFilial"
        Me.lstFilial.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstFilial.Size = New System.Drawing.Size(531, 102)
        Me.lstFilial.TabIndex = 54
        '
        'SSTab_TabPage2
        '
        Me.SSTab_TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage2.Controls.Add(Me.lstLotacao)
        Me.SSTab_TabPage2.Controls.Add(Me.chkDesabilitadas)
        Me.SSTab_TabPage2.Controls.Add(Me.cmdMarca)
        Me.SSTab_TabPage2.Controls.Add(Me.cmdDesmarca)
        Me.SSTab_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab_TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage2.Name = "SSTab_TabPage2"
        Me.SSTab_TabPage2.Size = New System.Drawing.Size(547, 148)
        Me.SSTab_TabPage2.TabIndex = 2
        Me.SSTab_TabPage2.Text = "Lotação"
        '
        'lstLotacao
        '
        Me.lstLotacao.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstLotacao.ItemHeight = 14
        Me.lstLotacao.Location = New System.Drawing.Point(8, 12)
        Me.lstLotacao.Name = "lstLotacao"
        Me.lstLotacao.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstLotacao.Size = New System.Drawing.Size(531, 102)
        Me.lstLotacao.TabIndex = 53
        '
        'chkDesabilitadas
        '
        Me.chkDesabilitadas.BackColor = System.Drawing.SystemColors.Control
        Me.chkDesabilitadas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDesabilitadas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDesabilitadas.Location = New System.Drawing.Point(8, 120)
        Me.chkDesabilitadas.Name = "chkDesabilitadas"
        Me.chkDesabilitadas.Size = New System.Drawing.Size(209, 17)
        Me.chkDesabilitadas.TabIndex = 52
        Me.chkDesabilitadas.Text = "Visualiza Lotações Desabilitadas"
        Me.chkDesabilitadas.UseVisualStyleBackColor = False
        '
        'cmdMarca
        '
        Me.cmdMarca.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMarca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMarca.Location = New System.Drawing.Point(432, 120)
        Me.cmdMarca.Name = "cmdMarca"
        Me.cmdMarca.Size = New System.Drawing.Size(105, 21)
        Me.cmdMarca.TabIndex = 51
        Me.cmdMarca.Text = "Seleciona Todas"
        Me.cmdMarca.UseVisualStyleBackColor = False
        '
        'cmdDesmarca
        '
        Me.cmdDesmarca.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmarca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmarca.Location = New System.Drawing.Point(316, 120)
        Me.cmdDesmarca.Name = "cmdDesmarca"
        Me.cmdDesmarca.Size = New System.Drawing.Size(105, 21)
        Me.cmdDesmarca.TabIndex = 50
        Me.cmdDesmarca.Text = "Desmarca Todos"
        Me.cmdDesmarca.UseVisualStyleBackColor = False
        '
        'SSTab_TabPage3
        '
        Me.SSTab_TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage3.Controls.Add(Me.Check1)
        Me.SSTab_TabPage3.Controls.Add(Me.LstCargo)
        Me.SSTab_TabPage3.Controls.Add(Me.Command1)
        Me.SSTab_TabPage3.Controls.Add(Me.Command2)
        Me.SSTab_TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab_TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage3.Name = "SSTab_TabPage3"
        Me.SSTab_TabPage3.Size = New System.Drawing.Size(547, 148)
        Me.SSTab_TabPage3.TabIndex = 3
        Me.SSTab_TabPage3.Text = "Cargo"
        '
        'Check1
        '
        Me.Check1.BackColor = System.Drawing.SystemColors.Control
        Me.Check1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check1.Location = New System.Drawing.Point(8, 120)
        Me.Check1.Name = "Check1"
        Me.Check1.Size = New System.Drawing.Size(209, 17)
        Me.Check1.TabIndex = 49
        Me.Check1.Text = "Visualiza Cargos Desabilitados"
        Me.Check1.UseVisualStyleBackColor = False
        '
        'LstCargo
        '
        Me.LstCargo.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstCargo.ItemHeight = 14
        Me.LstCargo.Location = New System.Drawing.Point(8, 12)
        Me.LstCargo.Name = "LstCargo"
        Me.LstCargo.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.LstCargo.Size = New System.Drawing.Size(531, 102)
        Me.LstCargo.TabIndex = 48
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(432, 120)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(105, 21)
        Me.Command1.TabIndex = 47
        Me.Command1.Text = "Seleciona Todas"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(316, 120)
        Me.Command2.Name = "Command2"
        Me.Command2.Size = New System.Drawing.Size(105, 21)
        Me.Command2.TabIndex = 46
        Me.Command2.Text = "Desmarca Todos"
        Me.Command2.UseVisualStyleBackColor = False
        '
        'SSTab_TabPage4
        '
        Me.SSTab_TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage4.Controls.Add(Me.Command6)
        Me.SSTab_TabPage4.Controls.Add(Me.Command5)
        Me.SSTab_TabPage4.Controls.Add(Me.LstEscala)
        Me.SSTab_TabPage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab_TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage4.Name = "SSTab_TabPage4"
        Me.SSTab_TabPage4.Size = New System.Drawing.Size(547, 148)
        Me.SSTab_TabPage4.TabIndex = 4
        Me.SSTab_TabPage4.Text = "Escala"
        '
        'Command6
        '
        Me.Command6.BackColor = System.Drawing.SystemColors.Control
        Me.Command6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command6.Location = New System.Drawing.Point(316, 120)
        Me.Command6.Name = "Command6"
        Me.Command6.Size = New System.Drawing.Size(105, 21)
        Me.Command6.TabIndex = 59
        Me.Command6.Text = "Desmarca Todos"
        Me.Command6.UseVisualStyleBackColor = False
        '
        'Command5
        '
        Me.Command5.BackColor = System.Drawing.SystemColors.Control
        Me.Command5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command5.Location = New System.Drawing.Point(432, 120)
        Me.Command5.Name = "Command5"
        Me.Command5.Size = New System.Drawing.Size(105, 21)
        Me.Command5.TabIndex = 58
        Me.Command5.Text = "Seleciona Todas"
        Me.Command5.UseVisualStyleBackColor = False
        '
        'LstEscala
        '
        Me.LstEscala.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstEscala.ItemHeight = 14
        Me.LstEscala.Location = New System.Drawing.Point(8, 12)
        Me.LstEscala.Name = "LstEscala"
        Me.LstEscala.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.LstEscala.Size = New System.Drawing.Size(531, 102)
        Me.LstEscala.TabIndex = 57
        '
        'SSTab_TabPage5
        '
        Me.SSTab_TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage5.Controls.Add(Me.Command8)
        Me.SSTab_TabPage5.Controls.Add(Me.Command7)
        Me.SSTab_TabPage5.Controls.Add(Me.LstCentroCusto)
        Me.SSTab_TabPage5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab_TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage5.Name = "SSTab_TabPage5"
        Me.SSTab_TabPage5.Size = New System.Drawing.Size(547, 148)
        Me.SSTab_TabPage5.TabIndex = 5
        Me.SSTab_TabPage5.Text = "Centro de Custo"
        '
        'Command8
        '
        Me.Command8.BackColor = System.Drawing.SystemColors.Control
        Me.Command8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command8.Location = New System.Drawing.Point(316, 120)
        Me.Command8.Name = "Command8"
        Me.Command8.Size = New System.Drawing.Size(105, 21)
        Me.Command8.TabIndex = 79
        Me.Command8.Text = "Desmarca Todos"
        Me.Command8.UseVisualStyleBackColor = False
        '
        'Command7
        '
        Me.Command7.BackColor = System.Drawing.SystemColors.Control
        Me.Command7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command7.Location = New System.Drawing.Point(432, 120)
        Me.Command7.Name = "Command7"
        Me.Command7.Size = New System.Drawing.Size(105, 21)
        Me.Command7.TabIndex = 78
        Me.Command7.Text = "Seleciona Todas"
        Me.Command7.UseVisualStyleBackColor = False
        '
        'LstCentroCusto
        '
        Me.LstCentroCusto.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstCentroCusto.ItemHeight = 14
        Me.LstCentroCusto.Location = New System.Drawing.Point(8, 12)
        Me.LstCentroCusto.Name = "LstCentroCusto"
        Me.LstCentroCusto.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.LstCentroCusto.Size = New System.Drawing.Size(531, 102)
        Me.LstCentroCusto.TabIndex = 77
        '
        'SSTab_TabPage6
        '
        Me.SSTab_TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage6.Controls.Add(Me.lstHorario)
        Me.SSTab_TabPage6.Controls.Add(Me.Command10)
        Me.SSTab_TabPage6.Controls.Add(Me.Command9)
        Me.SSTab_TabPage6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab_TabPage6.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage6.Name = "SSTab_TabPage6"
        Me.SSTab_TabPage6.Size = New System.Drawing.Size(547, 148)
        Me.SSTab_TabPage6.TabIndex = 6
        Me.SSTab_TabPage6.Text = "Horário"
        '
        'lstHorario
        '
        Me.lstHorario.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstHorario.ItemDataValues = "lstFilial\r0"
        Me.lstHorario.ItemHeight = 14
        Me.lstHorario.Location = New System.Drawing.Point(8, 12)
        Me.lstHorario.Name = "lstHorario"
        Me.lstHorario.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstHorario.Size = New System.Drawing.Size(531, 102)
        Me.lstHorario.TabIndex = 83
        '
        'Command10
        '
        Me.Command10.BackColor = System.Drawing.SystemColors.Control
        Me.Command10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command10.Location = New System.Drawing.Point(432, 120)
        Me.Command10.Name = "Command10"
        Me.Command10.Size = New System.Drawing.Size(105, 21)
        Me.Command10.TabIndex = 82
        Me.Command10.Text = "Seleciona Todas"
        Me.Command10.UseVisualStyleBackColor = False
        '
        'Command9
        '
        Me.Command9.BackColor = System.Drawing.SystemColors.Control
        Me.Command9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command9.Location = New System.Drawing.Point(316, 120)
        Me.Command9.Name = "Command9"
        Me.Command9.Size = New System.Drawing.Size(105, 21)
        Me.Command9.TabIndex = 81
        Me.Command9.Text = "Desmarca Todos"
        Me.Command9.UseVisualStyleBackColor = False
        '
        'frmMatr
        '
        Me.frmMatr.BackColor = System.Drawing.SystemColors.Control
        Me.frmMatr.Controls.Add(Me.CRMATR1)
        Me.frmMatr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmMatr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmMatr.Location = New System.Drawing.Point(4, 150)
        Me.frmMatr.Name = "frmMatr"
        Me.frmMatr.Size = New System.Drawing.Size(569, 78)
        Me.frmMatr.TabIndex = 26
        Me.frmMatr.TabStop = False
        '
        'CRMATR1
        '
        Me.CRMATR1.AutoRedraw = True
        Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(-2, 5)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR1.Name = "CRMATR1"
        Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR1.Size = New System.Drawing.Size(572, 76)
        Me.CRMATR1.TabIndex = 0
        '
        'CMDialog1_old
        '
        Me.CMDialog1_old.ColorDialog = Nothing
        Me.CMDialog1_old.FontDialog = Nothing
        Me.CMDialog1_old.FontSize = 8.0!
        Me.CMDialog1_old.Name = "CMDialog1"
        Me.CMDialog1_old.Name6 = "CMDialog1"
        Me.CMDialog1_old.OpenFileDialog = Nothing
        Me.CMDialog1_old.ParentForm = Me
        Me.CMDialog1_old.PrintDialog = Nothing
        Me.CMDialog1_old.SaveFileDialog = Nothing
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.Picture1.Controls.Add(Me.Label8)
        Me.Picture1.Controls.Add(Me.PL1)
        Me.Picture1.Controls.Add(Me.Label3)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(581, 49)
        Me.Picture1.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(12, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(142, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Ocorrências por Pessoa"
        '
        'PL1
        '
        Me.PL1.AutoRedraw = True
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(512, 8)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(36, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(195, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Exportação de Ocorrências por Pessoa."
        '
        'frmCompet
        '
        Me.frmCompet.BackColor = System.Drawing.SystemColors.Control
        Me.frmCompet.Controls.Add(Me.CRDater2)
        Me.frmCompet.Controls.Add(Me.CRDater1)
        Me.frmCompet.Controls.Add(Me.mskCompet)
        Me.frmCompet.Controls.Add(Me.txDataFinal)
        Me.frmCompet.Controls.Add(Me.txDataInicial)
        Me.frmCompet.Controls.Add(Me.Label2)
        Me.frmCompet.Controls.Add(Me.Label1)
        Me.frmCompet.Controls.Add(Me.Label11)
        Me.frmCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmCompet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmCompet.Location = New System.Drawing.Point(8, 96)
        Me.frmCompet.Name = "frmCompet"
        Me.frmCompet.Size = New System.Drawing.Size(566, 53)
        Me.frmCompet.TabIndex = 5
        Me.frmCompet.TabStop = False
        Me.frmCompet.Text = "Competência"
        '
        'CRDater2
        '
        Me.CRDater2.AutoRedraw = True
        Me.CRDater2.BackColor = System.Drawing.SystemColors.Control
        Me.CRDater2.BackgroundImage = CType(resources.GetObject("CRDater2.BackgroundImage"), System.Drawing.Image)
        Me.CRDater2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRDater2.Location = New System.Drawing.Point(520, 22)
        Me.CRDater2.Name = "CRDater2"
        Me.CRDater2.Size = New System.Drawing.Size(19, 19)
        Me.CRDater2.TabIndex = 12
        '
        'CRDater1
        '
        Me.CRDater1.AutoRedraw = True
        Me.CRDater1.BackColor = System.Drawing.SystemColors.Control
        Me.CRDater1.BackgroundImage = CType(resources.GetObject("CRDater1.BackgroundImage"), System.Drawing.Image)
        Me.CRDater1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRDater1.Location = New System.Drawing.Point(336, 22)
        Me.CRDater1.Name = "CRDater1"
        Me.CRDater1.Size = New System.Drawing.Size(19, 19)
        Me.CRDater1.TabIndex = 11
        '
        'mskCompet
        '
        Me.mskCompet.AllowPromptAsInput = False
        Me.mskCompet.AutoTab = True
        Me.mskCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskCompet.HidePromptOnLeave = True
        Me.mskCompet.Location = New System.Drawing.Point(84, 20)
        Me.mskCompet.Mask = "####\/##"
        Me.mskCompet.Name = "mskCompet"
        Me.mskCompet.ResetOnPrompt = False
        Me.mskCompet.ResetOnSpace = False
        Me.mskCompet.Size = New System.Drawing.Size(67, 20)
        Me.mskCompet.TabIndex = 0
        Me.mskCompet.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'txDataFinal
        '
        Me.txDataFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDataFinal.HidePromptOnLeave = True
        Me.txDataFinal.Location = New System.Drawing.Point(436, 20)
        Me.txDataFinal.Mask = "##/##/####"
        Me.txDataFinal.Name = "txDataFinal"
        Me.txDataFinal.ResetOnPrompt = False
        Me.txDataFinal.ResetOnSpace = False
        Me.txDataFinal.Size = New System.Drawing.Size(75, 20)
        Me.txDataFinal.TabIndex = 7
        Me.txDataFinal.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txDataInicial
        '
        Me.txDataInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDataInicial.HidePromptOnLeave = True
        Me.txDataInicial.Location = New System.Drawing.Point(252, 20)
        Me.txDataInicial.Mask = "##/##/####"
        Me.txDataInicial.Name = "txDataInicial"
        Me.txDataInicial.ResetOnPrompt = False
        Me.txDataInicial.ResetOnSpace = False
        Me.txDataInicial.Size = New System.Drawing.Size(75, 20)
        Me.txDataInicial.TabIndex = 8
        Me.txDataInicial.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(188, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Data Inicial"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(376, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Data Final"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(11, 23)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(69, 13)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Competência"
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
        Me.CRTBAR1.Size = New System.Drawing.Size(581, 39)
        Me.CRTBAR1.TabIndex = 4
        '
        'CrMsgAviso1
        '
        Me.CrMsgAviso1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CrMsgAviso1.Location = New System.Drawing.Point(575, 251)
        Me.CrMsgAviso1.Name = "CrMsgAviso1"
        Me.CrMsgAviso1.Size = New System.Drawing.Size(20, 20)
        Me.CrMsgAviso1.TabIndex = 29
        '
        'F77RelOcorrenciasRec
        '
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
        Me.ClientSize = New System.Drawing.Size(581, 552)
        Me.Controls.Add(Me.CrMsgAviso1)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.FrameSalvaCons)
        Me.Controls.Add(Me.frmMatr)
        Me.Controls.Add(Me.frmCompet)
        Me.Controls.Add(Me.frmConsulta)
        Me.HelpContextID = 60400000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(361, 44)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "F77RelOcorrenciasRec"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Relatórios"
        Me.FrameSalvaCons.ResumeLayout(False)
        Me.FrameSalvaCons.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTBAR2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmConsulta.ResumeLayout(False)
        Me.frmConsulta.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame7.ResumeLayout(False)
        CType(Me.SSTab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab.ResumeLayout(False)
        Me.SSTab_TabPage0.ResumeLayout(False)
        Me.SSTab_TabPage1.ResumeLayout(False)
        Me.SSTab_TabPage2.ResumeLayout(False)
        Me.SSTab_TabPage3.ResumeLayout(False)
        Me.SSTab_TabPage4.ResumeLayout(False)
        Me.SSTab_TabPage5.ResumeLayout(False)
        Me.SSTab_TabPage6.ResumeLayout(False)
        Me.frmMatr.ResumeLayout(False)
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmCompet.ResumeLayout(False)
        Me.frmCompet.PerformLayout()
        CType(Me.CRDater2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRDater1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

End Sub
End Class
