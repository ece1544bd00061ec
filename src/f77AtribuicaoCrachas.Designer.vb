<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77AtribuicaoCrachas
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponents()
		AddHandler cmdProcessa.Click, AddressOf cmdProcessa_Click
	End Sub
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		optHorario = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {Me.optHorario_001, Me.optHorario_000})
		optTipo = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {Me.optTipo_001, Me.optTipo_000})
		cmdPlist = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {Me.cmdPlist_002, Me.cmdPlist_001, Me.cmdPlist_000})
		MyBase.ObjectIsInitializing = False
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.chkUsaMatricula = New VBLibrary.VB6CheckBox()
		Me.cmdProcessa = New VBLibrary.VB6CommandButton()
		Me.frHorario = New VBLibrary.VB6Frame()
		Me.optHorario_001 = New VBLibrary.VB6OptionButton()
		Me.optHorario_000 = New VBLibrary.VB6OptionButton()
		Me.frTipoPonto = New VBLibrary.VB6Frame()
		Me.chkMarcaIntervalo = New VBLibrary.VB6CheckBox()
		Me.optTipo_001 = New VBLibrary.VB6OptionButton()
		Me.optTipo_000 = New VBLibrary.VB6OptionButton()
		Me.Frame2 = New VBLibrary.VB6Frame()
		Me.List1 = New VBLibrary.VB6CheckedListBox()
		Me.chkTipoPessoa = New VBLibrary.VB6CheckBox()
		Me.txNroInicial = New VBLibrary.VB6TextBox()
		Me.Frame1 = New VBLibrary.VB6Frame()
		Me.PL1 = New CRPLst80.PL()
		Me.cmdPlist_002 = New VBLibrary.VB6CommandButton()
		Me.cmdPlist_001 = New VBLibrary.VB6CommandButton()
		Me.cmdPlist_000 = New VBLibrary.VB6CommandButton()
		Me.chkPorHorario = New VBLibrary.VB6CheckBox()
		Me.chkPorCargo = New VBLibrary.VB6CheckBox()
		Me.chkPorLotacao = New VBLibrary.VB6CheckBox()
		Me.lblHorario = New VBLibrary.VB6Label()
		Me.lblCargo = New VBLibrary.VB6Label()
		Me.lblLotacao = New VBLibrary.VB6Label()
		Me.lblCodHorario = New VBLibrary.VB6Label()
		Me.lblCodCargo = New VBLibrary.VB6Label()
		Me.lblCodLotacao = New VBLibrary.VB6Label()
		Me.picTitulo = New VBLibrary.VB6PictureBox()
		Me.lblTitulo = New VBLibrary.VB6Label()
		Me.lblSubtitulo = New VBLibrary.VB6Label()
		Me.CRTBAR1 = New CRToolBar80.CRTBAR()
		Me.Label3 = New VBLibrary.VB6Label()
		Me.Label2 = New VBLibrary.VB6Label()
		Me.Label1 = New VBLibrary.VB6Label()
		Me.frHorario.SuspendLayout()
		Me.frTipoPonto.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame1.SuspendLayout()
		CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.picTitulo.SuspendLayout()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'chkUsaMatricula
		'
		Me.chkUsaMatricula.BackColor = System.Drawing.SystemColors.Control
		Me.chkUsaMatricula.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkUsaMatricula.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkUsaMatricula.Location = New System.Drawing.Point(368, 188)
		Me.chkUsaMatricula.Name = "chkUsaMatricula"
		Me.chkUsaMatricula.Size = New System.Drawing.Size(159, 16)
		Me.chkUsaMatricula.TabIndex = 32
		Me.chkUsaMatricula.Text = "Cracha igual a Matrícula"
		Me.chkUsaMatricula.UseVisualStyleBackColor = False
		'
		'cmdProcessa
		'
		Me.cmdProcessa.BackColor = System.Drawing.SystemColors.Control
		Me.cmdProcessa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdProcessa.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdProcessa.Location = New System.Drawing.Point(504, 228)
		Me.cmdProcessa.Name = "cmdProcessa"
		Me.cmdProcessa.Size = New System.Drawing.Size(85, 22)
		Me.cmdProcessa.TabIndex = 29
		Me.cmdProcessa.Text = "Processa"
		Me.cmdProcessa.UseVisualStyleBackColor = False
		'
		'frHorario
		'
		Me.frHorario.BackColor = System.Drawing.SystemColors.Control
		Me.frHorario.Controls.Add(Me.optHorario_001)
		Me.frHorario.Controls.Add(Me.optHorario_000)
		Me.frHorario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frHorario.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frHorario.Location = New System.Drawing.Point(208, 272)
		Me.frHorario.Name = "frHorario"
		Me.frHorario.Size = New System.Drawing.Size(149, 61)
		Me.frHorario.TabIndex = 26
		Me.frHorario.TabStop = False
		Me.frHorario.Text = "Horário"
		'
		'optHorario_001
		'
		Me.optHorario_001.BackColor = System.Drawing.SystemColors.Control
		Me.optHorario_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optHorario_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optHorario_001.Location = New System.Drawing.Point(12, 36)
		Me.optHorario_001.Name = "optHorario_001"
		Me.optHorario_001.Size = New System.Drawing.Size(71, 17)
		Me.optHorario_001.TabIndex = 28
		Me.optHorario_001.TabStop = True
		Me.optHorario_001.Text = "Escala"
		Me.optHorario_001.UseVisualStyleBackColor = False
		'
		'optHorario_000
		'
		Me.optHorario_000.BackColor = System.Drawing.SystemColors.Control
		Me.optHorario_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optHorario_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optHorario_000.Location = New System.Drawing.Point(12, 16)
		Me.optHorario_000.Name = "optHorario_000"
		Me.optHorario_000.Size = New System.Drawing.Size(83, 17)
		Me.optHorario_000.TabIndex = 27
		Me.optHorario_000.TabStop = True
		Me.optHorario_000.Text = "Cadastro"
		Me.optHorario_000.UseVisualStyleBackColor = False
		'
		'frTipoPonto
		'
		Me.frTipoPonto.BackColor = System.Drawing.SystemColors.Control
		Me.frTipoPonto.Controls.Add(Me.chkMarcaIntervalo)
		Me.frTipoPonto.Controls.Add(Me.optTipo_001)
		Me.frTipoPonto.Controls.Add(Me.optTipo_000)
		Me.frTipoPonto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frTipoPonto.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frTipoPonto.Location = New System.Drawing.Point(208, 180)
		Me.frTipoPonto.Name = "frTipoPonto"
		Me.frTipoPonto.Size = New System.Drawing.Size(149, 85)
		Me.frTipoPonto.TabIndex = 22
		Me.frTipoPonto.TabStop = False
		Me.frTipoPonto.Text = "Marcação"
		'
		'chkMarcaIntervalo
		'
		Me.chkMarcaIntervalo.BackColor = System.Drawing.SystemColors.Control
		Me.chkMarcaIntervalo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkMarcaIntervalo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkMarcaIntervalo.Location = New System.Drawing.Point(12, 56)
		Me.chkMarcaIntervalo.Name = "chkMarcaIntervalo"
		Me.chkMarcaIntervalo.Size = New System.Drawing.Size(110, 17)
		Me.chkMarcaIntervalo.TabIndex = 25
		Me.chkMarcaIntervalo.Text = "Marca intervalo"
		Me.chkMarcaIntervalo.UseVisualStyleBackColor = False
		'
		'optTipo_001
		'
		Me.optTipo_001.BackColor = System.Drawing.SystemColors.Control
		Me.optTipo_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optTipo_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optTipo_001.Location = New System.Drawing.Point(12, 36)
		Me.optTipo_001.Name = "optTipo_001"
		Me.optTipo_001.Size = New System.Drawing.Size(73, 17)
		Me.optTipo_001.TabIndex = 24
		Me.optTipo_001.TabStop = True
		Me.optTipo_001.Text = "Flexível"
		Me.optTipo_001.UseVisualStyleBackColor = False
		'
		'optTipo_000
		'
		Me.optTipo_000.BackColor = System.Drawing.SystemColors.Control
		Me.optTipo_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optTipo_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optTipo_000.Location = New System.Drawing.Point(12, 18)
		Me.optTipo_000.Name = "optTipo_000"
		Me.optTipo_000.Size = New System.Drawing.Size(74, 17)
		Me.optTipo_000.TabIndex = 23
		Me.optTipo_000.TabStop = True
		Me.optTipo_000.Text = "Fixo"
		Me.optTipo_000.UseVisualStyleBackColor = False
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.List1)
		Me.Frame2.Controls.Add(Me.chkTipoPessoa)
		Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(8, 180)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Size = New System.Drawing.Size(193, 153)
		Me.Frame2.TabIndex = 19
		Me.Frame2.TabStop = False
		'
		'List1
		'
		Me.List1.CheckOnClick = True
		Me.List1.Enabled = False
		Me.List1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.List1.Location = New System.Drawing.Point(8, 20)
		Me.List1.Name = "List1"
		Me.List1.Size = New System.Drawing.Size(177, 124)
		Me.List1.TabIndex = 21
		'
		'chkTipoPessoa
		'
		Me.chkTipoPessoa.BackColor = System.Drawing.SystemColors.Control
		Me.chkTipoPessoa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkTipoPessoa.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkTipoPessoa.Location = New System.Drawing.Point(16, 0)
		Me.chkTipoPessoa.Name = "chkTipoPessoa"
		Me.chkTipoPessoa.Size = New System.Drawing.Size(114, 17)
		Me.chkTipoPessoa.TabIndex = 20
		Me.chkTipoPessoa.Text = "Tipos de Pessoa"
		Me.chkTipoPessoa.UseVisualStyleBackColor = False
		'
		'txNroInicial
		'
		Me.txNroInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txNroInicial.Location = New System.Drawing.Point(368, 228)
		Me.txNroInicial.Name = "txNroInicial"
		Me.txNroInicial.Size = New System.Drawing.Size(89, 20)
		Me.txNroInicial.TabIndex = 18
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.PL1)
		Me.Frame1.Controls.Add(Me.cmdPlist_002)
		Me.Frame1.Controls.Add(Me.cmdPlist_001)
		Me.Frame1.Controls.Add(Me.cmdPlist_000)
		Me.Frame1.Controls.Add(Me.chkPorHorario)
		Me.Frame1.Controls.Add(Me.chkPorCargo)
		Me.Frame1.Controls.Add(Me.chkPorLotacao)
		Me.Frame1.Controls.Add(Me.lblHorario)
		Me.Frame1.Controls.Add(Me.lblCargo)
		Me.Frame1.Controls.Add(Me.lblLotacao)
		Me.Frame1.Controls.Add(Me.lblCodHorario)
		Me.Frame1.Controls.Add(Me.lblCodCargo)
		Me.Frame1.Controls.Add(Me.lblCodLotacao)
		Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(8, 92)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Size = New System.Drawing.Size(577, 81)
		Me.Frame1.TabIndex = 10
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Filtro"
		'
		'PL1
		'
		Me.PL1.AutoRedraw = True
		Me.PL1.BackColor = System.Drawing.SystemColors.Control
		Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PL1.InvisibleAtRuntime = True
		Me.PL1.KeyPreview = True
		Me.PL1.Location = New System.Drawing.Point(548, 8)
		Me.PL1.Name = "PL1"
		Me.PL1.Size = New System.Drawing.Size(22, 22)
		Me.PL1.TabIndex = 0
		'
		'cmdPlist_002
		'
		Me.cmdPlist_002.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_002.Enabled = False
		Me.cmdPlist_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_002.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_002.Location = New System.Drawing.Point(232, 55)
		Me.cmdPlist_002.Name = "cmdPlist_002"
		Me.cmdPlist_002.Size = New System.Drawing.Size(24, 20)
		Me.cmdPlist_002.TabIndex = 5
		Me.cmdPlist_002.Text = "..."
		Me.cmdPlist_002.UseVisualStyleBackColor = False
		'
		'cmdPlist_001
		'
		Me.cmdPlist_001.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_001.Enabled = False
		Me.cmdPlist_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_001.Location = New System.Drawing.Point(232, 35)
		Me.cmdPlist_001.Name = "cmdPlist_001"
		Me.cmdPlist_001.Size = New System.Drawing.Size(24, 20)
		Me.cmdPlist_001.TabIndex = 3
		Me.cmdPlist_001.Text = "..."
		Me.cmdPlist_001.UseVisualStyleBackColor = False
		'
		'cmdPlist_000
		'
		Me.cmdPlist_000.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_000.Enabled = False
		Me.cmdPlist_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_000.Location = New System.Drawing.Point(232, 15)
		Me.cmdPlist_000.Name = "cmdPlist_000"
		Me.cmdPlist_000.Size = New System.Drawing.Size(24, 20)
		Me.cmdPlist_000.TabIndex = 1
		Me.cmdPlist_000.Text = "..."
		Me.cmdPlist_000.UseVisualStyleBackColor = False
		'
		'chkPorHorario
		'
		Me.chkPorHorario.BackColor = System.Drawing.SystemColors.Control
		Me.chkPorHorario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkPorHorario.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPorHorario.Location = New System.Drawing.Point(12, 56)
		Me.chkPorHorario.Name = "chkPorHorario"
		Me.chkPorHorario.Size = New System.Drawing.Size(89, 17)
		Me.chkPorHorario.TabIndex = 4
		Me.chkPorHorario.Text = "Por horário"
		Me.chkPorHorario.UseVisualStyleBackColor = False
		'
		'chkPorCargo
		'
		Me.chkPorCargo.BackColor = System.Drawing.SystemColors.Control
		Me.chkPorCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkPorCargo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPorCargo.Location = New System.Drawing.Point(12, 36)
		Me.chkPorCargo.Name = "chkPorCargo"
		Me.chkPorCargo.Size = New System.Drawing.Size(89, 17)
		Me.chkPorCargo.TabIndex = 2
		Me.chkPorCargo.Text = "Por cargo"
		Me.chkPorCargo.UseVisualStyleBackColor = False
		'
		'chkPorLotacao
		'
		Me.chkPorLotacao.BackColor = System.Drawing.SystemColors.Control
		Me.chkPorLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkPorLotacao.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPorLotacao.Location = New System.Drawing.Point(12, 16)
		Me.chkPorLotacao.Name = "chkPorLotacao"
		Me.chkPorLotacao.Size = New System.Drawing.Size(85, 17)
		Me.chkPorLotacao.TabIndex = 0
		Me.chkPorLotacao.Text = "Por lotação"
		Me.chkPorLotacao.UseVisualStyleBackColor = False
		'
		'lblHorario
		'
		Me.lblHorario.BackColor = System.Drawing.SystemColors.Control
		Me.lblHorario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblHorario.ForeColor = System.Drawing.SystemColors.Highlight
		Me.lblHorario.Location = New System.Drawing.Point(261, 59)
		Me.lblHorario.Name = "lblHorario"
		Me.lblHorario.Size = New System.Drawing.Size(310, 13)
		Me.lblHorario.TabIndex = 16
		Me.lblHorario.Text = "horario"
		'
		'lblCargo
		'
		Me.lblCargo.BackColor = System.Drawing.SystemColors.Control
		Me.lblCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCargo.ForeColor = System.Drawing.SystemColors.Highlight
		Me.lblCargo.Location = New System.Drawing.Point(261, 39)
		Me.lblCargo.Name = "lblCargo"
		Me.lblCargo.Size = New System.Drawing.Size(310, 13)
		Me.lblCargo.TabIndex = 15
		Me.lblCargo.Text = "cargo"
		'
		'lblLotacao
		'
		Me.lblLotacao.BackColor = System.Drawing.SystemColors.Control
		Me.lblLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLotacao.ForeColor = System.Drawing.SystemColors.Highlight
		Me.lblLotacao.Location = New System.Drawing.Point(261, 19)
		Me.lblLotacao.Name = "lblLotacao"
		Me.lblLotacao.Size = New System.Drawing.Size(310, 13)
		Me.lblLotacao.TabIndex = 14
		Me.lblLotacao.Text = "lotacao"
		'
		'lblCodHorario
		'
		Me.lblCodHorario.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodHorario.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
		Me.lblCodHorario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCodHorario.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodHorario.Location = New System.Drawing.Point(104, 56)
		Me.lblCodHorario.Name = "lblCodHorario"
		Me.lblCodHorario.Size = New System.Drawing.Size(125, 17)
		Me.lblCodHorario.TabIndex = 13
		'
		'lblCodCargo
		'
		Me.lblCodCargo.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodCargo.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
		Me.lblCodCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCodCargo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodCargo.Location = New System.Drawing.Point(104, 36)
		Me.lblCodCargo.Name = "lblCodCargo"
		Me.lblCodCargo.Size = New System.Drawing.Size(125, 17)
		Me.lblCodCargo.TabIndex = 12
		'
		'lblCodLotacao
		'
		Me.lblCodLotacao.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodLotacao.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
		Me.lblCodLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCodLotacao.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodLotacao.Location = New System.Drawing.Point(104, 16)
		Me.lblCodLotacao.Name = "lblCodLotacao"
		Me.lblCodLotacao.Size = New System.Drawing.Size(125, 17)
		Me.lblCodLotacao.TabIndex = 11
		'
		'picTitulo
		'
		Me.picTitulo.BackColor = System.Drawing.SystemColors.HighlightText
		Me.picTitulo.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
		Me.picTitulo.Controls.Add(Me.lblTitulo)
		Me.picTitulo.Controls.Add(Me.lblSubtitulo)
		Me.picTitulo.Dock = System.Windows.Forms.DockStyle.Top
		Me.picTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.picTitulo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.picTitulo.Location = New System.Drawing.Point(0, 0)
		Me.picTitulo.Name = "picTitulo"
		Me.picTitulo.Size = New System.Drawing.Size(596, 49)
		Me.picTitulo.TabIndex = 6
		'
		'lblTitulo
		'
		Me.lblTitulo.AutoSize = True
		Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
		Me.lblTitulo.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTitulo.Location = New System.Drawing.Point(12, 8)
		Me.lblTitulo.Name = "lblTitulo"
		Me.lblTitulo.Size = New System.Drawing.Size(132, 13)
		Me.lblTitulo.TabIndex = 8
		Me.lblTitulo.Text = "Atribuição de Crachás"
		'
		'lblSubtitulo
		'
		Me.lblSubtitulo.AutoSize = True
		Me.lblSubtitulo.BackColor = System.Drawing.SystemColors.Control
		Me.lblSubtitulo.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.lblSubtitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSubtitulo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSubtitulo.Location = New System.Drawing.Point(28, 28)
		Me.lblSubtitulo.Name = "lblSubtitulo"
		Me.lblSubtitulo.Size = New System.Drawing.Size(316, 13)
		Me.lblSubtitulo.TabIndex = 7
		Me.lblSubtitulo.Text = "Permitir vincular os Crachás aos Colaboradores conforme opções."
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
		Me.CRTBAR1.Size = New System.Drawing.Size(596, 39)
		Me.CRTBAR1.TabIndex = 9
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label3.Location = New System.Drawing.Point(365, 292)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(225, 43)
		Me.Label3.TabIndex = 31
		Me.Label3.Text = "Se houver matrículas duplicadas, o desempate será pelo Tipo de Pessoa, mesmo não " &
    "estando assinalado."
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label2.Location = New System.Drawing.Point(365, 256)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(219, 30)
		Me.Label2.TabIndex = 30
		Me.Label2.Text = "Os Colaboradores serão buscados por ordem de Matrícula."
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(365, 212)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(71, 13)
		Me.Label1.TabIndex = 17
		Me.Label1.Text = "Crachá Inicial"
		'
		'f77AtribuicaoCrachas
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.AutoSize = True
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
		Me.ClientSize = New System.Drawing.Size(596, 340)
		Me.Controls.Add(Me.CRTBAR1)
		Me.Controls.Add(Me.picTitulo)
		Me.Controls.Add(Me.chkUsaMatricula)
		Me.Controls.Add(Me.cmdProcessa)
		Me.Controls.Add(Me.frHorario)
		Me.Controls.Add(Me.frTipoPonto)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.txNroInicial)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.HelpContextID = 200402000
		Me.Location = New System.Drawing.Point(0, 4)
		Me.MaxButton = False
		Me.MDIChild = True
		Me.MinButton = False
		Me.MinimizeBox = False
		Me.Name = "f77AtribuicaoCrachas"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Utilitários"
		Me.frHorario.ResumeLayout(False)
		Me.frTipoPonto.ResumeLayout(False)
		Me.Frame2.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).EndInit()
		Me.picTitulo.ResumeLayout(False)
		Me.picTitulo.PerformLayout()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents chkUsaMatricula As VBLibrary.VB6CheckBox
	Public WithEvents cmdProcessa As VBLibrary.VB6CommandButton
	Public WithEvents frHorario As VBLibrary.VB6Frame
	Public WithEvents optHorario_001 As VBLibrary.VB6OptionButton
	Public WithEvents optHorario_000 As VBLibrary.VB6OptionButton
	Public WithEvents frTipoPonto As VBLibrary.VB6Frame
	Public WithEvents chkMarcaIntervalo As VBLibrary.VB6CheckBox
	Public WithEvents optTipo_001 As VBLibrary.VB6OptionButton
	Public WithEvents optTipo_000 As VBLibrary.VB6OptionButton
	Public WithEvents Frame2 As VBLibrary.VB6Frame
	Public WithEvents List1 As VBLibrary.VB6CheckedListBox
	Public WithEvents chkTipoPessoa As VBLibrary.VB6CheckBox
	Public WithEvents txNroInicial As VBLibrary.VB6TextBox
	Public WithEvents Frame1 As VBLibrary.VB6Frame
	Public WithEvents PL1 As CRPLst80.PL
	Public WithEvents cmdPlist_002 As VBLibrary.VB6CommandButton
	Public WithEvents cmdPlist_001 As VBLibrary.VB6CommandButton
	Public WithEvents cmdPlist_000 As VBLibrary.VB6CommandButton
	Public WithEvents chkPorHorario As VBLibrary.VB6CheckBox
	Public WithEvents chkPorCargo As VBLibrary.VB6CheckBox
	Public WithEvents chkPorLotacao As VBLibrary.VB6CheckBox
	Public WithEvents lblHorario As VBLibrary.VB6Label
	Public WithEvents lblCargo As VBLibrary.VB6Label
	Public WithEvents lblLotacao As VBLibrary.VB6Label
	Public WithEvents lblCodHorario As VBLibrary.VB6Label
	Public WithEvents lblCodCargo As VBLibrary.VB6Label
	Public WithEvents lblCodLotacao As VBLibrary.VB6Label
	Public WithEvents picTitulo As VBLibrary.VB6PictureBox
	Public WithEvents lblTitulo As VBLibrary.VB6Label
	Public WithEvents lblSubtitulo As VBLibrary.VB6Label
	Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
	Public WithEvents Label3 As VBLibrary.VB6Label
	Public WithEvents Label2 As VBLibrary.VB6Label
	Public WithEvents Label1 As VBLibrary.VB6Label
	Public optHorario As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optTipo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public cmdPlist As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
#End Region
End Class
