<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F77RelBancoHoras
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponents()
	End Sub
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		Me.ObjectIsInitializing = True
		InitializeComponent()
		optQbr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optQbr_000, optQbr_001, optQbr_003, optQbr_002})
		cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_001, cmdPLst_000})
		optAbrangencia = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optAbrangencia_001, optAbrangencia_000})
		Me.ObjectIsInitializing = False
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
    Public optQbr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public optAbrangencia As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F77RelBancoHoras))
        Me.Frame4 = New VBLibrary.VB6Frame
        Me.OpEspelhoPto = New VBLibrary.VB6OptionButton
        Me.OpBancoHoras = New VBLibrary.VB6OptionButton
        Me.CRMATR1 = New CRSelMat80.CRMATR
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.optQbr_000 = New VBLibrary.VB6OptionButton
        Me.optQbr_001 = New VBLibrary.VB6OptionButton
        Me.optQbr_003 = New VBLibrary.VB6OptionButton
        Me.optQbr_002 = New VBLibrary.VB6OptionButton
        Me.Frame3 = New VBLibrary.VB6Frame
        Me.chkPaginaNovaLotacao = New VBLibrary.VB6CheckBox
        Me.chkAgrupaLotacao = New VBLibrary.VB6CheckBox
        Me.chkSubDivisao = New VBLibrary.VB6CheckBox
        Me.txSubDvLot = New VBLibrary.VB6TextBox
        Me.cmdPLst_001 = New VBLibrary.VB6CommandButton
        Me.Frame7 = New VBLibrary.VB6Frame
        Me.optAbrangencia_001 = New VBLibrary.VB6OptionButton
        Me.optAbrangencia_000 = New VBLibrary.VB6OptionButton
        Me.Frame2 = New VBLibrary.VB6Frame
        Me.cmdPLst_000 = New VBLibrary.VB6CommandButton
        Me.txDenomGrupo = New VBLibrary.VB6TextBox
        Me.Frame6 = New VBLibrary.VB6Frame
        Me.mskCompet = New VBLibrary.VB6MaskEdBox
        Me.Label11 = New VBLibrary.VB6Label
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.Label8 = New VBLibrary.VB6Label
        Me.Label3 = New VBLibrary.VB6Label
        Me.picOk = New VBLibrary.VB6PictureBox
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.grCot = New VBLibrary.VB6MSFlexGrid
        Me.PL1 = New CRPLst80.PL
        Me.Label9 = New VBLibrary.VB6Label
        Me.Frame4.SuspendLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame6.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.picOk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.OpEspelhoPto)
        Me.Frame4.Controls.Add(Me.OpBancoHoras)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(508, 155)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(179, 70)
        Me.Frame4.TabIndex = 28
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Relatório"
        '
        'OpEspelhoPto
        '
        Me.OpEspelhoPto.BackColor = System.Drawing.SystemColors.Control
        Me.OpEspelhoPto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpEspelhoPto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpEspelhoPto.Location = New System.Drawing.Point(16, 43)
        Me.OpEspelhoPto.Name = "OpEspelhoPto"
        Me.OpEspelhoPto.Size = New System.Drawing.Size(145, 17)
        Me.OpEspelhoPto.TabIndex = 30
        Me.OpEspelhoPto.TabStop = True
        Me.OpEspelhoPto.Text = "Espelho de Ponto"
        Me.OpEspelhoPto.UseVisualStyleBackColor = False
        '
        'OpBancoHoras
        '
        Me.OpBancoHoras.BackColor = System.Drawing.SystemColors.Control
        Me.OpBancoHoras.Checked = True
        Me.OpBancoHoras.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpBancoHoras.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpBancoHoras.Location = New System.Drawing.Point(16, 20)
        Me.OpBancoHoras.Name = "OpBancoHoras"
        Me.OpBancoHoras.Size = New System.Drawing.Size(145, 17)
        Me.OpBancoHoras.TabIndex = 29
        Me.OpBancoHoras.TabStop = True
        Me.OpBancoHoras.Text = "Banco de Horas"
        Me.OpBancoHoras.UseVisualStyleBackColor = False
        '
        'CRMATR1
        '
        Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(7, 152)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR1.Name = "CRMATR1"
        Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR1.Size = New System.Drawing.Size(495, 76)
        Me.CRMATR1.TabIndex = 27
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
        Me.Frame1.Location = New System.Drawing.Point(156, 444)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(119, 81)
        Me.Frame1.TabIndex = 22
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Opções de Quebra"
        '
        'optQbr_000
        '
        Me.optQbr_000.BackColor = System.Drawing.SystemColors.Control
        Me.optQbr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optQbr_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optQbr_000.Location = New System.Drawing.Point(16, -20)
        Me.optQbr_000.Name = "optQbr_000"
        Me.optQbr_000.Size = New System.Drawing.Size(67, 17)
        Me.optQbr_000.TabIndex = 26
        Me.optQbr_000.TabStop = True
        Me.optQbr_000.Text = "Global"
        Me.optQbr_000.UseVisualStyleBackColor = False
        '
        'optQbr_001
        '
        Me.optQbr_001.BackColor = System.Drawing.SystemColors.Control
        Me.optQbr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optQbr_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optQbr_001.Location = New System.Drawing.Point(13, 20)
        Me.optQbr_001.Name = "optQbr_001"
        Me.optQbr_001.Size = New System.Drawing.Size(67, 17)
        Me.optQbr_001.TabIndex = 25
        Me.optQbr_001.TabStop = True
        Me.optQbr_001.Text = "Empresa"
        Me.optQbr_001.UseVisualStyleBackColor = False
        '
        'optQbr_003
        '
        Me.optQbr_003.BackColor = System.Drawing.SystemColors.Control
        Me.optQbr_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optQbr_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optQbr_003.Location = New System.Drawing.Point(13, 59)
        Me.optQbr_003.Name = "optQbr_003"
        Me.optQbr_003.Size = New System.Drawing.Size(67, 17)
        Me.optQbr_003.TabIndex = 24
        Me.optQbr_003.TabStop = True
        Me.optQbr_003.Text = "Lotação"
        Me.optQbr_003.UseVisualStyleBackColor = False
        '
        'optQbr_002
        '
        Me.optQbr_002.BackColor = System.Drawing.SystemColors.Control
        Me.optQbr_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optQbr_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optQbr_002.Location = New System.Drawing.Point(12, 40)
        Me.optQbr_002.Name = "optQbr_002"
        Me.optQbr_002.Size = New System.Drawing.Size(67, 17)
        Me.optQbr_002.TabIndex = 23
        Me.optQbr_002.TabStop = True
        Me.optQbr_002.Text = "Filial"
        Me.optQbr_002.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.chkPaginaNovaLotacao)
        Me.Frame3.Controls.Add(Me.chkAgrupaLotacao)
        Me.Frame3.Controls.Add(Me.chkSubDivisao)
        Me.Frame3.Controls.Add(Me.txSubDvLot)
        Me.Frame3.Controls.Add(Me.cmdPLst_001)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(279, 444)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(408, 80)
        Me.Frame3.TabIndex = 16
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Opções para Lotação"
        '
        'chkPaginaNovaLotacao
        '
        Me.chkPaginaNovaLotacao.BackColor = System.Drawing.SystemColors.Control
        Me.chkPaginaNovaLotacao.Checked = True
        Me.chkPaginaNovaLotacao.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPaginaNovaLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPaginaNovaLotacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaginaNovaLotacao.Location = New System.Drawing.Point(12, 60)
        Me.chkPaginaNovaLotacao.Name = "chkPaginaNovaLotacao"
        Me.chkPaginaNovaLotacao.Size = New System.Drawing.Size(257, 17)
        Me.chkPaginaNovaLotacao.TabIndex = 21
        Me.chkPaginaNovaLotacao.Text = "Página nova a cada quebra."
        Me.chkPaginaNovaLotacao.UseVisualStyleBackColor = False
        '
        'chkAgrupaLotacao
        '
        Me.chkAgrupaLotacao.BackColor = System.Drawing.SystemColors.Control
        Me.chkAgrupaLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAgrupaLotacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAgrupaLotacao.Location = New System.Drawing.Point(12, 40)
        Me.chkAgrupaLotacao.Name = "chkAgrupaLotacao"
        Me.chkAgrupaLotacao.Size = New System.Drawing.Size(286, 17)
        Me.chkAgrupaLotacao.TabIndex = 20
        Me.chkAgrupaLotacao.Text = "Agrupa lotações de mesmo código de filiais diferentes."
        Me.chkAgrupaLotacao.UseVisualStyleBackColor = False
        '
        'chkSubDivisao
        '
        Me.chkSubDivisao.BackColor = System.Drawing.SystemColors.Control
        Me.chkSubDivisao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSubDivisao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSubDivisao.Location = New System.Drawing.Point(12, 20)
        Me.chkSubDivisao.Name = "chkSubDivisao"
        Me.chkSubDivisao.Size = New System.Drawing.Size(84, 16)
        Me.chkSubDivisao.TabIndex = 19
        Me.chkSubDivisao.Text = "Sub-divisão"
        Me.chkSubDivisao.UseVisualStyleBackColor = False
        '
        'txSubDvLot
        '
        Me.txSubDvLot.Enabled = False
        Me.txSubDvLot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txSubDvLot.Location = New System.Drawing.Point(96, 17)
        Me.txSubDvLot.Name = "txSubDvLot"
        Me.txSubDvLot.Size = New System.Drawing.Size(281, 20)
        Me.txSubDvLot.TabIndex = 18
        '
        'cmdPLst_001
        '
        Me.cmdPLst_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_001.Location = New System.Drawing.Point(380, 16)
        Me.cmdPLst_001.Name = "cmdPLst_001"
        Me.cmdPLst_001.Picture = CType(resources.GetObject("cmdPLst_001.Picture"), System.Drawing.Image)
        Me.cmdPLst_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_001.TabIndex = 17
        Me.cmdPLst_001.Text = "..."
        Me.cmdPLst_001.UseVisualStyleBackColor = False
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.optAbrangencia_001)
        Me.Frame7.Controls.Add(Me.optAbrangencia_000)
        Me.Frame7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(12, 444)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(140, 80)
        Me.Frame7.TabIndex = 13
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Opções de Abrangência"
        '
        'optAbrangencia_001
        '
        Me.optAbrangencia_001.BackColor = System.Drawing.SystemColors.Control
        Me.optAbrangencia_001.Checked = True
        Me.optAbrangencia_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAbrangencia_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optAbrangencia_001.Location = New System.Drawing.Point(12, 40)
        Me.optAbrangencia_001.Name = "optAbrangencia_001"
        Me.optAbrangencia_001.Size = New System.Drawing.Size(72, 17)
        Me.optAbrangencia_001.TabIndex = 15
        Me.optAbrangencia_001.TabStop = True
        Me.optAbrangencia_001.Text = "Empresa"
        Me.optAbrangencia_001.UseVisualStyleBackColor = False
        '
        'optAbrangencia_000
        '
        Me.optAbrangencia_000.BackColor = System.Drawing.SystemColors.Control
        Me.optAbrangencia_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAbrangencia_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optAbrangencia_000.Location = New System.Drawing.Point(12, 20)
        Me.optAbrangencia_000.Name = "optAbrangencia_000"
        Me.optAbrangencia_000.Size = New System.Drawing.Size(73, 17)
        Me.optAbrangencia_000.TabIndex = 14
        Me.optAbrangencia_000.TabStop = True
        Me.optAbrangencia_000.Text = "Global"
        Me.optAbrangencia_000.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.cmdPLst_000)
        Me.Frame2.Controls.Add(Me.txDenomGrupo)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(180, 92)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(507, 53)
        Me.Frame2.TabIndex = 10
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Grupo de Rubricas a Processar"
        '
        'cmdPLst_000
        '
        Me.cmdPLst_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_000.Location = New System.Drawing.Point(477, 23)
        Me.cmdPLst_000.Name = "cmdPLst_000"
        Me.cmdPLst_000.Picture = CType(resources.GetObject("cmdPLst_000.Picture"), System.Drawing.Image)
        Me.cmdPLst_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_000.TabIndex = 12
        Me.cmdPLst_000.Text = "..."
        Me.cmdPLst_000.UseVisualStyleBackColor = False
        '
        'txDenomGrupo
        '
        Me.txDenomGrupo.Enabled = False
        Me.txDenomGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenomGrupo.Location = New System.Drawing.Point(5, 24)
        Me.txDenomGrupo.MaxLength = 30
        Me.txDenomGrupo.Name = "txDenomGrupo"
        Me.txDenomGrupo.Size = New System.Drawing.Size(467, 20)
        Me.txDenomGrupo.TabIndex = 11
        Me.txDenomGrupo.TabStop = False
        Me.txDenomGrupo.Text = " "
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.mskCompet)
        Me.Frame6.Controls.Add(Me.Label11)
        Me.Frame6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(12, 92)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Size = New System.Drawing.Size(161, 53)
        Me.Frame6.TabIndex = 6
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Competência"
        '
        'mskCompet
        '
        Me.mskCompet.AllowPromptAsInput = False
        Me.mskCompet.AutoTab = True
        Me.mskCompet.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.mskCompet.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskCompet.HidePromptOnLeave = True
        Me.mskCompet.Location = New System.Drawing.Point(84, 20)
        Me.mskCompet.Name = "mskCompet"
        Me.mskCompet.ResetOnPrompt = False
        Me.mskCompet.ResetOnSpace = False
        Me.mskCompet.Size = New System.Drawing.Size(67, 20)
        Me.mskCompet.TabIndex = 0
        Me.mskCompet.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(12, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(69, 13)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "Competência"
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.Picture1.Controls.Add(Me.Label8)
        Me.Picture1.Controls.Add(Me.Label3)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(692, 49)
        Me.Picture1.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(12, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(98, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Banco de Horas"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(36, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(199, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Relatório da posição do banco de horas."
        '
        'picOk
        '
        Me.picOk.Appearance = VBLibrary.VB6AppearanceConstants.Flat
        Me.picOk.BackColor = System.Drawing.SystemColors.Window
        Me.picOk.BackgroundImage = CType(resources.GetObject("picOk.BackgroundImage"), System.Drawing.Image)
        Me.picOk.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.picOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picOk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.picOk.Location = New System.Drawing.Point(352, 236)
        Me.picOk.Name = "picOk"
        Me.picOk.Size = New System.Drawing.Size(32, 17)
        Me.picOk.TabIndex = 1
        Me.picOk.Visible = False
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(692, 39)
        Me.CRTBAR1.TabIndex = 5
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
        Me.grCot.GridLineWidth = 0
        Me.grCot.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grCot.Location = New System.Drawing.Point(12, 256)
        Me.grCot.Name = "grCot"
        Me.grCot.Redraw = False
        Me.grCot.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
        Me.grCot.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grCot.Size = New System.Drawing.Size(674, 180)
        Me.grCot.TabIndex = 8
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(312, 236)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 29
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(9, 239)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(95, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Seleção de Folhas"
        '
        'F77RelBancoHoras
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(692, 532)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.CRMATR1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame7)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame6)
        Me.Controls.Add(Me.picOk)
        Me.Controls.Add(Me.grCot)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.Label9)
        Me.HelpContextID = 60400000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, -3)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "F77RelBancoHoras"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Relatórios"
        Me.Frame4.ResumeLayout(False)
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame7.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.picOk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Frame4 As VBLibrary.VB6Frame
    Public WithEvents OpEspelhoPto As VBLibrary.VB6OptionButton
    Public WithEvents OpBancoHoras As VBLibrary.VB6OptionButton
	Public WithEvents CRMATR1 As CRSelMat80.CRMATR
	Public WithEvents Frame1 As VBLibrary.VB6Frame
	Public WithEvents optQbr_000 As VBLibrary.VB6OptionButton
	Public WithEvents optQbr_001 As VBLibrary.VB6OptionButton
	Public WithEvents optQbr_003 As VBLibrary.VB6OptionButton
	Public WithEvents optQbr_002 As VBLibrary.VB6OptionButton
	Public WithEvents Frame3 As VBLibrary.VB6Frame
    Public WithEvents chkPaginaNovaLotacao As VBLibrary.VB6CheckBox
    Public WithEvents chkAgrupaLotacao As VBLibrary.VB6CheckBox
    Public WithEvents chkSubDivisao As VBLibrary.VB6CheckBox
	Public WithEvents txSubDvLot As VBLibrary.VB6TextBox
	Public WithEvents cmdPLst_001 As VBLibrary.VB6CommandButton
	Public WithEvents Frame7 As VBLibrary.VB6Frame
	Public WithEvents optAbrangencia_001 As VBLibrary.VB6OptionButton
	Public WithEvents optAbrangencia_000 As VBLibrary.VB6OptionButton
	Public WithEvents Frame2 As VBLibrary.VB6Frame
	Public WithEvents cmdPLst_000 As VBLibrary.VB6CommandButton
	Public WithEvents txDenomGrupo As VBLibrary.VB6TextBox
	Public WithEvents Frame6 As VBLibrary.VB6Frame
	Public WithEvents mskCompet As VBLibrary.VB6MaskEdBox
	Public WithEvents Label11 As VBLibrary.VB6Label
	Public WithEvents Picture1 As VBLibrary.VB6PictureBox
	Public WithEvents Label8 As VBLibrary.VB6Label
	Public WithEvents Label3 As VBLibrary.VB6Label
	Public WithEvents picOk As VBLibrary.VB6PictureBox
	Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
	Public WithEvents grCot As VBLibrary.VB6MSFlexGrid
	Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents Label9 As VBLibrary.VB6Label
#End Region
End Class
