Partial Class F77RelEspelhoPontoNew
	Inherits VBLibrary.VB6Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F77RelEspelhoPontoNew))
		Me.cmdLimpaColab = New VBLibrary.VB6CommandButton()
		Me.txColabs = New VBLibrary.VB6TextBox()
		Me.Frame4 = New VBLibrary.VB6Frame()
		Me.OptOrdem_001 = New VBLibrary.VB6OptionButton()
		Me.OptOrdem_000 = New VBLibrary.VB6OptionButton()
		Me.FrameApuracao = New VBLibrary.VB6Frame()
		Me.chkColunar = New VBLibrary.VB6CheckBox()
		Me.opApuracao_001 = New VBLibrary.VB6OptionButton()
		Me.opApuracao_000 = New VBLibrary.VB6OptionButton()
		Me.chkCentesimal = New VBLibrary.VB6CheckBox()
		Me.Frame2 = New VBLibrary.VB6Frame()
		Me.opTipoRelat_005 = New VBLibrary.VB6OptionButton()
		Me.opTipoRelat_004 = New VBLibrary.VB6OptionButton()
		Me.opTipoRelat_003 = New VBLibrary.VB6OptionButton()
		Me.opTipoRelat_002 = New VBLibrary.VB6OptionButton()
		Me.opTipoRelat_001 = New VBLibrary.VB6OptionButton()
		Me.opTipoRelat_000 = New VBLibrary.VB6OptionButton()
		Me.Frame1 = New VBLibrary.VB6Frame()
		Me.optQbr_000 = New VBLibrary.VB6OptionButton()
		Me.optQbr_001 = New VBLibrary.VB6OptionButton()
		Me.optQbr_003 = New VBLibrary.VB6OptionButton()
		Me.optQbr_002 = New VBLibrary.VB6OptionButton()
		Me.Frame7 = New VBLibrary.VB6Frame()
		Me.optAbrangencia_001 = New VBLibrary.VB6OptionButton()
		Me.optAbrangencia_000 = New VBLibrary.VB6OptionButton()
		Me.Frame6 = New VBLibrary.VB6Frame()
		Me.mskCompet = New VBLibrary.VB6MaskEdBox()
		Me.mskCompetFim = New VBLibrary.VB6MaskEdBox()
		Me.Picture1 = New VBLibrary.VB6PictureBox()
		Me.Label8 = New VBLibrary.VB6Label()
		Me.Label3 = New VBLibrary.VB6Label()
		Me.CRTBAR1 = New CRToolBar80.CRTBAR()
		Me.CRMATR1 = New CRSelMat80.CRMATR()
		Me.Label9 = New VBLibrary.VB6Label()
		Me.SSTab = New VBLibrary.VB6SSTab()
		Me.SSTab_TabPage0 = New System.Windows.Forms.TabPage()
		Me.lstFilial = New VBLibrary.VB6ListBox()
		Me.Command3 = New VBLibrary.VB6CommandButton()
		Me.Command4 = New VBLibrary.VB6CommandButton()
		Me.SSTab_TabPage1 = New System.Windows.Forms.TabPage()
		Me.cmdDesmarca = New VBLibrary.VB6CommandButton()
		Me.cmdMarca = New VBLibrary.VB6CommandButton()
		Me.chkDesabilitadas = New VBLibrary.VB6CheckBox()
		Me.lstLotacao = New VBLibrary.VB6ListBox()
		Me.SSTab_TabPage2 = New System.Windows.Forms.TabPage()
		Me.Command2 = New VBLibrary.VB6CommandButton()
		Me.Command1 = New VBLibrary.VB6CommandButton()
		Me.LstCargo = New VBLibrary.VB6ListBox()
		Me.Check1 = New VBLibrary.VB6CheckBox()
		Me.SSTab_TabPage3 = New System.Windows.Forms.TabPage()
		Me.Command7 = New VBLibrary.VB6CommandButton()
		Me.Command8 = New VBLibrary.VB6CommandButton()
		Me.LstHorario = New VBLibrary.VB6ListBox()
		Me.SSTab_TabPage4 = New System.Windows.Forms.TabPage()
		Me.LstSuperv = New VBLibrary.VB6ListBox()
		Me.Command9 = New VBLibrary.VB6CommandButton()
		Me.Command10 = New VBLibrary.VB6CommandButton()
		Me.SSTab_TabPage5 = New System.Windows.Forms.TabPage()
		Me.Command5 = New VBLibrary.VB6CommandButton()
		Me.Command6 = New VBLibrary.VB6CommandButton()
		Me.lstColab = New VBLibrary.VB6ListBox()
		Me.Frame3 = New VBLibrary.VB6Frame()
		Me.opOrdem_001 = New VBLibrary.VB6OptionButton()
		Me.opOrdem_000 = New VBLibrary.VB6OptionButton()
		Me.Frame4.SuspendLayout()
		Me.FrameApuracao.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.Frame7.SuspendLayout()
		Me.Frame6.SuspendLayout()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Picture1.SuspendLayout()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.SSTab, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SSTab.SuspendLayout()
		Me.SSTab_TabPage0.SuspendLayout()
		Me.SSTab_TabPage1.SuspendLayout()
		Me.SSTab_TabPage2.SuspendLayout()
		Me.SSTab_TabPage3.SuspendLayout()
		Me.SSTab_TabPage4.SuspendLayout()
		Me.SSTab_TabPage5.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.SuspendLayout()
		'
		'cmdLimpaColab
		'
		Me.cmdLimpaColab.BackColor = System.Drawing.SystemColors.Control
		Me.cmdLimpaColab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdLimpaColab.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdLimpaColab.Location = New System.Drawing.Point(426, 320)
		Me.cmdLimpaColab.Name = "cmdLimpaColab"
		Me.cmdLimpaColab.Size = New System.Drawing.Size(55, 21)
		Me.cmdLimpaColab.TabIndex = 8
		Me.cmdLimpaColab.Text = "Limpa"
		Me.ToolTip1.SetToolTip(Me.cmdLimpaColab, "Limpa Colaboradores")
		Me.cmdLimpaColab.UseVisualStyleBackColor = False
		'
		'txColabs
		'
		Me.txColabs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txColabs.Location = New System.Drawing.Point(10, 320)
		Me.txColabs.Multiline = True
		Me.txColabs.Name = "txColabs"
		Me.txColabs.ReadOnly = True
		Me.txColabs.Size = New System.Drawing.Size(405, 19)
		Me.txColabs.TabIndex = 52
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(Me.OptOrdem_001)
		Me.Frame4.Controls.Add(Me.OptOrdem_000)
		Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(498, 228)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.Size = New System.Drawing.Size(135, 57)
		Me.Frame4.TabIndex = 50
		Me.Frame4.TabStop = False
		Me.Frame4.Text = "Ordem de Emissão"
		'
		'OptOrdem_001
		'
		Me.OptOrdem_001.BackColor = System.Drawing.SystemColors.Control
		Me.OptOrdem_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.OptOrdem_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptOrdem_001.Location = New System.Drawing.Point(16, 36)
		Me.OptOrdem_001.Name = "OptOrdem_001"
		Me.OptOrdem_001.Size = New System.Drawing.Size(89, 17)
		Me.OptOrdem_001.TabIndex = 51
		Me.OptOrdem_001.TabStop = True
		Me.OptOrdem_001.Text = "Matrícula"
		Me.OptOrdem_001.UseVisualStyleBackColor = False
		'
		'OptOrdem_000
		'
		Me.OptOrdem_000.BackColor = System.Drawing.SystemColors.Control
		Me.OptOrdem_000.Checked = True
		Me.OptOrdem_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.OptOrdem_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptOrdem_000.Location = New System.Drawing.Point(16, 16)
		Me.OptOrdem_000.Name = "OptOrdem_000"
		Me.OptOrdem_000.Size = New System.Drawing.Size(89, 17)
		Me.OptOrdem_000.TabIndex = 6
		Me.OptOrdem_000.TabStop = True
		Me.OptOrdem_000.Text = "Alfabética"
		Me.OptOrdem_000.UseVisualStyleBackColor = False
		'
		'FrameApuracao
		'
		Me.FrameApuracao.BackColor = System.Drawing.SystemColors.Control
		Me.FrameApuracao.Controls.Add(Me.chkColunar)
		Me.FrameApuracao.Controls.Add(Me.opApuracao_001)
		Me.FrameApuracao.Controls.Add(Me.opApuracao_000)
		Me.FrameApuracao.Controls.Add(Me.chkCentesimal)
		Me.FrameApuracao.Enabled = False
		Me.FrameApuracao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FrameApuracao.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FrameApuracao.Location = New System.Drawing.Point(8, 160)
		Me.FrameApuracao.Name = "FrameApuracao"
		Me.FrameApuracao.Size = New System.Drawing.Size(319, 65)
		Me.FrameApuracao.TabIndex = 23
		Me.FrameApuracao.TabStop = False
		Me.FrameApuracao.Text = "Apuração"
		'
		'chkColunar
		'
		Me.chkColunar.BackColor = System.Drawing.SystemColors.Control
		Me.chkColunar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkColunar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkColunar.Location = New System.Drawing.Point(100, 15)
		Me.chkColunar.Name = "chkColunar"
		Me.chkColunar.Size = New System.Drawing.Size(215, 19)
		Me.chkColunar.TabIndex = 25
		Me.chkColunar.Text = "Visualiza colunas do grupo de Rubricas"
		Me.chkColunar.UseVisualStyleBackColor = False
		'
		'opApuracao_001
		'
		Me.opApuracao_001.BackColor = System.Drawing.SystemColors.Control
		Me.opApuracao_001.Checked = True
		Me.opApuracao_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opApuracao_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opApuracao_001.Location = New System.Drawing.Point(8, 40)
		Me.opApuracao_001.Name = "opApuracao_001"
		Me.opApuracao_001.Size = New System.Drawing.Size(81, 17)
		Me.opApuracao_001.TabIndex = 24
		Me.opApuracao_001.TabStop = True
		Me.opApuracao_001.Text = "Rubricas"
		Me.opApuracao_001.UseVisualStyleBackColor = False
		'
		'opApuracao_000
		'
		Me.opApuracao_000.BackColor = System.Drawing.SystemColors.Control
		Me.opApuracao_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opApuracao_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opApuracao_000.Location = New System.Drawing.Point(8, 20)
		Me.opApuracao_000.Name = "opApuracao_000"
		Me.opApuracao_000.Size = New System.Drawing.Size(85, 17)
		Me.opApuracao_000.TabIndex = 4
		Me.opApuracao_000.TabStop = True
		Me.opApuracao_000.Text = "Ocorrências"
		Me.opApuracao_000.UseVisualStyleBackColor = False
		'
		'chkCentesimal
		'
		Me.chkCentesimal.BackColor = System.Drawing.SystemColors.Control
		Me.chkCentesimal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkCentesimal.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkCentesimal.Location = New System.Drawing.Point(100, 38)
		Me.chkCentesimal.Name = "chkCentesimal"
		Me.chkCentesimal.Size = New System.Drawing.Size(179, 17)
		Me.chkCentesimal.TabIndex = 48
		Me.chkCentesimal.Text = "Formato Centesimal"
		Me.chkCentesimal.UseVisualStyleBackColor = False
		Me.chkCentesimal.Visible = False
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.opTipoRelat_005)
		Me.Frame2.Controls.Add(Me.opTipoRelat_004)
		Me.Frame2.Controls.Add(Me.opTipoRelat_003)
		Me.Frame2.Controls.Add(Me.opTipoRelat_002)
		Me.Frame2.Controls.Add(Me.opTipoRelat_001)
		Me.Frame2.Controls.Add(Me.opTipoRelat_000)
		Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(336, 88)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Size = New System.Drawing.Size(297, 137)
		Me.Frame2.TabIndex = 21
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Tipo de Relatório"
		'
		'opTipoRelat_005
		'
		Me.opTipoRelat_005.BackColor = System.Drawing.SystemColors.Control
		Me.opTipoRelat_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opTipoRelat_005.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opTipoRelat_005.Location = New System.Drawing.Point(5, 114)
		Me.opTipoRelat_005.Name = "opTipoRelat_005"
		Me.opTipoRelat_005.Size = New System.Drawing.Size(289, 17)
		Me.opTipoRelat_005.TabIndex = 54
		Me.opTipoRelat_005.TabStop = True
		Me.opTipoRelat_005.Text = "Espelho de Ponto/Controle de Horas (Mod 2)"
		Me.opTipoRelat_005.UseVisualStyleBackColor = False
		'
		'opTipoRelat_004
		'
		Me.opTipoRelat_004.BackColor = System.Drawing.SystemColors.Control
		Me.opTipoRelat_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opTipoRelat_004.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opTipoRelat_004.Location = New System.Drawing.Point(5, 95)
		Me.opTipoRelat_004.Name = "opTipoRelat_004"
		Me.opTipoRelat_004.Size = New System.Drawing.Size(289, 17)
		Me.opTipoRelat_004.TabIndex = 49
		Me.opTipoRelat_004.TabStop = True
		Me.opTipoRelat_004.Text = "Espelho de Ponto/Controle de Horas/Justificativas"
		Me.opTipoRelat_004.UseVisualStyleBackColor = False
		'
		'opTipoRelat_003
		'
		Me.opTipoRelat_003.BackColor = System.Drawing.SystemColors.Control
		Me.opTipoRelat_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opTipoRelat_003.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opTipoRelat_003.Location = New System.Drawing.Point(5, 76)
		Me.opTipoRelat_003.Name = "opTipoRelat_003"
		Me.opTipoRelat_003.Size = New System.Drawing.Size(289, 17)
		Me.opTipoRelat_003.TabIndex = 47
		Me.opTipoRelat_003.TabStop = True
		Me.opTipoRelat_003.Text = "Espelho de Ponto/Lista Ocorrências"
		Me.opTipoRelat_003.UseVisualStyleBackColor = False
		'
		'opTipoRelat_002
		'
		Me.opTipoRelat_002.BackColor = System.Drawing.SystemColors.Control
		Me.opTipoRelat_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opTipoRelat_002.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opTipoRelat_002.Location = New System.Drawing.Point(5, 57)
		Me.opTipoRelat_002.Name = "opTipoRelat_002"
		Me.opTipoRelat_002.Size = New System.Drawing.Size(289, 17)
		Me.opTipoRelat_002.TabIndex = 37
		Me.opTipoRelat_002.TabStop = True
		Me.opTipoRelat_002.Text = "Espelho de Ponto/Controle de Horas (Banco de Horas)"
		Me.opTipoRelat_002.UseVisualStyleBackColor = False
		'
		'opTipoRelat_001
		'
		Me.opTipoRelat_001.BackColor = System.Drawing.SystemColors.Control
		Me.opTipoRelat_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opTipoRelat_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opTipoRelat_001.Location = New System.Drawing.Point(5, 39)
		Me.opTipoRelat_001.Name = "opTipoRelat_001"
		Me.opTipoRelat_001.Size = New System.Drawing.Size(289, 17)
		Me.opTipoRelat_001.TabIndex = 22
		Me.opTipoRelat_001.TabStop = True
		Me.opTipoRelat_001.Text = "Espelho de Ponto/Controle de Horas"
		Me.opTipoRelat_001.UseVisualStyleBackColor = False
		'
		'opTipoRelat_000
		'
		Me.opTipoRelat_000.BackColor = System.Drawing.SystemColors.Control
		Me.opTipoRelat_000.Checked = True
		Me.opTipoRelat_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opTipoRelat_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opTipoRelat_000.Location = New System.Drawing.Point(5, 20)
		Me.opTipoRelat_000.Name = "opTipoRelat_000"
		Me.opTipoRelat_000.Size = New System.Drawing.Size(289, 17)
		Me.opTipoRelat_000.TabIndex = 3
		Me.opTipoRelat_000.TabStop = True
		Me.opTipoRelat_000.Text = "Espelho de Ponto (Padrão Portaria 1.510/2009)"
		Me.opTipoRelat_000.UseVisualStyleBackColor = False
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.optQbr_000)
		Me.Frame1.Controls.Add(Me.optQbr_001)
		Me.Frame1.Controls.Add(Me.optQbr_003)
		Me.Frame1.Controls.Add(Me.optQbr_002)
		Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(104, 88)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Size = New System.Drawing.Size(223, 65)
		Me.Frame1.TabIndex = 17
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Opção de Quebra"
		'
		'optQbr_000
		'
		Me.optQbr_000.BackColor = System.Drawing.SystemColors.Control
		Me.optQbr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optQbr_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optQbr_000.Location = New System.Drawing.Point(16, -20)
		Me.optQbr_000.Name = "optQbr_000"
		Me.optQbr_000.Size = New System.Drawing.Size(67, 13)
		Me.optQbr_000.TabIndex = 20
		Me.optQbr_000.TabStop = True
		Me.optQbr_000.Text = "Global"
		Me.optQbr_000.UseVisualStyleBackColor = False
		'
		'optQbr_001
		'
		Me.optQbr_001.BackColor = System.Drawing.SystemColors.Control
		Me.optQbr_001.Checked = True
		Me.optQbr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optQbr_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optQbr_001.Location = New System.Drawing.Point(9, 29)
		Me.optQbr_001.Name = "optQbr_001"
		Me.optQbr_001.Size = New System.Drawing.Size(69, 19)
		Me.optQbr_001.TabIndex = 2
		Me.optQbr_001.TabStop = True
		Me.optQbr_001.Text = "Empresa"
		Me.optQbr_001.UseVisualStyleBackColor = False
		'
		'optQbr_003
		'
		Me.optQbr_003.BackColor = System.Drawing.SystemColors.Control
		Me.optQbr_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optQbr_003.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optQbr_003.Location = New System.Drawing.Point(148, 29)
		Me.optQbr_003.Name = "optQbr_003"
		Me.optQbr_003.Size = New System.Drawing.Size(65, 19)
		Me.optQbr_003.TabIndex = 19
		Me.optQbr_003.TabStop = True
		Me.optQbr_003.Text = "Lotação"
		Me.optQbr_003.UseVisualStyleBackColor = False
		'
		'optQbr_002
		'
		Me.optQbr_002.BackColor = System.Drawing.SystemColors.Control
		Me.optQbr_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optQbr_002.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optQbr_002.Location = New System.Drawing.Point(84, 29)
		Me.optQbr_002.Name = "optQbr_002"
		Me.optQbr_002.Size = New System.Drawing.Size(59, 19)
		Me.optQbr_002.TabIndex = 18
		Me.optQbr_002.TabStop = True
		Me.optQbr_002.Text = "Filial"
		Me.optQbr_002.UseVisualStyleBackColor = False
		'
		'Frame7
		'
		Me.Frame7.BackColor = System.Drawing.SystemColors.Control
		Me.Frame7.Controls.Add(Me.optAbrangencia_001)
		Me.Frame7.Controls.Add(Me.optAbrangencia_000)
		Me.Frame7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame7.Location = New System.Drawing.Point(498, 292)
		Me.Frame7.Name = "Frame7"
		Me.Frame7.Size = New System.Drawing.Size(135, 57)
		Me.Frame7.TabIndex = 15
		Me.Frame7.TabStop = False
		Me.Frame7.Text = "Opção de Abrangência"
		'
		'optAbrangencia_001
		'
		Me.optAbrangencia_001.BackColor = System.Drawing.SystemColors.Control
		Me.optAbrangencia_001.Checked = True
		Me.optAbrangencia_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optAbrangencia_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optAbrangencia_001.Location = New System.Drawing.Point(12, 36)
		Me.optAbrangencia_001.Name = "optAbrangencia_001"
		Me.optAbrangencia_001.Size = New System.Drawing.Size(67, 18)
		Me.optAbrangencia_001.TabIndex = 16
		Me.optAbrangencia_001.TabStop = True
		Me.optAbrangencia_001.Text = "Empresa"
		Me.optAbrangencia_001.UseVisualStyleBackColor = False
		'
		'optAbrangencia_000
		'
		Me.optAbrangencia_000.BackColor = System.Drawing.SystemColors.Control
		Me.optAbrangencia_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optAbrangencia_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optAbrangencia_000.Location = New System.Drawing.Point(12, 16)
		Me.optAbrangencia_000.Name = "optAbrangencia_000"
		Me.optAbrangencia_000.Size = New System.Drawing.Size(59, 18)
		Me.optAbrangencia_000.TabIndex = 7
		Me.optAbrangencia_000.TabStop = True
		Me.optAbrangencia_000.Text = "Global"
		Me.optAbrangencia_000.UseVisualStyleBackColor = False
		'
		'Frame6
		'
		Me.Frame6.BackColor = System.Drawing.SystemColors.Control
		Me.Frame6.Controls.Add(Me.mskCompet)
		Me.Frame6.Controls.Add(Me.mskCompetFim)
		Me.Frame6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame6.Location = New System.Drawing.Point(8, 88)
		Me.Frame6.Name = "Frame6"
		Me.Frame6.Size = New System.Drawing.Size(89, 65)
		Me.Frame6.TabIndex = 14
		Me.Frame6.TabStop = False
		Me.Frame6.Text = "Competência"
		'
		'mskCompet
		'
		Me.mskCompet.AllowPromptAsInput = False
		Me.mskCompet.AutoTab = True
		Me.mskCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.mskCompet.HidePromptOnLeave = True
		Me.mskCompet.Location = New System.Drawing.Point(12, 16)
		Me.mskCompet.Mask = "####\/##"
		Me.mskCompet.Name = "mskCompet"
		Me.mskCompet.ResetOnPrompt = False
		Me.mskCompet.ResetOnSpace = False
		Me.mskCompet.Size = New System.Drawing.Size(59, 20)
		Me.mskCompet.TabIndex = 0
		Me.mskCompet.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
		'
		'mskCompetFim
		'
		Me.mskCompetFim.AllowPromptAsInput = False
		Me.mskCompetFim.AutoTab = True
		Me.mskCompetFim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.mskCompetFim.HidePromptOnLeave = True
		Me.mskCompetFim.Location = New System.Drawing.Point(12, 40)
		Me.mskCompetFim.Mask = "####\/##"
		Me.mskCompetFim.Name = "mskCompetFim"
		Me.mskCompetFim.ResetOnPrompt = False
		Me.mskCompetFim.ResetOnSpace = False
		Me.mskCompetFim.Size = New System.Drawing.Size(59, 20)
		Me.mskCompetFim.TabIndex = 1
		Me.mskCompetFim.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
		Me.mskCompetFim.Visible = False
		'
		'Picture1
		'
		Me.Picture1.BackColor = System.Drawing.SystemColors.Window
		Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.VB6FixedSingle
		Me.Picture1.Controls.Add(Me.Label8)
		Me.Picture1.Controls.Add(Me.Label3)
		Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
		Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture1.Location = New System.Drawing.Point(0, 0)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.Size = New System.Drawing.Size(639, 49)
		Me.Picture1.TabIndex = 10
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.VB6Transparent
		Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(12, 4)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(105, 13)
		Me.Label8.TabIndex = 12
		Me.Label8.Text = "Imagem do Ponto"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.VB6Transparent
		Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(36, 24)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(209, 13)
		Me.Label3.TabIndex = 11
		Me.Label3.Text = "Relatório de Imagem do Ponto por Pessoa."
		'
		'CRTBAR1
		'
		Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
		Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
		Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
		Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
		Me.CRTBAR1.Name = "CRTBAR1"
		Me.CRTBAR1.Size = New System.Drawing.Size(639, 39)
		Me.CRTBAR1.TabIndex = 13
		'
		'CRMATR1
		'
		Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
		Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.VB6Transparent
		Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CRMATR1.Location = New System.Drawing.Point(8, 224)
		Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
		Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
		Me.CRMATR1.Name = "CRMATR1"
		Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
		Me.CRMATR1.Size = New System.Drawing.Size(478, 76)
		Me.CRMATR1.TabIndex = 53
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.VB6Transparent
		Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(8, 304)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(142, 13)
		Me.Label9.TabIndex = 53
		Me.Label9.Text = "Colaboradores Selecionados"
		'
		'SSTab
		'
		Me.SSTab.Controls.Add(Me.SSTab_TabPage0)
		Me.SSTab.Controls.Add(Me.SSTab_TabPage1)
		Me.SSTab.Controls.Add(Me.SSTab_TabPage2)
		Me.SSTab.Controls.Add(Me.SSTab_TabPage3)
		Me.SSTab.Controls.Add(Me.SSTab_TabPage4)
		Me.SSTab.Controls.Add(Me.SSTab_TabPage5)
		Me.SSTab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab.ItemSize = New System.Drawing.Size(62, 20)
		Me.SSTab.Location = New System.Drawing.Point(8, 355)
		Me.SSTab.Multiline = True
		Me.SSTab.Name = "SSTab"
		Me.SSTab.SelectedIndex = 0
		Me.SSTab.ShowToolTips = True
		Me.SSTab.Size = New System.Drawing.Size(623, 227)
		Me.SSTab.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
		Me.SSTab.Tab = 0
		Me.SSTab.TabCaptionAlignment = System.Drawing.StringAlignment.Center
		Me.SSTab.TabIndex = 54
		Me.SSTab.TabMaxWidth = 0
		'
		'SSTab_TabPage0
		'
		Me.SSTab_TabPage0.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab_TabPage0.Controls.Add(Me.lstFilial)
		Me.SSTab_TabPage0.Controls.Add(Me.Command3)
		Me.SSTab_TabPage0.Controls.Add(Me.Command4)
		Me.SSTab_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab_TabPage0.Location = New System.Drawing.Point(4, 24)
		Me.SSTab_TabPage0.Name = "SSTab_TabPage0"
		Me.SSTab_TabPage0.Size = New System.Drawing.Size(615, 199)
		Me.SSTab_TabPage0.TabIndex = 0
		Me.SSTab_TabPage0.Text = "Filial"
		'
		'lstFilial
		'
		Me.lstFilial.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lstFilial.ItemDataValues = "lstFilial\r0"
		Me.lstFilial.ItemHeight = 14
		Me.lstFilial.Location = New System.Drawing.Point(8, 12)
		Me.lstFilial.Name = "lstFilial"
		Me.lstFilial.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
		Me.lstFilial.Size = New System.Drawing.Size(603, 158)
		Me.lstFilial.TabIndex = 28
		'
		'Command3
		'
		Me.Command3.BackColor = System.Drawing.SystemColors.Control
		Me.Command3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command3.Location = New System.Drawing.Point(504, 176)
		Me.Command3.Name = "Command3"
		Me.Command3.Size = New System.Drawing.Size(105, 21)
		Me.Command3.TabIndex = 27
		Me.Command3.Text = "Seleciona Todas"
		Me.Command3.UseVisualStyleBackColor = False
		'
		'Command4
		'
		Me.Command4.BackColor = System.Drawing.SystemColors.Control
		Me.Command4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command4.Location = New System.Drawing.Point(384, 176)
		Me.Command4.Name = "Command4"
		Me.Command4.Size = New System.Drawing.Size(105, 21)
		Me.Command4.TabIndex = 26
		Me.Command4.Text = "Desmarca Todos"
		Me.Command4.UseVisualStyleBackColor = False
		'
		'SSTab_TabPage1
		'
		Me.SSTab_TabPage1.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab_TabPage1.Controls.Add(Me.cmdDesmarca)
		Me.SSTab_TabPage1.Controls.Add(Me.cmdMarca)
		Me.SSTab_TabPage1.Controls.Add(Me.chkDesabilitadas)
		Me.SSTab_TabPage1.Controls.Add(Me.lstLotacao)
		Me.SSTab_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab_TabPage1.Location = New System.Drawing.Point(4, 24)
		Me.SSTab_TabPage1.Name = "SSTab_TabPage1"
		Me.SSTab_TabPage1.Size = New System.Drawing.Size(615, 199)
		Me.SSTab_TabPage1.TabIndex = 1
		Me.SSTab_TabPage1.Text = "Lotação"
		'
		'cmdDesmarca
		'
		Me.cmdDesmarca.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDesmarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdDesmarca.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDesmarca.Location = New System.Drawing.Point(384, 176)
		Me.cmdDesmarca.Name = "cmdDesmarca"
		Me.cmdDesmarca.Size = New System.Drawing.Size(105, 21)
		Me.cmdDesmarca.TabIndex = 29
		Me.cmdDesmarca.Text = "Desmarca Todos"
		Me.cmdDesmarca.UseVisualStyleBackColor = False
		'
		'cmdMarca
		'
		Me.cmdMarca.BackColor = System.Drawing.SystemColors.Control
		Me.cmdMarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdMarca.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMarca.Location = New System.Drawing.Point(504, 176)
		Me.cmdMarca.Name = "cmdMarca"
		Me.cmdMarca.Size = New System.Drawing.Size(105, 21)
		Me.cmdMarca.TabIndex = 30
		Me.cmdMarca.Text = "Seleciona Todas"
		Me.cmdMarca.UseVisualStyleBackColor = False
		'
		'chkDesabilitadas
		'
		Me.chkDesabilitadas.BackColor = System.Drawing.SystemColors.Control
		Me.chkDesabilitadas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkDesabilitadas.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkDesabilitadas.Location = New System.Drawing.Point(8, 176)
		Me.chkDesabilitadas.Name = "chkDesabilitadas"
		Me.chkDesabilitadas.Size = New System.Drawing.Size(209, 17)
		Me.chkDesabilitadas.TabIndex = 31
		Me.chkDesabilitadas.Text = "Visualiza Lotações Desabilitadas"
		Me.chkDesabilitadas.UseVisualStyleBackColor = False
		'
		'lstLotacao
		'
		Me.lstLotacao.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lstLotacao.ItemHeight = 14
		Me.lstLotacao.Location = New System.Drawing.Point(8, 12)
		Me.lstLotacao.Name = "lstLotacao"
		Me.lstLotacao.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
		Me.lstLotacao.Size = New System.Drawing.Size(603, 158)
		Me.lstLotacao.TabIndex = 32
		'
		'SSTab_TabPage2
		'
		Me.SSTab_TabPage2.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab_TabPage2.Controls.Add(Me.Command2)
		Me.SSTab_TabPage2.Controls.Add(Me.Command1)
		Me.SSTab_TabPage2.Controls.Add(Me.LstCargo)
		Me.SSTab_TabPage2.Controls.Add(Me.Check1)
		Me.SSTab_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab_TabPage2.Location = New System.Drawing.Point(4, 24)
		Me.SSTab_TabPage2.Name = "SSTab_TabPage2"
		Me.SSTab_TabPage2.Size = New System.Drawing.Size(615, 199)
		Me.SSTab_TabPage2.TabIndex = 2
		Me.SSTab_TabPage2.Text = "Cargo"
		'
		'Command2
		'
		Me.Command2.BackColor = System.Drawing.SystemColors.Control
		Me.Command2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command2.Location = New System.Drawing.Point(384, 176)
		Me.Command2.Name = "Command2"
		Me.Command2.Size = New System.Drawing.Size(105, 21)
		Me.Command2.TabIndex = 33
		Me.Command2.Text = "Desmarca Todos"
		Me.Command2.UseVisualStyleBackColor = False
		'
		'Command1
		'
		Me.Command1.BackColor = System.Drawing.SystemColors.Control
		Me.Command1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Location = New System.Drawing.Point(504, 176)
		Me.Command1.Name = "Command1"
		Me.Command1.Size = New System.Drawing.Size(105, 21)
		Me.Command1.TabIndex = 34
		Me.Command1.Text = "Seleciona Todas"
		Me.Command1.UseVisualStyleBackColor = False
		'
		'LstCargo
		'
		Me.LstCargo.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LstCargo.ItemHeight = 14
		Me.LstCargo.Location = New System.Drawing.Point(8, 12)
		Me.LstCargo.Name = "LstCargo"
		Me.LstCargo.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
		Me.LstCargo.Size = New System.Drawing.Size(603, 158)
		Me.LstCargo.TabIndex = 35
		'
		'Check1
		'
		Me.Check1.BackColor = System.Drawing.SystemColors.Control
		Me.Check1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check1.Location = New System.Drawing.Point(8, 176)
		Me.Check1.Name = "Check1"
		Me.Check1.Size = New System.Drawing.Size(209, 17)
		Me.Check1.TabIndex = 36
		Me.Check1.Text = "Visualiza Cargos Desabilitados"
		Me.Check1.UseVisualStyleBackColor = False
		'
		'SSTab_TabPage3
		'
		Me.SSTab_TabPage3.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab_TabPage3.Controls.Add(Me.Command7)
		Me.SSTab_TabPage3.Controls.Add(Me.Command8)
		Me.SSTab_TabPage3.Controls.Add(Me.LstHorario)
		Me.SSTab_TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab_TabPage3.Location = New System.Drawing.Point(4, 24)
		Me.SSTab_TabPage3.Name = "SSTab_TabPage3"
		Me.SSTab_TabPage3.Size = New System.Drawing.Size(615, 199)
		Me.SSTab_TabPage3.TabIndex = 3
		Me.SSTab_TabPage3.Text = "Horário"
		'
		'Command7
		'
		Me.Command7.BackColor = System.Drawing.SystemColors.Control
		Me.Command7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command7.Location = New System.Drawing.Point(384, 176)
		Me.Command7.Name = "Command7"
		Me.Command7.Size = New System.Drawing.Size(105, 21)
		Me.Command7.TabIndex = 38
		Me.Command7.Text = "Desmarca Todos"
		Me.Command7.UseVisualStyleBackColor = False
		'
		'Command8
		'
		Me.Command8.BackColor = System.Drawing.SystemColors.Control
		Me.Command8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command8.Location = New System.Drawing.Point(504, 176)
		Me.Command8.Name = "Command8"
		Me.Command8.Size = New System.Drawing.Size(105, 21)
		Me.Command8.TabIndex = 39
		Me.Command8.Text = "Seleciona Todas"
		Me.Command8.UseVisualStyleBackColor = False
		'
		'LstHorario
		'
		Me.LstHorario.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LstHorario.ItemHeight = 14
		Me.LstHorario.Location = New System.Drawing.Point(8, 12)
		Me.LstHorario.Name = "LstHorario"
		Me.LstHorario.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
		Me.LstHorario.Size = New System.Drawing.Size(603, 158)
		Me.LstHorario.TabIndex = 40
		'
		'SSTab_TabPage4
		'
		Me.SSTab_TabPage4.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab_TabPage4.Controls.Add(Me.LstSuperv)
		Me.SSTab_TabPage4.Controls.Add(Me.Command9)
		Me.SSTab_TabPage4.Controls.Add(Me.Command10)
		Me.SSTab_TabPage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab_TabPage4.Location = New System.Drawing.Point(4, 24)
		Me.SSTab_TabPage4.Name = "SSTab_TabPage4"
		Me.SSTab_TabPage4.Size = New System.Drawing.Size(615, 199)
		Me.SSTab_TabPage4.TabIndex = 4
		Me.SSTab_TabPage4.Text = "Supervisor Imediato"
		'
		'LstSuperv
		'
		Me.LstSuperv.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LstSuperv.ItemHeight = 14
		Me.LstSuperv.Location = New System.Drawing.Point(8, 12)
		Me.LstSuperv.Name = "LstSuperv"
		Me.LstSuperv.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
		Me.LstSuperv.Size = New System.Drawing.Size(603, 158)
		Me.LstSuperv.TabIndex = 55
		'
		'Command9
		'
		Me.Command9.BackColor = System.Drawing.SystemColors.Control
		Me.Command9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command9.Location = New System.Drawing.Point(504, 176)
		Me.Command9.Name = "Command9"
		Me.Command9.Size = New System.Drawing.Size(105, 21)
		Me.Command9.TabIndex = 56
		Me.Command9.Text = "Seleciona Todas"
		Me.Command9.UseVisualStyleBackColor = False
		'
		'Command10
		'
		Me.Command10.BackColor = System.Drawing.SystemColors.Control
		Me.Command10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command10.Location = New System.Drawing.Point(384, 176)
		Me.Command10.Name = "Command10"
		Me.Command10.Size = New System.Drawing.Size(105, 21)
		Me.Command10.TabIndex = 57
		Me.Command10.Text = "Desmarca Todos"
		Me.Command10.UseVisualStyleBackColor = False
		'
		'SSTab_TabPage5
		'
		Me.SSTab_TabPage5.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab_TabPage5.Controls.Add(Me.Command5)
		Me.SSTab_TabPage5.Controls.Add(Me.Command6)
		Me.SSTab_TabPage5.Controls.Add(Me.lstColab)
		Me.SSTab_TabPage5.Controls.Add(Me.Frame3)
		Me.SSTab_TabPage5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab_TabPage5.Location = New System.Drawing.Point(4, 24)
		Me.SSTab_TabPage5.Name = "SSTab_TabPage5"
		Me.SSTab_TabPage5.Size = New System.Drawing.Size(615, 199)
		Me.SSTab_TabPage5.TabIndex = 5
		Me.SSTab_TabPage5.Text = "Colaboradores"
		'
		'Command5
		'
		Me.Command5.BackColor = System.Drawing.SystemColors.Control
		Me.Command5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command5.Location = New System.Drawing.Point(384, 168)
		Me.Command5.Name = "Command5"
		Me.Command5.Size = New System.Drawing.Size(105, 21)
		Me.Command5.TabIndex = 49
		Me.Command5.Text = "Desmarca Todos"
		Me.Command5.UseVisualStyleBackColor = False
		'
		'Command6
		'
		Me.Command6.BackColor = System.Drawing.SystemColors.Control
		Me.Command6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command6.Location = New System.Drawing.Point(504, 168)
		Me.Command6.Name = "Command6"
		Me.Command6.Size = New System.Drawing.Size(105, 21)
		Me.Command6.TabIndex = 50
		Me.Command6.Text = "Seleciona Todas"
		Me.Command6.UseVisualStyleBackColor = False
		'
		'lstColab
		'
		Me.lstColab.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lstColab.ItemHeight = 14
		Me.lstColab.Location = New System.Drawing.Point(8, 12)
		Me.lstColab.Name = "lstColab"
		Me.lstColab.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
		Me.lstColab.Size = New System.Drawing.Size(603, 144)
		Me.lstColab.TabIndex = 51
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.opOrdem_001)
		Me.Frame3.Controls.Add(Me.opOrdem_000)
		Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(8, 156)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Size = New System.Drawing.Size(217, 38)
		Me.Frame3.TabIndex = 52
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "Ordem"
		'
		'opOrdem_001
		'
		Me.opOrdem_001.BackColor = System.Drawing.SystemColors.Control
		Me.opOrdem_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opOrdem_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opOrdem_001.Location = New System.Drawing.Point(120, 16)
		Me.opOrdem_001.Name = "opOrdem_001"
		Me.opOrdem_001.Size = New System.Drawing.Size(81, 17)
		Me.opOrdem_001.TabIndex = 54
		Me.opOrdem_001.TabStop = True
		Me.opOrdem_001.Text = "Matrícula"
		Me.opOrdem_001.UseVisualStyleBackColor = False
		'
		'opOrdem_000
		'
		Me.opOrdem_000.BackColor = System.Drawing.SystemColors.Control
		Me.opOrdem_000.Checked = True
		Me.opOrdem_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opOrdem_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opOrdem_000.Location = New System.Drawing.Point(24, 16)
		Me.opOrdem_000.Name = "opOrdem_000"
		Me.opOrdem_000.Size = New System.Drawing.Size(81, 17)
		Me.opOrdem_000.TabIndex = 53
		Me.opOrdem_000.TabStop = True
		Me.opOrdem_000.Text = "Alfabética"
		Me.opOrdem_000.UseVisualStyleBackColor = False
		'
		'F77RelEspelhoPontoNew
		'
		Me.AutoSize = True
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
		Me.ClientSize = New System.Drawing.Size(639, 590)
		Me.Controls.Add(Me.SSTab)
		Me.Controls.Add(Me.CRTBAR1)
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.cmdLimpaColab)
		Me.Controls.Add(Me.txColabs)
		Me.Controls.Add(Me.Frame4)
		Me.Controls.Add(Me.FrameApuracao)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.Frame7)
		Me.Controls.Add(Me.Frame6)
		Me.Controls.Add(Me.CRMATR1)
		Me.Controls.Add(Me.Label9)
		Me.HelpContextID = 60400000
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(0, 5)
		Me.MaxButton = False
		Me.MDIChild = True
		Me.MinButton = False
		Me.MinimizeBox = False
		Me.Name = "F77RelEspelhoPontoNew"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Relatórios"
		Me.Frame4.ResumeLayout(False)
		Me.FrameApuracao.ResumeLayout(False)
		Me.Frame2.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		Me.Frame7.ResumeLayout(False)
		Me.Frame6.ResumeLayout(False)
		Me.Frame6.PerformLayout()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Picture1.ResumeLayout(False)
		Me.Picture1.PerformLayout()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.SSTab, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTab.ResumeLayout(False)
		Me.SSTab_TabPage0.ResumeLayout(False)
		Me.SSTab_TabPage1.ResumeLayout(False)
		Me.SSTab_TabPage2.ResumeLayout(False)
		Me.SSTab_TabPage3.ResumeLayout(False)
		Me.SSTab_TabPage4.ResumeLayout(False)
		Me.SSTab_TabPage5.ResumeLayout(False)
		Me.Frame3.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
End Class
