<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class F77TrocaHorario
	Inherits VBLibrary.VB6Form

	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub

	Private components As System.ComponentModel.IContainer
	Public optHorario As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opOrdem As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents frHorario As VBLibrary.VB6Frame
    Public WithEvents optHorario_001 As VBLibrary.VB6OptionButton
    Public WithEvents optHorario_000 As VBLibrary.VB6OptionButton
    Public WithEvents txCodEscala As VBLibrary.VB6TextBox
	Public WithEvents cmdBuscaEscalas As VBLibrary.VB6CommandButton
    Public WithEvents txCodHorario As VBLibrary.VB6TextBox
    Public WithEvents cmdPlist As VBLibrary.VB6CommandButton
    Public WithEvents txObservacao As VBLibrary.VB6TextBox
    Public WithEvents txDataAlteracao As VBLibrary.VB6MaskEdBox
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents txDataRetorno As VBLibrary.VB6MaskEdBox
    Public WithEvents lblHorario As VBLibrary.VB6Label
    Public WithEvents Label19 As VBLibrary.VB6Label
    Public WithEvents lblDRSemanal As VBLibrary.VB6Label
    Public WithEvents Label46 As VBLibrary.VB6Label
    Public WithEvents lblCHDia As VBLibrary.VB6Label
    Public WithEvents Label47 As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents SSTab As VBLibrary.VB6SSTab
	Public WithEvents SSTab_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents Command4 As VBLibrary.VB6CommandButton
    Public WithEvents Command3 As VBLibrary.VB6CommandButton
    Public WithEvents lstFilial As VBLibrary.VB6ListBox
    Public WithEvents SSTab_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents cmdDesmarca As VBLibrary.VB6CommandButton
    Public WithEvents cmdMarca As VBLibrary.VB6CommandButton
    Public WithEvents chkDesabilitadas As VBLibrary.VB6CheckBox
    Public WithEvents lstLotacao As VBLibrary.VB6ListBox
    Public WithEvents SSTab_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents Command2 As VBLibrary.VB6CommandButton
    Public WithEvents Command1 As VBLibrary.VB6CommandButton
    Public WithEvents LstCargo As VBLibrary.VB6ListBox
    Public WithEvents Check1 As VBLibrary.VB6CheckBox
    Public WithEvents SSTab_TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents lstHorario As VBLibrary.VB6ListBox
    Public WithEvents Check2 As VBLibrary.VB6CheckBox
    Public WithEvents Command8 As VBLibrary.VB6CommandButton
    Public WithEvents Command7 As VBLibrary.VB6CommandButton
    Public WithEvents SSTab_TabPage4 As System.Windows.Forms.TabPage
    Public WithEvents lstColab As VBLibrary.VB6ListBox
    Public WithEvents Command6 As VBLibrary.VB6CommandButton
    Public WithEvents Command5 As VBLibrary.VB6CommandButton
    Public WithEvents Frame3 As VBLibrary.VB6Frame
    Public WithEvents opOrdem_001 As VBLibrary.VB6OptionButton
    Public WithEvents opOrdem_000 As VBLibrary.VB6OptionButton
    'NOTE: The following procedure is required by the Visual Basic Form Designer
    'It can be modified using the Visual Basic Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F77TrocaHorario))
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.frHorario = New VBLibrary.VB6Frame
        Me.optHorario_001 = New VBLibrary.VB6OptionButton
        Me.optHorario_000 = New VBLibrary.VB6OptionButton
        Me.txCodEscala = New VBLibrary.VB6TextBox
        Me.cmdBuscaEscalas = New VBLibrary.VB6CommandButton
        Me.txCodHorario = New VBLibrary.VB6TextBox
        Me.cmdPlist = New VBLibrary.VB6CommandButton
        Me.txObservacao = New VBLibrary.VB6TextBox
        Me.txDataAlteracao = New VBLibrary.VB6MaskEdBox
        Me.PL1 = New CRPLst80.PL
        Me.txDataRetorno = New VBLibrary.VB6MaskEdBox
        Me.lblHorario = New VBLibrary.VB6Label
        Me.Label19 = New VBLibrary.VB6Label
        Me.lblDRSemanal = New VBLibrary.VB6Label
        Me.Label46 = New VBLibrary.VB6Label
        Me.lblCHDia = New VBLibrary.VB6Label
        Me.Label47 = New VBLibrary.VB6Label
        Me.Label4 = New VBLibrary.VB6Label
        Me.Label2 = New VBLibrary.VB6Label
        Me.Label1 = New VBLibrary.VB6Label
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.Label8 = New VBLibrary.VB6Label
        Me.Label3 = New VBLibrary.VB6Label
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.SSTab = New VBLibrary.VB6SSTab
        Me.SSTab_TabPage0 = New System.Windows.Forms.TabPage
        Me.Command4 = New VBLibrary.VB6CommandButton
        Me.Command3 = New VBLibrary.VB6CommandButton
        Me.lstFilial = New VBLibrary.VB6ListBox
        Me.SSTab_TabPage1 = New System.Windows.Forms.TabPage
        Me.cmdDesmarca = New VBLibrary.VB6CommandButton
        Me.cmdMarca = New VBLibrary.VB6CommandButton
        Me.chkDesabilitadas = New VBLibrary.VB6CheckBox
        Me.lstLotacao = New VBLibrary.VB6ListBox
        Me.SSTab_TabPage2 = New System.Windows.Forms.TabPage
        Me.Command2 = New VBLibrary.VB6CommandButton
        Me.Command1 = New VBLibrary.VB6CommandButton
        Me.LstCargo = New VBLibrary.VB6ListBox
        Me.Check1 = New VBLibrary.VB6CheckBox
        Me.SSTab_TabPage3 = New System.Windows.Forms.TabPage
        Me.lstHorario = New VBLibrary.VB6ListBox
        Me.Check2 = New VBLibrary.VB6CheckBox
        Me.Command8 = New VBLibrary.VB6CommandButton
        Me.Command7 = New VBLibrary.VB6CommandButton
        Me.SSTab_TabPage4 = New System.Windows.Forms.TabPage
        Me.lstColab = New VBLibrary.VB6ListBox
        Me.Command6 = New VBLibrary.VB6CommandButton
        Me.Command5 = New VBLibrary.VB6CommandButton
        Me.Frame3 = New VBLibrary.VB6Frame
        Me.opOrdem_001 = New VBLibrary.VB6OptionButton
        Me.opOrdem_000 = New VBLibrary.VB6OptionButton
        Me.Frame1.SuspendLayout()
        Me.frHorario.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SSTab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab.SuspendLayout()
        Me.SSTab_TabPage0.SuspendLayout()
        Me.SSTab_TabPage1.SuspendLayout()
        Me.SSTab_TabPage2.SuspendLayout()
        Me.SSTab_TabPage3.SuspendLayout()
        Me.SSTab_TabPage4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.frHorario)
        Me.Frame1.Controls.Add(Me.txCodHorario)
        Me.Frame1.Controls.Add(Me.cmdPlist)
        Me.Frame1.Controls.Add(Me.txObservacao)
        Me.Frame1.Controls.Add(Me.txDataAlteracao)
        Me.Frame1.Controls.Add(Me.PL1)
        Me.Frame1.Controls.Add(Me.txDataRetorno)
        Me.Frame1.Controls.Add(Me.lblHorario)
        Me.Frame1.Controls.Add(Me.Label19)
        Me.Frame1.Controls.Add(Me.lblDRSemanal)
        Me.Frame1.Controls.Add(Me.Label46)
        Me.Frame1.Controls.Add(Me.lblCHDia)
        Me.Frame1.Controls.Add(Me.Label47)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(12, 354)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(567, 161)
        Me.Frame1.TabIndex = 20
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Horário"
        '
        'frHorario
        '
        Me.frHorario.BackColor = System.Drawing.SystemColors.Control
        Me.frHorario.Controls.Add(Me.optHorario_001)
        Me.frHorario.Controls.Add(Me.optHorario_000)
        Me.frHorario.Controls.Add(Me.txCodEscala)
        Me.frHorario.Controls.Add(Me.cmdBuscaEscalas)
        Me.frHorario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frHorario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frHorario.Location = New System.Drawing.Point(376, 32)
        Me.frHorario.Name = "frHorario"
        Me.frHorario.Size = New System.Drawing.Size(183, 65)
        Me.frHorario.TabIndex = 41
        Me.frHorario.TabStop = False
        Me.frHorario.Text = "Horário"
        '
        'optHorario_001
        '
        Me.optHorario_001.BackColor = System.Drawing.SystemColors.Control
        Me.optHorario_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHorario_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optHorario_001.Location = New System.Drawing.Point(96, 20)
        Me.optHorario_001.Name = "optHorario_001"
        Me.optHorario_001.Size = New System.Drawing.Size(63, 17)
        Me.optHorario_001.TabIndex = 45
        Me.optHorario_001.TabStop = True
        Me.optHorario_001.Text = "Escala"
        Me.optHorario_001.UseVisualStyleBackColor = False
        '
        'optHorario_000
        '
        Me.optHorario_000.BackColor = System.Drawing.SystemColors.Control
        Me.optHorario_000.Checked = True
        Me.optHorario_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHorario_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optHorario_000.Location = New System.Drawing.Point(16, 20)
        Me.optHorario_000.Name = "optHorario_000"
        Me.optHorario_000.Size = New System.Drawing.Size(73, 17)
        Me.optHorario_000.TabIndex = 44
        Me.optHorario_000.TabStop = True
        Me.optHorario_000.Text = "Cadastro"
        Me.optHorario_000.UseVisualStyleBackColor = False
        '
        'txCodEscala
        '
        Me.txCodEscala.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodEscala.Location = New System.Drawing.Point(16, 40)
        Me.txCodEscala.Name = "txCodEscala"
        Me.txCodEscala.ReadOnly = True
        Me.txCodEscala.Size = New System.Drawing.Size(129, 20)
        Me.txCodEscala.TabIndex = 43
        '
        'cmdBuscaEscalas
        '
        Me.cmdBuscaEscalas.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBuscaEscalas.Enabled = False
        Me.cmdBuscaEscalas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBuscaEscalas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBuscaEscalas.Location = New System.Drawing.Point(152, 40)
        Me.cmdBuscaEscalas.Name = "cmdBuscaEscalas"
        Me.cmdBuscaEscalas.Size = New System.Drawing.Size(24, 21)
        Me.cmdBuscaEscalas.TabIndex = 42
        Me.cmdBuscaEscalas.Text = "..."
        Me.cmdBuscaEscalas.UseVisualStyleBackColor = False
        '
        'txCodHorario
        '
        Me.txCodHorario.Enabled = False
        Me.txCodHorario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodHorario.Location = New System.Drawing.Point(112, 24)
        Me.txCodHorario.MaxLength = 8
        Me.txCodHorario.Name = "txCodHorario"
        Me.txCodHorario.Size = New System.Drawing.Size(77, 20)
        Me.txCodHorario.TabIndex = 21
        '
        'cmdPlist
        '
        Me.cmdPlist.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist.DisabledPicture = CType(resources.GetObject("cmdPlist.DisabledPicture"), System.Drawing.Image)
        Me.cmdPlist.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist.Location = New System.Drawing.Point(196, 23)
        Me.cmdPlist.Name = "cmdPlist"
        Me.cmdPlist.Picture = CType(resources.GetObject("cmdPlist.Picture"), System.Drawing.Image)
        Me.cmdPlist.Size = New System.Drawing.Size(24, 21)
        Me.cmdPlist.TabIndex = 5
        Me.cmdPlist.TabStop = False
        Me.cmdPlist.Text = "..."
        Me.cmdPlist.UseVisualStyleBackColor = False
        '
        'txObservacao
        '
        Me.txObservacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txObservacao.Location = New System.Drawing.Point(8, 116)
        Me.txObservacao.MaxLength = 250
        Me.txObservacao.Multiline = True
        Me.txObservacao.Name = "txObservacao"
        Me.txObservacao.Size = New System.Drawing.Size(551, 37)
        Me.txObservacao.TabIndex = 8
        '
        'txDataAlteracao
        '
        Me.txDataAlteracao.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txDataAlteracao.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txDataAlteracao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDataAlteracao.HidePromptOnLeave = True
        Me.txDataAlteracao.Location = New System.Drawing.Point(112, 76)
        Me.txDataAlteracao.Mask = "##/##/####"
        Me.txDataAlteracao.Name = "txDataAlteracao"
        Me.txDataAlteracao.ResetOnPrompt = False
        Me.txDataAlteracao.ResetOnSpace = False
        Me.txDataAlteracao.Size = New System.Drawing.Size(77, 20)
        Me.txDataAlteracao.TabIndex = 6
        Me.txDataAlteracao.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(16, 24)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 42
        '
        'txDataRetorno
        '
        Me.txDataRetorno.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txDataRetorno.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txDataRetorno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDataRetorno.HidePromptOnLeave = True
        Me.txDataRetorno.Location = New System.Drawing.Point(292, 76)
        Me.txDataRetorno.Mask = "##/##/####"
        Me.txDataRetorno.Name = "txDataRetorno"
        Me.txDataRetorno.ResetOnPrompt = False
        Me.txDataRetorno.ResetOnSpace = False
        Me.txDataRetorno.Size = New System.Drawing.Size(77, 20)
        Me.txDataRetorno.TabIndex = 7
        Me.txDataRetorno.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'lblHorario
        '
        Me.lblHorario.AutoSize = True
        Me.lblHorario.BackColor = System.Drawing.SystemColors.Control
        Me.lblHorario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario.ForeColor = System.Drawing.Color.Blue
        Me.lblHorario.Location = New System.Drawing.Point(224, 28)
        Me.lblHorario.Name = "lblHorario"
        Me.lblHorario.Size = New System.Drawing.Size(41, 13)
        Me.lblHorario.TabIndex = 30
        Me.lblHorario.Text = "Horario"
        '
        'Label19
        '
        Me.Label19.Appearance = VBLibrary.VB6AppearanceConstants.VB6Flat
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Window
        Me.Label19.BackStyle = VBLibrary.VB6BackStyleConstants.VB6Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label19.Location = New System.Drawing.Point(68, 27)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(40, 13)
        Me.Label19.TabIndex = 29
        Me.Label19.Text = "Código"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDRSemanal
        '
        Me.lblDRSemanal.BackColor = System.Drawing.SystemColors.Control
        Me.lblDRSemanal.BorderStyle = VBLibrary.VB6BorderStyleConstants.VB6FixedSingle
        Me.lblDRSemanal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDRSemanal.ForeColor = System.Drawing.Color.Blue
        Me.lblDRSemanal.Location = New System.Drawing.Point(292, 50)
        Me.lblDRSemanal.Name = "lblDRSemanal"
        Me.lblDRSemanal.Size = New System.Drawing.Size(77, 19)
        Me.lblDRSemanal.TabIndex = 28
        Me.lblDRSemanal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label46
        '
        Me.Label46.Appearance = VBLibrary.VB6AppearanceConstants.VB6Flat
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.SystemColors.Window
        Me.Label46.BackStyle = VBLibrary.VB6BackStyleConstants.VB6Transparent
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label46.Location = New System.Drawing.Point(220, 53)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(67, 13)
        Me.Label46.TabIndex = 27
        Me.Label46.Text = "DR Semanal"
        '
        'lblCHDia
        '
        Me.lblCHDia.BackColor = System.Drawing.SystemColors.Control
        Me.lblCHDia.BorderStyle = VBLibrary.VB6BorderStyleConstants.VB6FixedSingle
        Me.lblCHDia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCHDia.ForeColor = System.Drawing.Color.Blue
        Me.lblCHDia.Location = New System.Drawing.Point(112, 50)
        Me.lblCHDia.Name = "lblCHDia"
        Me.lblCHDia.Size = New System.Drawing.Size(77, 19)
        Me.lblCHDia.TabIndex = 26
        Me.lblCHDia.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label47
        '
        Me.Label47.Appearance = VBLibrary.VB6AppearanceConstants.VB6Flat
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.SystemColors.Window
        Me.Label47.BackStyle = VBLibrary.VB6BackStyleConstants.VB6Transparent
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label47.Location = New System.Drawing.Point(56, 53)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(52, 13)
        Me.Label47.TabIndex = 25
        Me.Label47.Text = "CH Diária"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(5, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "Observação"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(16, 79)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 13)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Data da alteração"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(208, 79)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 13)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Data de retorno"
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
        Me.Picture1.Size = New System.Drawing.Size(590, 49)
        Me.Picture1.TabIndex = 0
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
        Me.Label8.Size = New System.Drawing.Size(180, 13)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Alteração Coletiva de Horários"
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
        Me.Label3.Size = New System.Drawing.Size(236, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Altera o Horário dos Colaboradores selecionados"
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(590, 39)
        Me.CRTBAR1.TabIndex = 9
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.SSTab_TabPage0)
        Me.SSTab.Controls.Add(Me.SSTab_TabPage1)
        Me.SSTab.Controls.Add(Me.SSTab_TabPage2)
        Me.SSTab.Controls.Add(Me.SSTab_TabPage3)
        Me.SSTab.Controls.Add(Me.SSTab_TabPage4)
        Me.SSTab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab.Location = New System.Drawing.Point(12, 90)
        Me.SSTab.Multiline = True
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.ShowToolTips = True
        Me.SSTab.Size = New System.Drawing.Size(569, 262)
        Me.SSTab.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab.Tab = 0
        Me.SSTab.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab.TabIndex = 4
        Me.SSTab.TabMaxWidth = 0.0!
        '
        'SSTab_TabPage0
        '
        Me.SSTab_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage0.Controls.Add(Me.Command4)
        Me.SSTab_TabPage0.Controls.Add(Me.Command3)
        Me.SSTab_TabPage0.Controls.Add(Me.lstFilial)
        Me.SSTab_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage0.Name = "SSTab_TabPage0"
        Me.SSTab_TabPage0.Size = New System.Drawing.Size(561, 234)
        Me.SSTab_TabPage0.TabIndex = 0
        Me.SSTab_TabPage0.Text = "Filial"
        '
        'Command4
        '
        Me.Command4.BackColor = System.Drawing.SystemColors.Control
        Me.Command4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command4.Location = New System.Drawing.Point(328, 208)
        Me.Command4.Name = "Command4"
        Me.Command4.Size = New System.Drawing.Size(105, 21)
        Me.Command4.TabIndex = 19
        Me.Command4.Text = "Desmarca Todos"
        Me.Command4.UseVisualStyleBackColor = False
        '
        'Command3
        '
        Me.Command3.BackColor = System.Drawing.SystemColors.Control
        Me.Command3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Location = New System.Drawing.Point(448, 208)
        Me.Command3.Name = "Command3"
        Me.Command3.Size = New System.Drawing.Size(105, 21)
        Me.Command3.TabIndex = 18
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
        Me.lstFilial.Size = New System.Drawing.Size(547, 186)
        Me.lstFilial.TabIndex = 1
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
        Me.SSTab_TabPage1.Size = New System.Drawing.Size(561, 234)
        Me.SSTab_TabPage1.TabIndex = 1
        Me.SSTab_TabPage1.Text = "Lotação"
        '
        'cmdDesmarca
        '
        Me.cmdDesmarca.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmarca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmarca.Location = New System.Drawing.Point(328, 208)
        Me.cmdDesmarca.Name = "cmdDesmarca"
        Me.cmdDesmarca.Size = New System.Drawing.Size(105, 21)
        Me.cmdDesmarca.TabIndex = 17
        Me.cmdDesmarca.Text = "Desmarca Todos"
        Me.cmdDesmarca.UseVisualStyleBackColor = False
        '
        'cmdMarca
        '
        Me.cmdMarca.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMarca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMarca.Location = New System.Drawing.Point(448, 208)
        Me.cmdMarca.Name = "cmdMarca"
        Me.cmdMarca.Size = New System.Drawing.Size(105, 21)
        Me.cmdMarca.TabIndex = 16
        Me.cmdMarca.Text = "Seleciona Todas"
        Me.cmdMarca.UseVisualStyleBackColor = False
        '
        'chkDesabilitadas
        '
        Me.chkDesabilitadas.BackColor = System.Drawing.SystemColors.Control
        Me.chkDesabilitadas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDesabilitadas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDesabilitadas.Location = New System.Drawing.Point(8, 208)
        Me.chkDesabilitadas.Name = "chkDesabilitadas"
        Me.chkDesabilitadas.Size = New System.Drawing.Size(209, 17)
        Me.chkDesabilitadas.TabIndex = 15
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
        Me.lstLotacao.Size = New System.Drawing.Size(547, 186)
        Me.lstLotacao.TabIndex = 2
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
        Me.SSTab_TabPage2.Size = New System.Drawing.Size(561, 234)
        Me.SSTab_TabPage2.TabIndex = 2
        Me.SSTab_TabPage2.Text = "Cargo"
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(328, 208)
        Me.Command2.Name = "Command2"
        Me.Command2.Size = New System.Drawing.Size(105, 21)
        Me.Command2.TabIndex = 14
        Me.Command2.Text = "Desmarca Todos"
        Me.Command2.UseVisualStyleBackColor = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(448, 208)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(105, 21)
        Me.Command1.TabIndex = 13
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
        Me.LstCargo.Size = New System.Drawing.Size(547, 186)
        Me.LstCargo.TabIndex = 12
        '
        'Check1
        '
        Me.Check1.BackColor = System.Drawing.SystemColors.Control
        Me.Check1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check1.Location = New System.Drawing.Point(8, 208)
        Me.Check1.Name = "Check1"
        Me.Check1.Size = New System.Drawing.Size(209, 17)
        Me.Check1.TabIndex = 11
        Me.Check1.Text = "Visualiza Cargos Desabilitados"
        Me.Check1.UseVisualStyleBackColor = False
        '
        'SSTab_TabPage3
        '
        Me.SSTab_TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage3.Controls.Add(Me.lstHorario)
        Me.SSTab_TabPage3.Controls.Add(Me.Check2)
        Me.SSTab_TabPage3.Controls.Add(Me.Command8)
        Me.SSTab_TabPage3.Controls.Add(Me.Command7)
        Me.SSTab_TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab_TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage3.Name = "SSTab_TabPage3"
        Me.SSTab_TabPage3.Size = New System.Drawing.Size(561, 234)
        Me.SSTab_TabPage3.TabIndex = 3
        Me.SSTab_TabPage3.Text = "Horários"
        '
        'lstHorario
        '
        Me.lstHorario.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstHorario.ItemDataValues = "lstHorario\r0"
        Me.lstHorario.ItemHeight = 14
        Me.lstHorario.Location = New System.Drawing.Point(8, 12)
        Me.lstHorario.Name = "lstHorario"
        Me.lstHorario.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstHorario.Size = New System.Drawing.Size(547, 186)
        Me.lstHorario.TabIndex = 40
        '
        'Check2
        '
        Me.Check2.BackColor = System.Drawing.SystemColors.Control
        Me.Check2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check2.Location = New System.Drawing.Point(8, 208)
        Me.Check2.Name = "Check2"
        Me.Check2.Size = New System.Drawing.Size(209, 17)
        Me.Check2.TabIndex = 39
        Me.Check2.Text = "Visualiza Horários Desabilitados"
        Me.Check2.UseVisualStyleBackColor = False
        '
        'Command8
        '
        Me.Command8.BackColor = System.Drawing.SystemColors.Control
        Me.Command8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command8.Location = New System.Drawing.Point(448, 208)
        Me.Command8.Name = "Command8"
        Me.Command8.Size = New System.Drawing.Size(105, 21)
        Me.Command8.TabIndex = 38
        Me.Command8.Text = "Seleciona Todas"
        Me.Command8.UseVisualStyleBackColor = False
        '
        'Command7
        '
        Me.Command7.BackColor = System.Drawing.SystemColors.Control
        Me.Command7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command7.Location = New System.Drawing.Point(328, 208)
        Me.Command7.Name = "Command7"
        Me.Command7.Size = New System.Drawing.Size(105, 21)
        Me.Command7.TabIndex = 37
        Me.Command7.Text = "Desmarca Todos"
        Me.Command7.UseVisualStyleBackColor = False
        '
        'SSTab_TabPage4
        '
        Me.SSTab_TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage4.Controls.Add(Me.lstColab)
        Me.SSTab_TabPage4.Controls.Add(Me.Command6)
        Me.SSTab_TabPage4.Controls.Add(Me.Command5)
        Me.SSTab_TabPage4.Controls.Add(Me.Frame3)
        Me.SSTab_TabPage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab_TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage4.Name = "SSTab_TabPage4"
        Me.SSTab_TabPage4.Size = New System.Drawing.Size(561, 234)
        Me.SSTab_TabPage4.TabIndex = 4
        Me.SSTab_TabPage4.Text = "Colaboradores"
        '
        'lstColab
        '
        Me.lstColab.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstColab.ItemHeight = 14
        Me.lstColab.Location = New System.Drawing.Point(8, 12)
        Me.lstColab.Name = "lstColab"
        Me.lstColab.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstColab.Size = New System.Drawing.Size(547, 172)
        Me.lstColab.TabIndex = 36
        '
        'Command6
        '
        Me.Command6.BackColor = System.Drawing.SystemColors.Control
        Me.Command6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command6.Location = New System.Drawing.Point(448, 200)
        Me.Command6.Name = "Command6"
        Me.Command6.Size = New System.Drawing.Size(105, 21)
        Me.Command6.TabIndex = 35
        Me.Command6.Text = "Seleciona Todas"
        Me.Command6.UseVisualStyleBackColor = False
        '
        'Command5
        '
        Me.Command5.BackColor = System.Drawing.SystemColors.Control
        Me.Command5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command5.Location = New System.Drawing.Point(328, 200)
        Me.Command5.Name = "Command5"
        Me.Command5.Size = New System.Drawing.Size(105, 21)
        Me.Command5.TabIndex = 34
        Me.Command5.Text = "Desmarca Todos"
        Me.Command5.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.opOrdem_001)
        Me.Frame3.Controls.Add(Me.opOrdem_000)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(8, 188)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(217, 41)
        Me.Frame3.TabIndex = 31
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
        Me.opOrdem_001.TabIndex = 33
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
        Me.opOrdem_000.TabIndex = 32
        Me.opOrdem_000.TabStop = True
        Me.opOrdem_000.Text = "Alfabética"
        Me.opOrdem_000.UseVisualStyleBackColor = False
        '
        'F77TrocaHorario
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
        Me.ClientSize = New System.Drawing.Size(590, 522)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.SSTab)
        Me.HelpContextID = 60400000
        Me.Location = New System.Drawing.Point(0, -3)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "F77TrocaHorario"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Horários"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.frHorario.ResumeLayout(False)
        Me.frHorario.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SSTab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab.ResumeLayout(False)
        Me.SSTab_TabPage0.ResumeLayout(False)
        Me.SSTab_TabPage1.ResumeLayout(False)
        Me.SSTab_TabPage2.ResumeLayout(False)
        Me.SSTab_TabPage3.ResumeLayout(False)
        Me.SSTab_TabPage4.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
