<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77CadOcorrenciasNew
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponents()
		AddHandler CRTBAR1.Clicado, AddressOf CRTBAR1_Clicado
	End Sub
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		cmdPList = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPList_002, cmdPList_001, cmdPList_000})
		optGeracao = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optGeracao_000, optGeracao_001})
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
    Public cmdPList As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public optGeracao As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    Public WithEvents picTitulo As VBLibrary.VB6PictureBox
	Public WithEvents lblSubtitulo As VBLibrary.VB6Label
	Public WithEvents lblTitulo As VBLibrary.VB6Label
	Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
	Public WithEvents Label3 As VBLibrary.VB6Label
    Friend WithEvents grGrid1 As System.Windows.Forms.DataGridView
	Public WithEvents lblTipo As VBLibrary.VB6Label
	Public WithEvents Label4 As VBLibrary.VB6Label
	Public WithEvents Label1 As VBLibrary.VB6Label
	Public WithEvents lblDuracao As VBLibrary.VB6Label
	Public WithEvents lblRubrica As VBLibrary.VB6Label
	Public WithEvents Label2 As VBLibrary.VB6Label
	Public WithEvents Label5 As VBLibrary.VB6Label
	Public WithEvents Label6 As VBLibrary.VB6Label
	Public WithEvents lblNome As VBLibrary.VB6Label
	Public WithEvents Label8 As VBLibrary.VB6Label
	Public WithEvents lblSindicato As VBLibrary.VB6Label
	Public WithEvents lblTpPessoa As VBLibrary.VB6Label
	Public WithEvents PL1 As CRPLst80.PL
	Public WithEvents frGeracao As VBLibrary.VB6Frame
	Public WithEvents optGeracao_000 As VBLibrary.VB6OptionButton
	Public WithEvents optGeracao_001 As VBLibrary.VB6OptionButton
	Public WithEvents chkCausaExcecao As VBLibrary.VB6CheckBox
	Public WithEvents txDuracao As VBLibrary.VB6TextBox
    Public WithEvents cmdPList_000 As VBLibrary.VB6CommandButton
    Public WithEvents txCodRubrica As VBLibrary.VB6TextBox
    Public WithEvents txCodOcorr As VBLibrary.VB6TextBox
    Public WithEvents txDescrOcorr As VBLibrary.VB6TextBox
    Public WithEvents cmdPList_001 As VBLibrary.VB6CommandButton
    Public WithEvents cmdPList_002 As VBLibrary.VB6CommandButton
    Public WithEvents txSindicato As VBLibrary.VB6TextBox
    Public WithEvents txTpPessoa As VBLibrary.VB6TextBox
    Public WithEvents chkOcorPortal As VBLibrary.VB6CheckBox
    Public WithEvents chkDesabilitada As VBLibrary.VB6CheckBox
    Public WithEvents frEdicao As VBLibrary.VB6Frame
    Friend WithEvents CrMsgAviso1 As CRMsgAviso80.CRMsgAviso
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.picTitulo = New VBLibrary.VB6PictureBox
        Me.lblTitulo = New VBLibrary.VB6Label
        Me.lblSubtitulo = New VBLibrary.VB6Label
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.Label3 = New VBLibrary.VB6Label
        Me.grGrid1 = New System.Windows.Forms.DataGridView
        Me.lblTipo = New VBLibrary.VB6Label
        Me.Label4 = New VBLibrary.VB6Label
        Me.Label1 = New VBLibrary.VB6Label
        Me.lblDuracao = New VBLibrary.VB6Label
        Me.lblRubrica = New VBLibrary.VB6Label
        Me.Label2 = New VBLibrary.VB6Label
        Me.Label5 = New VBLibrary.VB6Label
        Me.Label6 = New VBLibrary.VB6Label
        Me.lblNome = New VBLibrary.VB6Label
        Me.Label8 = New VBLibrary.VB6Label
        Me.lblSindicato = New VBLibrary.VB6Label
        Me.lblTpPessoa = New VBLibrary.VB6Label
        Me.PL1 = New CRPLst80.PL
        Me.frGeracao = New VBLibrary.VB6Frame
        Me.optGeracao_000 = New VBLibrary.VB6OptionButton
        Me.optGeracao_001 = New VBLibrary.VB6OptionButton
        Me.chkCausaExcecao = New VBLibrary.VB6CheckBox
        Me.txDuracao = New VBLibrary.VB6TextBox
        Me.cmdPList_000 = New VBLibrary.VB6CommandButton
        Me.txCodRubrica = New VBLibrary.VB6TextBox
        Me.txCodOcorr = New VBLibrary.VB6TextBox
        Me.txDescrOcorr = New VBLibrary.VB6TextBox
        Me.cmdPList_001 = New VBLibrary.VB6CommandButton
        Me.cmdPList_002 = New VBLibrary.VB6CommandButton
        Me.txSindicato = New VBLibrary.VB6TextBox
        Me.txTpPessoa = New VBLibrary.VB6TextBox
        Me.chkOcorPortal = New VBLibrary.VB6CheckBox
        Me.chkDesabilitada = New VBLibrary.VB6CheckBox
        Me.frEdicao = New VBLibrary.VB6Frame
        Me.CrMsgAviso1 = New CRMsgAviso80.CRMsgAviso(Me.components)
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picTitulo.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frGeracao.SuspendLayout()
        Me.frEdicao.SuspendLayout()
        Me.SuspendLayout()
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
        Me.picTitulo.Size = New System.Drawing.Size(796, 49)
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
        Me.lblTitulo.Size = New System.Drawing.Size(75, 13)
        Me.lblTitulo.TabIndex = 2
        Me.lblTitulo.Text = "Ocorrências"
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
        Me.lblSubtitulo.Size = New System.Drawing.Size(299, 13)
        Me.lblSubtitulo.TabIndex = 3
        Me.lblSubtitulo.Text = "Ocorrências-padrão do processador das marcações do ponto."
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
        Me.CRTBAR1.Size = New System.Drawing.Size(796, 39)
        Me.CRTBAR1.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(6, 94)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Ocorrências-Padrão"
        '
        'grGrid1
        '
        Me.grGrid1.AllowUserToAddRows = False
        Me.grGrid1.AllowUserToDeleteRows = False
        Me.grGrid1.AllowUserToResizeRows = False
        Me.grGrid1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.ControlDark
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grGrid1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.grGrid1.ColumnHeadersHeight = 19
        Me.grGrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grGrid1.DefaultCellStyle = DataGridViewCellStyle14
        Me.grGrid1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grGrid1.EnableHeadersVisualStyles = False
        Me.grGrid1.Location = New System.Drawing.Point(8, 110)
        Me.grGrid1.MultiSelect = False
        Me.grGrid1.Name = "grGrid1"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.ControlDark
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grGrid1.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.grGrid1.RowHeadersVisible = False
        Me.grGrid1.RowHeadersWidth = 66
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.Black
        Me.grGrid1.RowsDefaultCellStyle = DataGridViewCellStyle16
        Me.grGrid1.RowTemplate.Height = 19
        Me.grGrid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grGrid1.ShowEditingIcon = False
        Me.grGrid1.Size = New System.Drawing.Size(765, 237)
        Me.grGrid1.TabIndex = 34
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
        Me.lblTipo.TabIndex = 16
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(80, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 13)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Tipo"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "(NN,NN)"
        '
        'lblDuracao
        '
        Me.lblDuracao.AutoSize = True
        Me.lblDuracao.BackColor = System.Drawing.SystemColors.Control
        Me.lblDuracao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDuracao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDuracao.Location = New System.Drawing.Point(60, 62)
        Me.lblDuracao.Name = "lblDuracao"
        Me.lblDuracao.Size = New System.Drawing.Size(48, 13)
        Me.lblDuracao.TabIndex = 19
        Me.lblDuracao.Text = "Duração"
        Me.lblDuracao.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRubrica
        '
        Me.lblRubrica.BackColor = System.Drawing.SystemColors.Control
        Me.lblRubrica.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRubrica.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblRubrica.Location = New System.Drawing.Point(202, 118)
        Me.lblRubrica.Name = "lblRubrica"
        Me.lblRubrica.Size = New System.Drawing.Size(341, 13)
        Me.lblRubrica.TabIndex = 20
        Me.lblRubrica.Text = "rubrica"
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
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Rubrica Associada"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "Código"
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
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Descrição da ocorrência"
        '
        'lblNome
        '
        Me.lblNome.AutoSize = True
        Me.lblNome.BackColor = System.Drawing.SystemColors.Control
        Me.lblNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNome.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNome.Location = New System.Drawing.Point(57, 144)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.Size = New System.Drawing.Size(51, 13)
        Me.lblNome.TabIndex = 26
        Me.lblNome.Text = "Sindicato"
        Me.lblNome.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(42, 171)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 13)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "Tipo Pessoa"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSindicato
        '
        Me.lblSindicato.BackColor = System.Drawing.SystemColors.Control
        Me.lblSindicato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSindicato.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblSindicato.Location = New System.Drawing.Point(201, 145)
        Me.lblSindicato.Name = "lblSindicato"
        Me.lblSindicato.Size = New System.Drawing.Size(341, 13)
        Me.lblSindicato.TabIndex = 30
        Me.lblSindicato.Text = "Sindicato"
        '
        'lblTpPessoa
        '
        Me.lblTpPessoa.BackColor = System.Drawing.SystemColors.Control
        Me.lblTpPessoa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTpPessoa.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblTpPessoa.Location = New System.Drawing.Point(201, 171)
        Me.lblTpPessoa.Name = "lblTpPessoa"
        Me.lblTpPessoa.Size = New System.Drawing.Size(341, 13)
        Me.lblTpPessoa.TabIndex = 31
        Me.lblTpPessoa.Text = "Tp Pessoa"
        '
        'PL1
        '
        Me.PL1.AutoRedraw = True
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(492, 8)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 34
        '
        'frGeracao
        '
        Me.frGeracao.BackColor = System.Drawing.SystemColors.Control
        Me.frGeracao.Controls.Add(Me.optGeracao_000)
        Me.frGeracao.Controls.Add(Me.optGeracao_001)
        Me.frGeracao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frGeracao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frGeracao.Location = New System.Drawing.Point(568, 16)
        Me.frGeracao.Name = "frGeracao"
        Me.frGeracao.Size = New System.Drawing.Size(181, 45)
        Me.frGeracao.TabIndex = 7
        Me.frGeracao.TabStop = False
        Me.frGeracao.Text = "Geração"
        '
        'optGeracao_000
        '
        Me.optGeracao_000.BackColor = System.Drawing.SystemColors.Control
        Me.optGeracao_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optGeracao_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optGeracao_000.Location = New System.Drawing.Point(12, 20)
        Me.optGeracao_000.Name = "optGeracao_000"
        Me.optGeracao_000.Size = New System.Drawing.Size(76, 17)
        Me.optGeracao_000.TabIndex = 9
        Me.optGeracao_000.TabStop = True
        Me.optGeracao_000.Text = "Habilitado"
        Me.optGeracao_000.UseVisualStyleBackColor = False
        '
        'optGeracao_001
        '
        Me.optGeracao_001.BackColor = System.Drawing.SystemColors.Control
        Me.optGeracao_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optGeracao_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optGeracao_001.Location = New System.Drawing.Point(92, 20)
        Me.optGeracao_001.Name = "optGeracao_001"
        Me.optGeracao_001.Size = New System.Drawing.Size(87, 17)
        Me.optGeracao_001.TabIndex = 8
        Me.optGeracao_001.TabStop = True
        Me.optGeracao_001.Text = "Desabilitado"
        Me.optGeracao_001.UseVisualStyleBackColor = False
        '
        'chkCausaExcecao
        '
        Me.chkCausaExcecao.BackColor = System.Drawing.SystemColors.Control
        Me.chkCausaExcecao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCausaExcecao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCausaExcecao.Location = New System.Drawing.Point(568, 76)
        Me.chkCausaExcecao.Name = "chkCausaExcecao"
        Me.chkCausaExcecao.Size = New System.Drawing.Size(160, 18)
        Me.chkCausaExcecao.TabIndex = 10
        Me.chkCausaExcecao.Text = "Causa alerta de exceção"
        Me.chkCausaExcecao.UseVisualStyleBackColor = False
        '
        'txDuracao
        '
        Me.txDuracao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDuracao.Location = New System.Drawing.Point(112, 59)
        Me.txDuracao.MaxLength = 5
        Me.txDuracao.Multiline = True
        Me.txDuracao.Name = "txDuracao"
        Me.txDuracao.Size = New System.Drawing.Size(45, 19)
        Me.txDuracao.TabIndex = 11
        Me.txDuracao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdPList_000
        '
        Me.cmdPList_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPList_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPList_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPList_000.Location = New System.Drawing.Point(175, 113)
        Me.cmdPList_000.Name = "cmdPList_000"
        Me.cmdPList_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPList_000.TabIndex = 12
        Me.cmdPList_000.Text = "..."
        Me.cmdPList_000.UseVisualStyleBackColor = False
        '
        'txCodRubrica
        '
        Me.txCodRubrica.Enabled = False
        Me.txCodRubrica.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodRubrica.Location = New System.Drawing.Point(112, 114)
        Me.txCodRubrica.MaxLength = 5
        Me.txCodRubrica.Name = "txCodRubrica"
        Me.txCodRubrica.Size = New System.Drawing.Size(59, 20)
        Me.txCodRubrica.TabIndex = 13
        Me.txCodRubrica.TabStop = False
        '
        'txCodOcorr
        '
        Me.txCodOcorr.Enabled = False
        Me.txCodOcorr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodOcorr.Location = New System.Drawing.Point(48, 32)
        Me.txCodOcorr.Name = "txCodOcorr"
        Me.txCodOcorr.Size = New System.Drawing.Size(57, 20)
        Me.txCodOcorr.TabIndex = 14
        '
        'txDescrOcorr
        '
        Me.txDescrOcorr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDescrOcorr.Location = New System.Drawing.Point(112, 32)
        Me.txDescrOcorr.MaxLength = 40
        Me.txDescrOcorr.Name = "txDescrOcorr"
        Me.txDescrOcorr.Size = New System.Drawing.Size(441, 20)
        Me.txDescrOcorr.TabIndex = 15
        '
        'cmdPList_001
        '
        Me.cmdPList_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPList_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPList_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPList_001.Location = New System.Drawing.Point(175, 140)
        Me.cmdPList_001.Name = "cmdPList_001"
        Me.cmdPList_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPList_001.TabIndex = 24
        Me.cmdPList_001.Text = "..."
        Me.cmdPList_001.UseVisualStyleBackColor = False
        '
        'cmdPList_002
        '
        Me.cmdPList_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPList_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPList_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPList_002.Location = New System.Drawing.Point(175, 167)
        Me.cmdPList_002.Name = "cmdPList_002"
        Me.cmdPList_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPList_002.TabIndex = 25
        Me.cmdPList_002.Text = "..."
        Me.cmdPList_002.UseVisualStyleBackColor = False
        '
        'txSindicato
        '
        Me.txSindicato.Enabled = False
        Me.txSindicato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txSindicato.Location = New System.Drawing.Point(112, 141)
        Me.txSindicato.Name = "txSindicato"
        Me.txSindicato.Size = New System.Drawing.Size(59, 20)
        Me.txSindicato.TabIndex = 28
        '
        'txTpPessoa
        '
        Me.txTpPessoa.Enabled = False
        Me.txTpPessoa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txTpPessoa.Location = New System.Drawing.Point(112, 168)
        Me.txTpPessoa.Name = "txTpPessoa"
        Me.txTpPessoa.Size = New System.Drawing.Size(59, 20)
        Me.txTpPessoa.TabIndex = 29
        '
        'chkOcorPortal
        '
        Me.chkOcorPortal.BackColor = System.Drawing.SystemColors.Control
        Me.chkOcorPortal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOcorPortal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOcorPortal.Location = New System.Drawing.Point(568, 101)
        Me.chkOcorPortal.Name = "chkOcorPortal"
        Me.chkOcorPortal.Size = New System.Drawing.Size(182, 17)
        Me.chkOcorPortal.TabIndex = 32
        Me.chkOcorPortal.Text = "Visualiza Ocorrência no Portal"
        Me.chkOcorPortal.UseVisualStyleBackColor = False
        '
        'chkDesabilitada
        '
        Me.chkDesabilitada.BackColor = System.Drawing.SystemColors.Control
        Me.chkDesabilitada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDesabilitada.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDesabilitada.Location = New System.Drawing.Point(568, 128)
        Me.chkDesabilitada.Name = "chkDesabilitada"
        Me.chkDesabilitada.Size = New System.Drawing.Size(97, 17)
        Me.chkDesabilitada.TabIndex = 33
        Me.chkDesabilitada.Text = "Desabilitada"
        Me.chkDesabilitada.UseVisualStyleBackColor = False
        '
        'frEdicao
        '
        Me.frEdicao.BackColor = System.Drawing.SystemColors.Control
        Me.frEdicao.Controls.Add(Me.chkDesabilitada)
        Me.frEdicao.Controls.Add(Me.chkOcorPortal)
        Me.frEdicao.Controls.Add(Me.txTpPessoa)
        Me.frEdicao.Controls.Add(Me.txSindicato)
        Me.frEdicao.Controls.Add(Me.cmdPList_002)
        Me.frEdicao.Controls.Add(Me.cmdPList_001)
        Me.frEdicao.Controls.Add(Me.txDescrOcorr)
        Me.frEdicao.Controls.Add(Me.txCodOcorr)
        Me.frEdicao.Controls.Add(Me.txCodRubrica)
        Me.frEdicao.Controls.Add(Me.cmdPList_000)
        Me.frEdicao.Controls.Add(Me.txDuracao)
        Me.frEdicao.Controls.Add(Me.chkCausaExcecao)
        Me.frEdicao.Controls.Add(Me.frGeracao)
        Me.frEdicao.Controls.Add(Me.PL1)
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
        Me.frEdicao.Location = New System.Drawing.Point(8, 352)
        Me.frEdicao.Name = "frEdicao"
        Me.frEdicao.Size = New System.Drawing.Size(765, 205)
        Me.frEdicao.TabIndex = 6
        Me.frEdicao.TabStop = False
        Me.frEdicao.Text = "<...>"
        '
        'CrMsgAviso1
        '
        Me.CrMsgAviso1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CrMsgAviso1.Location = New System.Drawing.Point(775, 469)
        Me.CrMsgAviso1.Name = "CrMsgAviso1"
        Me.CrMsgAviso1.Size = New System.Drawing.Size(20, 20)
        Me.CrMsgAviso1.TabIndex = 35
        '
        'f77CadOcorrenciasNew
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(796, 566)
        Me.Controls.Add(Me.CrMsgAviso1)
        Me.Controls.Add(Me.grGrid1)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.picTitulo)
        Me.Controls.Add(Me.frEdicao)
        Me.Controls.Add(Me.Label3)
        Me.HelpContextID = 200108000
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77CadOcorrenciasNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastros"
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picTitulo.ResumeLayout(False)
        Me.picTitulo.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frGeracao.ResumeLayout(False)
        Me.frEdicao.ResumeLayout(False)
        Me.frEdicao.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
