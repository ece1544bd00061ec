<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F77ValorizaHoras
    Inherits VBLibrary.VB6Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponents()
	End Sub
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		Me.ObjectIsInitializing = True
		InitializeComponent()
		cmdPlist = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPlist_002, cmdPlist_001, cmdPlist_000})
		cmdlimpa = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdlimpa_002, cmdlimpa_001, cmdlimpa_000})
		OpNatureza = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {OpNatureza_001, OpNatureza_000})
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
    Public cmdPlist As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public cmdlimpa As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public OpNatureza As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public WithEvents PL1 As CRPLst80.PL
	Public WithEvents Frame4 As VBLibrary.VB6Frame
	Public WithEvents txCompensacao As VBLibrary.VB6TextBox
	Public WithEvents cmdPlist_002 As VBLibrary.VB6CommandButton
	Public WithEvents cmdlimpa_002 As VBLibrary.VB6CommandButton
	Public WithEvents cmdlimpa_001 As VBLibrary.VB6CommandButton
	Public WithEvents cmdlimpa_000 As VBLibrary.VB6CommandButton
	Public WithEvents cmdPlist_001 As VBLibrary.VB6CommandButton
	Public WithEvents cmdPlist_000 As VBLibrary.VB6CommandButton
	Public WithEvents txDesc As VBLibrary.VB6TextBox
	Public WithEvents txPag As VBLibrary.VB6TextBox
	Public WithEvents Label11 As VBLibrary.VB6Label
	Public WithEvents Label10 As VBLibrary.VB6Label
	Public WithEvents Label7 As VBLibrary.VB6Label
	Public WithEvents Frame1 As VBLibrary.VB6Frame
	Public WithEvents txPercentual As VBLibrary.VB6TextBox
	Public WithEvents Label9 As VBLibrary.VB6Label
	Public WithEvents Frame3 As VBLibrary.VB6Frame
	Public WithEvents OpNatureza_001 As VBLibrary.VB6OptionButton
	Public WithEvents OpNatureza_000 As VBLibrary.VB6OptionButton
	Public WithEvents Frame2 As VBLibrary.VB6Frame
	Public WithEvents cbSindicato As VBLibrary.VB6ComboBox
	Public WithEvents picOk As VBLibrary.VB6PictureBox
	Public WithEvents frEdicao As VBLibrary.VB6Frame
	Public WithEvents txTpPessoa As VBLibrary.VB6TextBox
	Public WithEvents txSindicato As VBLibrary.VB6TextBox
	Public WithEvents txDescrOcorr As VBLibrary.VB6TextBox
	Public WithEvents txCodOcorr As VBLibrary.VB6TextBox
	Public WithEvents txCodRubrica As VBLibrary.VB6TextBox
	Public WithEvents txDuracao As VBLibrary.VB6TextBox
	Public WithEvents lblTpPessoa As VBLibrary.VB6Label
	Public WithEvents lblSindicato As VBLibrary.VB6Label
	Public WithEvents Label8 As VBLibrary.VB6Label
	Public WithEvents lblNome As VBLibrary.VB6Label
	Public WithEvents Label6 As VBLibrary.VB6Label
	Public WithEvents Label5 As VBLibrary.VB6Label
	Public WithEvents Label2 As VBLibrary.VB6Label
	Public WithEvents lblRubrica As VBLibrary.VB6Label
	Public WithEvents lblDuracao As VBLibrary.VB6Label
	Public WithEvents Label1 As VBLibrary.VB6Label
	Public WithEvents Label4 As VBLibrary.VB6Label
	Public WithEvents lblTipo As VBLibrary.VB6Label
	Public WithEvents picTitulo As VBLibrary.VB6PictureBox
	Public WithEvents lblSubtitulo As VBLibrary.VB6Label
	Public WithEvents lblTitulo As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents grGrid As VBLibrary.VB6MSFlexGrid
	Public WithEvents Label3 As VBLibrary.VB6Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F77ValorizaHoras))
        Me.PL1 = New CRPLst80.PL
        Me.Frame4 = New VBLibrary.VB6Frame
        Me.txCompensacao = New VBLibrary.VB6TextBox
        Me.cmdPlist_002 = New VBLibrary.VB6CommandButton
        Me.cmdlimpa_002 = New VBLibrary.VB6CommandButton
        Me.cmdlimpa_001 = New VBLibrary.VB6CommandButton
        Me.cmdlimpa_000 = New VBLibrary.VB6CommandButton
        Me.cmdPlist_001 = New VBLibrary.VB6CommandButton
        Me.cmdPlist_000 = New VBLibrary.VB6CommandButton
        Me.txDesc = New VBLibrary.VB6TextBox
        Me.txPag = New VBLibrary.VB6TextBox
        Me.Label11 = New VBLibrary.VB6Label
        Me.Label10 = New VBLibrary.VB6Label
        Me.Label7 = New VBLibrary.VB6Label
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.txPercentual = New VBLibrary.VB6TextBox
        Me.Label9 = New VBLibrary.VB6Label
        Me.Frame3 = New VBLibrary.VB6Frame
        Me.OpNatureza_001 = New VBLibrary.VB6OptionButton
        Me.OpNatureza_000 = New VBLibrary.VB6OptionButton
        Me.Frame2 = New VBLibrary.VB6Frame
        Me.cbSindicato = New VBLibrary.VB6ComboBox
        Me.picOk = New VBLibrary.VB6PictureBox
        Me.frEdicao = New VBLibrary.VB6Frame
        Me.txTpPessoa = New VBLibrary.VB6TextBox
        Me.txSindicato = New VBLibrary.VB6TextBox
        Me.txDescrOcorr = New VBLibrary.VB6TextBox
        Me.txCodOcorr = New VBLibrary.VB6TextBox
        Me.txCodRubrica = New VBLibrary.VB6TextBox
        Me.txDuracao = New VBLibrary.VB6TextBox
        Me.lblTpPessoa = New VBLibrary.VB6Label
        Me.lblSindicato = New VBLibrary.VB6Label
        Me.Label8 = New VBLibrary.VB6Label
        Me.lblNome = New VBLibrary.VB6Label
        Me.Label6 = New VBLibrary.VB6Label
        Me.Label5 = New VBLibrary.VB6Label
        Me.Label2 = New VBLibrary.VB6Label
        Me.lblRubrica = New VBLibrary.VB6Label
        Me.lblDuracao = New VBLibrary.VB6Label
        Me.Label1 = New VBLibrary.VB6Label
        Me.Label4 = New VBLibrary.VB6Label
        Me.lblTipo = New VBLibrary.VB6Label
        Me.picTitulo = New VBLibrary.VB6PictureBox
        Me.lblTitulo = New VBLibrary.VB6Label
        Me.lblSubtitulo = New VBLibrary.VB6Label
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.grGrid = New VBLibrary.VB6MSFlexGrid
        Me.Label3 = New VBLibrary.VB6Label
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame4.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.picOk, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frEdicao.SuspendLayout()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picTitulo.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(432, 552)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 0
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.txCompensacao)
        Me.Frame4.Controls.Add(Me.cmdPlist_002)
        Me.Frame4.Controls.Add(Me.cmdlimpa_002)
        Me.Frame4.Controls.Add(Me.cmdlimpa_001)
        Me.Frame4.Controls.Add(Me.cmdlimpa_000)
        Me.Frame4.Controls.Add(Me.cmdPlist_001)
        Me.Frame4.Controls.Add(Me.cmdPlist_000)
        Me.Frame4.Controls.Add(Me.txDesc)
        Me.Frame4.Controls.Add(Me.txPag)
        Me.Frame4.Controls.Add(Me.Label11)
        Me.Frame4.Controls.Add(Me.Label10)
        Me.Frame4.Controls.Add(Me.Label7)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(472, 368)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(221, 201)
        Me.Frame4.TabIndex = 34
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Rubricas associadas"
        '
        'txCompensacao
        '
        Me.txCompensacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCompensacao.Location = New System.Drawing.Point(16, 160)
        Me.txCompensacao.Name = "txCompensacao"
        Me.txCompensacao.ReadOnly = True
        Me.txCompensacao.Size = New System.Drawing.Size(185, 20)
        Me.txCompensacao.TabIndex = 46
        '
        'cmdPlist_002
        '
        Me.cmdPlist_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_002.Location = New System.Drawing.Point(182, 135)
        Me.cmdPlist_002.Name = "cmdPlist_002"
        Me.cmdPlist_002.Picture = CType(resources.GetObject("cmdPlist_002.Picture"), System.Drawing.Image)
        Me.cmdPlist_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_002.TabIndex = 44
        Me.cmdPlist_002.Text = "..."
        Me.cmdPlist_002.UseVisualStyleBackColor = False
        '
        'cmdlimpa_002
        '
        Me.cmdlimpa_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdlimpa_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdlimpa_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdlimpa_002.Location = New System.Drawing.Point(152, 135)
        Me.cmdlimpa_002.Name = "cmdlimpa_002"
        Me.cmdlimpa_002.Picture = CType(resources.GetObject("cmdlimpa_002.Picture"), System.Drawing.Image)
        Me.cmdlimpa_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdlimpa_002.TabIndex = 43
        Me.cmdlimpa_002.Text = "X"
        Me.ToolTip1.SetToolTip(Me.cmdlimpa_002, "Limpa")
        Me.cmdlimpa_002.UseVisualStyleBackColor = False
        '
        'cmdlimpa_001
        '
        Me.cmdlimpa_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdlimpa_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdlimpa_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdlimpa_001.Location = New System.Drawing.Point(152, 79)
        Me.cmdlimpa_001.Name = "cmdlimpa_001"
        Me.cmdlimpa_001.Picture = CType(resources.GetObject("cmdlimpa_001.Picture"), System.Drawing.Image)
        Me.cmdlimpa_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdlimpa_001.TabIndex = 42
        Me.cmdlimpa_001.Text = "X"
        Me.ToolTip1.SetToolTip(Me.cmdlimpa_001, "Limpa")
        Me.cmdlimpa_001.UseVisualStyleBackColor = False
        '
        'cmdlimpa_000
        '
        Me.cmdlimpa_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdlimpa_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdlimpa_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdlimpa_000.Location = New System.Drawing.Point(152, 23)
        Me.cmdlimpa_000.Name = "cmdlimpa_000"
        Me.cmdlimpa_000.Picture = CType(resources.GetObject("cmdlimpa_000.Picture"), System.Drawing.Image)
        Me.cmdlimpa_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdlimpa_000.TabIndex = 41
        Me.cmdlimpa_000.Text = "X"
        Me.ToolTip1.SetToolTip(Me.cmdlimpa_000, "Limpa")
        Me.cmdlimpa_000.UseVisualStyleBackColor = False
        '
        'cmdPlist_001
        '
        Me.cmdPlist_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_001.Location = New System.Drawing.Point(182, 79)
        Me.cmdPlist_001.Name = "cmdPlist_001"
        Me.cmdPlist_001.Picture = CType(resources.GetObject("cmdPlist_001.Picture"), System.Drawing.Image)
        Me.cmdPlist_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_001.TabIndex = 40
        Me.cmdPlist_001.Text = "..."
        Me.cmdPlist_001.UseVisualStyleBackColor = False
        '
        'cmdPlist_000
        '
        Me.cmdPlist_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_000.Location = New System.Drawing.Point(182, 23)
        Me.cmdPlist_000.Name = "cmdPlist_000"
        Me.cmdPlist_000.Picture = CType(resources.GetObject("cmdPlist_000.Picture"), System.Drawing.Image)
        Me.cmdPlist_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_000.TabIndex = 39
        Me.cmdPlist_000.Text = "..."
        Me.cmdPlist_000.UseVisualStyleBackColor = False
        '
        'txDesc
        '
        Me.txDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDesc.Location = New System.Drawing.Point(16, 104)
        Me.txDesc.Name = "txDesc"
        Me.txDesc.ReadOnly = True
        Me.txDesc.Size = New System.Drawing.Size(185, 20)
        Me.txDesc.TabIndex = 38
        '
        'txPag
        '
        Me.txPag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txPag.Location = New System.Drawing.Point(16, 48)
        Me.txPag.Name = "txPag"
        Me.txPag.ReadOnly = True
        Me.txPag.Size = New System.Drawing.Size(185, 20)
        Me.txPag.TabIndex = 37
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(13, 144)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(75, 13)
        Me.Label11.TabIndex = 45
        Me.Label11.Text = "Compensação"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(13, 88)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 13)
        Me.Label10.TabIndex = 36
        Me.Label10.Text = "Desconto"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(13, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 35
        Me.Label7.Text = "Pagamento"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txPercentual)
        Me.Frame1.Controls.Add(Me.Label9)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(368, 88)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(214, 65)
        Me.Frame1.TabIndex = 26
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Percentual"
        '
        'txPercentual
        '
        Me.txPercentual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txPercentual.Location = New System.Drawing.Point(152, 32)
        Me.txPercentual.MaxLength = 3
        Me.txPercentual.Name = "txPercentual"
        Me.txPercentual.Size = New System.Drawing.Size(41, 20)
        Me.txPercentual.TabIndex = 28
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(15, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(131, 29)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "Informe o percentual de reajuste das horas"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.OpNatureza_001)
        Me.Frame3.Controls.Add(Me.OpNatureza_000)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(593, 88)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(99, 65)
        Me.Frame3.TabIndex = 31
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Natureza"
        '
        'OpNatureza_001
        '
        Me.OpNatureza_001.BackColor = System.Drawing.SystemColors.Control
        Me.OpNatureza_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpNatureza_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpNatureza_001.Location = New System.Drawing.Point(16, 38)
        Me.OpNatureza_001.Name = "OpNatureza_001"
        Me.OpNatureza_001.Size = New System.Drawing.Size(57, 25)
        Me.OpNatureza_001.TabIndex = 33
        Me.OpNatureza_001.TabStop = True
        Me.OpNatureza_001.Text = "Débito"
        Me.OpNatureza_001.UseVisualStyleBackColor = False
        '
        'OpNatureza_000
        '
        Me.OpNatureza_000.BackColor = System.Drawing.SystemColors.Control
        Me.OpNatureza_000.Checked = True
        Me.OpNatureza_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpNatureza_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpNatureza_000.Location = New System.Drawing.Point(16, 14)
        Me.OpNatureza_000.Name = "OpNatureza_000"
        Me.OpNatureza_000.Size = New System.Drawing.Size(65, 25)
        Me.OpNatureza_000.TabIndex = 32
        Me.OpNatureza_000.TabStop = True
        Me.OpNatureza_000.Text = "Crédito"
        Me.OpNatureza_000.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.cbSindicato)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 88)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(345, 65)
        Me.Frame2.TabIndex = 29
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Sindicato"
        '
        'cbSindicato
        '
        Me.cbSindicato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSindicato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSindicato.Location = New System.Drawing.Point(8, 24)
        Me.cbSindicato.Name = "cbSindicato"
        Me.cbSindicato.Size = New System.Drawing.Size(321, 21)
        Me.cbSindicato.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbSindicato.TabIndex = 30
        '
        'picOk
        '
        Me.picOk.Appearance = VBLibrary.VB6AppearanceConstants.Flat
        Me.picOk.BackColor = System.Drawing.SystemColors.Window
        Me.picOk.BackgroundImage = CType(resources.GetObject("picOk.BackgroundImage"), System.Drawing.Image)
        Me.picOk.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.picOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picOk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.picOk.Location = New System.Drawing.Point(232, 160)
        Me.picOk.Name = "picOk"
        Me.picOk.Size = New System.Drawing.Size(57, 17)
        Me.picOk.TabIndex = 25
        Me.picOk.Visible = False
        '
        'frEdicao
        '
        Me.frEdicao.BackColor = System.Drawing.SystemColors.Control
        Me.frEdicao.Controls.Add(Me.txTpPessoa)
        Me.frEdicao.Controls.Add(Me.txSindicato)
        Me.frEdicao.Controls.Add(Me.txDescrOcorr)
        Me.frEdicao.Controls.Add(Me.txCodOcorr)
        Me.frEdicao.Controls.Add(Me.txCodRubrica)
        Me.frEdicao.Controls.Add(Me.txDuracao)
        Me.frEdicao.Controls.Add(Me.lblTpPessoa)
        Me.frEdicao.Controls.Add(Me.lblSindicato)
        Me.frEdicao.Controls.Add(Me.Label8)
        Me.frEdicao.Controls.Add(Me.lblNome)
        Me.frEdicao.Controls.Add(Me.Label6)
        Me.frEdicao.Controls.Add(Me.Label5)
        Me.frEdicao.Controls.Add(Me.Label2)
        Me.frEdicao.Controls.Add(Me.lblRubrica)
        Me.frEdicao.Controls.Add(Me.lblDuracao)
        Me.frEdicao.Controls.Add(Me.Label1)
        Me.frEdicao.Controls.Add(Me.Label4)
        Me.frEdicao.Controls.Add(Me.lblTipo)
        Me.frEdicao.Enabled = False
        Me.frEdicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frEdicao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEdicao.Location = New System.Drawing.Point(8, 368)
        Me.frEdicao.Name = "frEdicao"
        Me.frEdicao.Size = New System.Drawing.Size(457, 201)
        Me.frEdicao.TabIndex = 6
        Me.frEdicao.TabStop = False
        Me.frEdicao.Text = "<...>"
        '
        'txTpPessoa
        '
        Me.txTpPessoa.Enabled = False
        Me.txTpPessoa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txTpPessoa.Location = New System.Drawing.Point(112, 168)
        Me.txTpPessoa.Name = "txTpPessoa"
        Me.txTpPessoa.ReadOnly = True
        Me.txTpPessoa.Size = New System.Drawing.Size(59, 20)
        Me.txTpPessoa.TabIndex = 22
        '
        'txSindicato
        '
        Me.txSindicato.Enabled = False
        Me.txSindicato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txSindicato.Location = New System.Drawing.Point(112, 141)
        Me.txSindicato.Name = "txSindicato"
        Me.txSindicato.ReadOnly = True
        Me.txSindicato.Size = New System.Drawing.Size(59, 20)
        Me.txSindicato.TabIndex = 21
        '
        'txDescrOcorr
        '
        Me.txDescrOcorr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDescrOcorr.Location = New System.Drawing.Point(112, 32)
        Me.txDescrOcorr.MaxLength = 40
        Me.txDescrOcorr.Name = "txDescrOcorr"
        Me.txDescrOcorr.ReadOnly = True
        Me.txDescrOcorr.Size = New System.Drawing.Size(329, 20)
        Me.txDescrOcorr.TabIndex = 10
        '
        'txCodOcorr
        '
        Me.txCodOcorr.Enabled = False
        Me.txCodOcorr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodOcorr.Location = New System.Drawing.Point(48, 32)
        Me.txCodOcorr.Name = "txCodOcorr"
        Me.txCodOcorr.ReadOnly = True
        Me.txCodOcorr.Size = New System.Drawing.Size(57, 20)
        Me.txCodOcorr.TabIndex = 9
        '
        'txCodRubrica
        '
        Me.txCodRubrica.Enabled = False
        Me.txCodRubrica.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodRubrica.Location = New System.Drawing.Point(112, 114)
        Me.txCodRubrica.MaxLength = 5
        Me.txCodRubrica.Name = "txCodRubrica"
        Me.txCodRubrica.ReadOnly = True
        Me.txCodRubrica.Size = New System.Drawing.Size(59, 20)
        Me.txCodRubrica.TabIndex = 8
        Me.txCodRubrica.TabStop = False
        '
        'txDuracao
        '
        Me.txDuracao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDuracao.Location = New System.Drawing.Point(112, 59)
        Me.txDuracao.MaxLength = 5
        Me.txDuracao.Multiline = True
        Me.txDuracao.Name = "txDuracao"
        Me.txDuracao.ReadOnly = True
        Me.txDuracao.Size = New System.Drawing.Size(45, 19)
        Me.txDuracao.TabIndex = 7
        Me.txDuracao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTpPessoa
        '
        Me.lblTpPessoa.BackColor = System.Drawing.SystemColors.Control
        Me.lblTpPessoa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTpPessoa.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblTpPessoa.Location = New System.Drawing.Point(180, 172)
        Me.lblTpPessoa.Name = "lblTpPessoa"
        Me.lblTpPessoa.Size = New System.Drawing.Size(253, 14)
        Me.lblTpPessoa.TabIndex = 24
        Me.lblTpPessoa.Text = "Tp Pessoa"
        '
        'lblSindicato
        '
        Me.lblSindicato.BackColor = System.Drawing.SystemColors.Control
        Me.lblSindicato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSindicato.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblSindicato.Location = New System.Drawing.Point(180, 144)
        Me.lblSindicato.Name = "lblSindicato"
        Me.lblSindicato.Size = New System.Drawing.Size(253, 14)
        Me.lblSindicato.TabIndex = 23
        Me.lblSindicato.Text = "Sindicato"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(43, 171)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 13)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Tipo Pessoa"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNome
        '
        Me.lblNome.AutoSize = True
        Me.lblNome.BackColor = System.Drawing.SystemColors.Control
        Me.lblNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNome.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNome.Location = New System.Drawing.Point(58, 144)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.Size = New System.Drawing.Size(51, 13)
        Me.lblNome.TabIndex = 19
        Me.lblNome.Text = "Sindicato"
        Me.lblNome.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(109, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(123, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Descrição da ocorrência"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(45, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Código"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(12, 117)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Rubrica Associada"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRubrica
        '
        Me.lblRubrica.BackColor = System.Drawing.SystemColors.Control
        Me.lblRubrica.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRubrica.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblRubrica.Location = New System.Drawing.Point(180, 117)
        Me.lblRubrica.Name = "lblRubrica"
        Me.lblRubrica.Size = New System.Drawing.Size(253, 14)
        Me.lblRubrica.TabIndex = 15
        Me.lblRubrica.Text = "rubrica"
        '
        'lblDuracao
        '
        Me.lblDuracao.AutoSize = True
        Me.lblDuracao.BackColor = System.Drawing.SystemColors.Control
        Me.lblDuracao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDuracao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDuracao.Location = New System.Drawing.Point(61, 62)
        Me.lblDuracao.Name = "lblDuracao"
        Me.lblDuracao.Size = New System.Drawing.Size(48, 13)
        Me.lblDuracao.TabIndex = 14
        Me.lblDuracao.Text = "Duração"
        Me.lblDuracao.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(164, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "(NN,NN)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(81, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Tipo"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTipo
        '
        Me.lblTipo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTipo.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.lblTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblTipo.Location = New System.Drawing.Point(112, 86)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(81, 19)
        Me.lblTipo.TabIndex = 11
        '
        'picTitulo
        '
        Me.picTitulo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.picTitulo.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.picTitulo.Controls.Add(Me.lblTitulo)
        Me.picTitulo.Controls.Add(Me.lblSubtitulo)
        Me.picTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.picTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picTitulo.Location = New System.Drawing.Point(0, 0)
        Me.picTitulo.Name = "picTitulo"
        Me.picTitulo.Size = New System.Drawing.Size(700, 49)
        Me.picTitulo.TabIndex = 1
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitulo.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitulo.Location = New System.Drawing.Point(12, 8)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(98, 13)
        Me.lblTitulo.TabIndex = 2
        Me.lblTitulo.Text = "Banco de Horas"
        '
        'lblSubtitulo
        '
        Me.lblSubtitulo.AutoSize = True
        Me.lblSubtitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblSubtitulo.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblSubtitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubtitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSubtitulo.Location = New System.Drawing.Point(28, 28)
        Me.lblSubtitulo.Name = "lblSubtitulo"
        Me.lblSubtitulo.Size = New System.Drawing.Size(212, 13)
        Me.lblSubtitulo.TabIndex = 3
        Me.lblSubtitulo.Text = "Ocorrências vinculadas ao banco de Horas"
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(700, 39)
        Me.CRTBAR1.TabIndex = 0
        '
        'grGrid
        '
        Me.grGrid.AllowBigSelection = False
        Me.grGrid.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grGrid.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grGrid.BackColorBkg = System.Drawing.Color.Empty
        Me.grGrid.BackColorFixed = System.Drawing.Color.Empty
        Me.grGrid.BackColorSel = System.Drawing.Color.Empty
        Me.grGrid.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grGrid.FixedCols = 0
        Me.grGrid.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grGrid.ForeColorFixed = System.Drawing.Color.Empty
        Me.grGrid.ForeColorSel = System.Drawing.Color.Empty
        Me.grGrid.FormatString = Nothing
        Me.grGrid.GridColor = System.Drawing.Color.Empty
        Me.grGrid.GridColorFixed = System.Drawing.Color.Empty
        Me.grGrid.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grGrid.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grGrid.GridLineWidth = 0
        Me.grGrid.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grGrid.Location = New System.Drawing.Point(8, 176)
        Me.grGrid.MergeCells = VBLibrary.MSFlexGridLib.MergeCellsSettings.flexMergeRestrictColumns
        Me.grGrid.Name = "grGrid"
        Me.grGrid.Redraw = False
        Me.grGrid.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grGrid.Size = New System.Drawing.Size(685, 189)
        Me.grGrid.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(6, 159)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Ocorrências"
        '
        'F77ValorizaHoras
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(700, 577)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.picTitulo)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.picOk)
        Me.Controls.Add(Me.frEdicao)
        Me.Controls.Add(Me.grGrid)
        Me.Controls.Add(Me.Label3)
        Me.HelpContextID = 200108000
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "F77ValorizaHoras"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastros"
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        CType(Me.picOk, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frEdicao.ResumeLayout(False)
        Me.frEdicao.PerformLayout()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picTitulo.ResumeLayout(False)
        Me.picTitulo.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
