<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F77CadOcorrenciasEmail
#Region "Código gerado pelo Windows Form Designer "

    Inherits VBLibrary.VB6Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
    'O Windows Form Designer requer o seguinte procedimento
    'Pode ser modificado usando o Windows Form Designer.
    'Não o modifique usando o editor de códigos.
    Private components As System.ComponentModel.IContainer

    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents cbSindicato As VBLibrary.VB6ComboBox
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents txMinutosEmail As VBLibrary.VB6TextBox
    Public WithEvents Label9 As VBLibrary.VB6Label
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
    Public WithEvents Label3 As VBLibrary.VB6Label
    Friend WithEvents grGrid1 As System.Windows.Forms.DataGridView

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F77CadOcorrenciasEmail))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.cbSindicato = New VBLibrary.VB6ComboBox()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.txMinutosEmail = New VBLibrary.VB6TextBox()
        Me.Label9 = New VBLibrary.VB6Label()
        Me.picOk = New VBLibrary.VB6PictureBox()
        Me.frEdicao = New VBLibrary.VB6Frame()
        Me.txTpPessoa = New VBLibrary.VB6TextBox()
        Me.txSindicato = New VBLibrary.VB6TextBox()
        Me.txDescrOcorr = New VBLibrary.VB6TextBox()
        Me.txCodOcorr = New VBLibrary.VB6TextBox()
        Me.txCodRubrica = New VBLibrary.VB6TextBox()
        Me.txDuracao = New VBLibrary.VB6TextBox()
        Me.lblTpPessoa = New VBLibrary.VB6Label()
        Me.lblSindicato = New VBLibrary.VB6Label()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.lblNome = New VBLibrary.VB6Label()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.lblRubrica = New VBLibrary.VB6Label()
        Me.lblDuracao = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.lblTipo = New VBLibrary.VB6Label()
        Me.picTitulo = New VBLibrary.VB6PictureBox()
        Me.lblTitulo = New VBLibrary.VB6Label()
        Me.lblSubtitulo = New VBLibrary.VB6Label()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.grGrid1 = New System.Windows.Forms.DataGridView()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.picOk, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frEdicao.SuspendLayout()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picTitulo.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.cbSindicato)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 96)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(345, 57)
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
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txMinutosEmail)
        Me.Frame1.Controls.Add(Me.Label9)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(368, 96)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(326, 57)
        Me.Frame1.TabIndex = 26
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Valor"
        '
        'txMinutosEmail
        '
        Me.txMinutosEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txMinutosEmail.Location = New System.Drawing.Point(256, 24)
        Me.txMinutosEmail.MaxLength = 4
        Me.txMinutosEmail.Name = "txMinutosEmail"
        Me.txMinutosEmail.Size = New System.Drawing.Size(44, 20)
        Me.txMinutosEmail.TabIndex = 28
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(24, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(215, 29)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "Informe a partir de quantos minutos ocorre o envio do email de aviso"
        '
        'picOk
        '
        Me.picOk.Appearance = VBLibrary.VB6AppearanceConstants.Flat
        Me.picOk.BackColor = System.Drawing.SystemColors.Window
        Me.picOk.BackgroundImage = CType(resources.GetObject("picOk.BackgroundImage"), System.Drawing.Image)
        Me.picOk.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.picOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picOk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.picOk.Location = New System.Drawing.Point(232, 157)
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
        Me.lblTpPessoa.Location = New System.Drawing.Point(180, 171)
        Me.lblTpPessoa.Name = "lblTpPessoa"
        Me.lblTpPessoa.Size = New System.Drawing.Size(253, 15)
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
        Me.Label8.Location = New System.Drawing.Point(42, 171)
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
        Me.lblNome.Location = New System.Drawing.Point(56, 144)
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
        Me.Label4.Location = New System.Drawing.Point(80, 88)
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
        Me.picTitulo.Size = New System.Drawing.Size(703, 49)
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
        Me.lblTitulo.Size = New System.Drawing.Size(102, 13)
        Me.lblTitulo.TabIndex = 2
        Me.lblTitulo.Text = "Alertas por Email"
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
        Me.lblSubtitulo.Size = New System.Drawing.Size(211, 13)
        Me.lblSubtitulo.TabIndex = 3
        Me.lblSubtitulo.Text = "Ocorrências vinculadas ao alerta por Email."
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
        Me.CRTBAR1.Size = New System.Drawing.Size(703, 39)
        Me.CRTBAR1.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(5, 158)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Ocorrências"
        '
        'grGrid1
        '
        Me.grGrid1.AllowUserToAddRows = False
        Me.grGrid1.AllowUserToDeleteRows = False
        Me.grGrid1.AllowUserToResizeRows = False
        Me.grGrid1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.ControlDark
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grGrid1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grGrid1.ColumnHeadersHeight = 19
        Me.grGrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grGrid1.DefaultCellStyle = DataGridViewCellStyle2
        Me.grGrid1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grGrid1.EnableHeadersVisualStyles = False
        Me.grGrid1.Location = New System.Drawing.Point(9, 176)
        Me.grGrid1.MultiSelect = False
        Me.grGrid1.Name = "grGrid1"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.ControlDark
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grGrid1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grGrid1.RowHeadersVisible = False
        Me.grGrid1.RowHeadersWidth = 66
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.grGrid1.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grGrid1.RowTemplate.Height = 19
        Me.grGrid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grGrid1.ShowCellErrors = False
        Me.grGrid1.ShowEditingIcon = False
        Me.grGrid1.ShowRowErrors = False
        Me.grGrid1.Size = New System.Drawing.Size(685, 189)
        Me.grGrid1.TabIndex = 33
        '
        'F77CadOcorrenciasEmail
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(703, 577)
        Me.Controls.Add(Me.grGrid1)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.picTitulo)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.picOk)
        Me.Controls.Add(Me.frEdicao)
        Me.Controls.Add(Me.Label3)
        Me.HelpContextID = 200108000
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "F77CadOcorrenciasEmail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastros"
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.picOk, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frEdicao.ResumeLayout(False)
        Me.frEdicao.PerformLayout()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picTitulo.ResumeLayout(False)
        Me.picTitulo.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
