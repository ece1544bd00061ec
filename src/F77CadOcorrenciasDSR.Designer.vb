<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F77CadOcorrenciasDSR
    Inherits VBLibrary.VB6Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer.
    'Pode ser modificado usando o Windows Form Designer. 
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim componentResourceManager As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F77CadOcorrenciasDSR))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.chkProporcional = New VBLibrary.VB6CheckBox()
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.cbSindicato = New VBLibrary.VB6ComboBox()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.txMinutosDSR = New VBLibrary.VB6TextBox()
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
        Me.Frame2.SuspendLayout
        Me.Frame1.SuspendLayout
        CType(Me.picOk,System.ComponentModel.ISupportInitialize).BeginInit
        Me.frEdicao.SuspendLayout
        CType(Me.picTitulo,System.ComponentModel.ISupportInitialize).BeginInit
        Me.picTitulo.SuspendLayout
        CType(Me.CRTBAR1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.grGrid1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'chkProporcional
        '
        Me.chkProporcional.BackColor = System.Drawing.SystemColors.Control
        Me.chkProporcional.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkProporcional.ForeColor = System.Drawing.Color.Navy
        Me.chkProporcional.Location = New System.Drawing.Point(488, 376)
        Me.chkProporcional.Name = "chkProporcional"
        Me.chkProporcional.Size = New System.Drawing.Size(193, 68)
        Me.chkProporcional.TabIndex = 31
        Me.chkProporcional.Text = "Cálculo de DSR proporcional conforme valor informado no cadastro do horário."
        Me.chkProporcional.UseVisualStyleBackColor = false
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.cbSindicato)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 96)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(345, 57)
        Me.Frame2.TabIndex = 29
        Me.Frame2.TabStop = false
        Me.Frame2.Text = "Sindicato"
        '
        'cbSindicato
        '
        Me.cbSindicato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSindicato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cbSindicato.Location = New System.Drawing.Point(8, 24)
        Me.cbSindicato.Name = "cbSindicato"
        Me.cbSindicato.Size = New System.Drawing.Size(321, 21)
        Me.cbSindicato.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropDownList
        Me.cbSindicato.TabIndex = 30
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txMinutosDSR)
        Me.Frame1.Controls.Add(Me.Label9)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(368, 96)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(326, 57)
        Me.Frame1.TabIndex = 26
        Me.Frame1.TabStop = false
        Me.Frame1.Text = "DSR"
        '
        'txMinutosDSR
        '
        Me.txMinutosDSR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txMinutosDSR.Location = New System.Drawing.Point(256, 24)
        Me.txMinutosDSR.MaxLength = 4
        Me.txMinutosDSR.Name = "txMinutosDSR"
        Me.txMinutosDSR.Size = New System.Drawing.Size(44, 20)
        Me.txMinutosDSR.TabIndex = 28
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(24, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(215, 29)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "Informe a partir de quantos minutos ocorre a perda do DSR "
        '
        'picOk
        '
        Me.picOk.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.picOk.BackColor = System.Drawing.SystemColors.Window
        Me.picOk.BackgroundImage = CType(componentResourceManager.GetObject("picOk.BackgroundImage"),System.Drawing.Image)
        Me.picOk.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.picOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.picOk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.picOk.Location = New System.Drawing.Point(232, 157)
        Me.picOk.Name = "picOk"
        Me.picOk.Size = New System.Drawing.Size(57, 17)
        Me.picOk.TabIndex = 25
        Me.picOk.Visible = false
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
        Me.frEdicao.Enabled = false
        Me.frEdicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.frEdicao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEdicao.Location = New System.Drawing.Point(8, 368)
        Me.frEdicao.Name = "frEdicao"
        Me.frEdicao.Size = New System.Drawing.Size(457, 201)
        Me.frEdicao.TabIndex = 6
        Me.frEdicao.TabStop = false
        Me.frEdicao.Text = "<...>"
        '
        'txTpPessoa
        '
        Me.txTpPessoa.Enabled = false
        Me.txTpPessoa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txTpPessoa.Location = New System.Drawing.Point(112, 168)
        Me.txTpPessoa.Name = "txTpPessoa"
        Me.txTpPessoa.ReadOnly = true
        Me.txTpPessoa.Size = New System.Drawing.Size(59, 20)
        Me.txTpPessoa.TabIndex = 22
        '
        'txSindicato
        '
        Me.txSindicato.Enabled = false
        Me.txSindicato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txSindicato.Location = New System.Drawing.Point(112, 141)
        Me.txSindicato.Name = "txSindicato"
        Me.txSindicato.ReadOnly = true
        Me.txSindicato.Size = New System.Drawing.Size(59, 20)
        Me.txSindicato.TabIndex = 21
        '
        'txDescrOcorr
        '
        Me.txDescrOcorr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txDescrOcorr.Location = New System.Drawing.Point(112, 32)
        Me.txDescrOcorr.MaxLength = 40
        Me.txDescrOcorr.Name = "txDescrOcorr"
        Me.txDescrOcorr.ReadOnly = true
        Me.txDescrOcorr.Size = New System.Drawing.Size(329, 20)
        Me.txDescrOcorr.TabIndex = 10
        '
        'txCodOcorr
        '
        Me.txCodOcorr.Enabled = false
        Me.txCodOcorr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txCodOcorr.Location = New System.Drawing.Point(48, 32)
        Me.txCodOcorr.Name = "txCodOcorr"
        Me.txCodOcorr.ReadOnly = true
        Me.txCodOcorr.Size = New System.Drawing.Size(57, 20)
        Me.txCodOcorr.TabIndex = 9
        '
        'txCodRubrica
        '
        Me.txCodRubrica.Enabled = false
        Me.txCodRubrica.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txCodRubrica.Location = New System.Drawing.Point(112, 114)
        Me.txCodRubrica.MaxLength = 5
        Me.txCodRubrica.Name = "txCodRubrica"
        Me.txCodRubrica.ReadOnly = true
        Me.txCodRubrica.Size = New System.Drawing.Size(59, 20)
        Me.txCodRubrica.TabIndex = 8
        Me.txCodRubrica.TabStop = false
        '
        'txDuracao
        '
        Me.txDuracao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txDuracao.Location = New System.Drawing.Point(112, 59)
        Me.txDuracao.MaxLength = 5
        Me.txDuracao.Multiline = true
        Me.txDuracao.Name = "txDuracao"
        Me.txDuracao.ReadOnly = true
        Me.txDuracao.Size = New System.Drawing.Size(45, 19)
        Me.txDuracao.TabIndex = 7
        Me.txDuracao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTpPessoa
        '
        Me.lblTpPessoa.BackColor = System.Drawing.SystemColors.Control
        Me.lblTpPessoa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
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
        Me.lblSindicato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblSindicato.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblSindicato.Location = New System.Drawing.Point(180, 144)
        Me.lblSindicato.Name = "lblSindicato"
        Me.lblSindicato.Size = New System.Drawing.Size(253, 14)
        Me.lblSindicato.TabIndex = 23
        Me.lblSindicato.Text = "Sindicato"
        '
        'Label8
        '
        Me.Label8.AutoSize = true
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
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
        Me.lblNome.AutoSize = true
        Me.lblNome.BackColor = System.Drawing.SystemColors.Control
        Me.lblNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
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
        Me.Label6.AutoSize = true
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(109, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(123, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Descrição da ocorrência"
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(45, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Código"
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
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
        Me.lblRubrica.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblRubrica.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblRubrica.Location = New System.Drawing.Point(180, 117)
        Me.lblRubrica.Name = "lblRubrica"
        Me.lblRubrica.Size = New System.Drawing.Size(253, 14)
        Me.lblRubrica.TabIndex = 15
        Me.lblRubrica.Text = "rubrica"
        '
        'lblDuracao
        '
        Me.lblDuracao.AutoSize = true
        Me.lblDuracao.BackColor = System.Drawing.SystemColors.Control
        Me.lblDuracao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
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
        Me.Label1.AutoSize = true
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(164, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "(NN,NN)"
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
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
        Me.lblTipo.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblTipo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblTipo.Location = New System.Drawing.Point(112, 86)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(81, 19)
        Me.lblTipo.TabIndex = 11
        '
        'picTitulo
        '
        Me.picTitulo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.picTitulo.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.picTitulo.Controls.Add(Me.lblTitulo)
        Me.picTitulo.Controls.Add(Me.lblSubtitulo)
        Me.picTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.picTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.picTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picTitulo.Location = New System.Drawing.Point(0, 0)
        Me.picTitulo.Name = "picTitulo"
        Me.picTitulo.Size = New System.Drawing.Size(703, 49)
        Me.picTitulo.TabIndex = 1
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = true
        Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitulo.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitulo.Location = New System.Drawing.Point(12, 8)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(105, 13)
        Me.lblTitulo.TabIndex = 2
        Me.lblTitulo.Text = "Ocorrências DSR"
        '
        'lblSubtitulo
        '
        Me.lblSubtitulo.AutoSize = true
        Me.lblSubtitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblSubtitulo.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblSubtitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblSubtitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSubtitulo.Location = New System.Drawing.Point(28, 28)
        Me.lblSubtitulo.Name = "lblSubtitulo"
        Me.lblSubtitulo.Size = New System.Drawing.Size(201, 13)
        Me.lblSubtitulo.TabIndex = 3
        Me.lblSubtitulo.Text = "Ocorrências vinculadas a perda do DSR."
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.AutoRedraw = true
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(703, 39)
        Me.CRTBAR1.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(5, 158)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Ocorrências"
        '
        'grGrid1
        '
        Me.grGrid1.AllowUserToAddRows = false
        Me.grGrid1.AllowUserToDeleteRows = false
        Me.grGrid1.AllowUserToResizeRows = false
        Me.grGrid1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.ControlDark
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grGrid1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grGrid1.ColumnHeadersHeight = 19
        Me.grGrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grGrid1.DefaultCellStyle = DataGridViewCellStyle1
        Me.grGrid1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grGrid1.EnableHeadersVisualStyles = false
        Me.grGrid1.Location = New System.Drawing.Point(9, 176)
        Me.grGrid1.MultiSelect = false
        Me.grGrid1.Name = "grGrid1"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.ControlDark
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grGrid1.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grGrid1.RowHeadersVisible = false
        Me.grGrid1.RowHeadersWidth = 66
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.grGrid1.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grGrid1.RowTemplate.Height = 19
        Me.grGrid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grGrid1.ShowCellErrors = false
        Me.grGrid1.ShowEditingIcon = false
        Me.grGrid1.ShowRowErrors = false
        Me.grGrid1.Size = New System.Drawing.Size(685, 189)
        Me.grGrid1.TabIndex = 33
        '
        'F77CadOcorrenciasDSR
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = true
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(703, 577)
        Me.Controls.Add(Me.grGrid1)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.picTitulo)
        Me.Controls.Add(Me.chkProporcional)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.picOk)
        Me.Controls.Add(Me.frEdicao)
        Me.Controls.Add(Me.Label3)
        Me.HelpContextID = 200108000
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = false
        Me.MDIChild = true
        Me.MinButton = false
        Me.MinimizeBox = false
        Me.Name = "F77CadOcorrenciasDSR"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastros"
        Me.Frame2.ResumeLayout(false)
        Me.Frame1.ResumeLayout(false)
        Me.Frame1.PerformLayout
        CType(Me.picOk,System.ComponentModel.ISupportInitialize).EndInit
        Me.frEdicao.ResumeLayout(false)
        Me.frEdicao.PerformLayout
        CType(Me.picTitulo,System.ComponentModel.ISupportInitialize).EndInit
        Me.picTitulo.ResumeLayout(false)
        Me.picTitulo.PerformLayout
        CType(Me.CRTBAR1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.grGrid1,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Public WithEvents chkProporcional As VBLibrary.VB6CheckBox
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents cbSindicato As VBLibrary.VB6ComboBox
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents txMinutosDSR As VBLibrary.VB6TextBox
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
End Class
