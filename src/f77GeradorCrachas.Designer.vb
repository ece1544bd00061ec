<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77GeradorCrachas
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponents()
    End Sub
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        optLimpeza = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optLimpeza_001, optLimpeza_000})
        optGeracao = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optGeracao_001, optGeracao_000})
        MyBase.ObjectIsInitializing = False
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public optLimpeza As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optGeracao As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()

        Me.components = New System.ComponentModel.Container
        Me.Frame3 = New VBLibrary.VB6Frame
        Me.optLimpeza_001 = New VBLibrary.VB6OptionButton
        Me.optLimpeza_000 = New VBLibrary.VB6OptionButton
        Me.Frame2 = New VBLibrary.VB6Frame
        Me.optGeracao_001 = New VBLibrary.VB6OptionButton
        Me.optGeracao_000 = New VBLibrary.VB6OptionButton
        Me.chkCrachaSegueMatricula = New VBLibrary.VB6CheckBox
        Me.cmdLimpa = New VBLibrary.VB6CommandButton
        Me.txNroInicial = New VBLibrary.VB6TextBox
        Me.chkInterrupcao = New VBLibrary.VB6CheckBox
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.lblNroDigitos = New VBLibrary.VB6Label
        Me.Label7 = New VBLibrary.VB6Label
        Me.Label6 = New VBLibrary.VB6Label
        Me.lblUsaDV = New VBLibrary.VB6Label
        Me.cmdGera = New VBLibrary.VB6CommandButton
        Me.txNroCrachas = New VBLibrary.VB6TextBox
        Me.picTitulo = New VBLibrary.VB6PictureBox
        Me.lblTitulo = New VBLibrary.VB6Label
        Me.lblSubtitulo = New VBLibrary.VB6Label
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.lblCrachaF = New VBLibrary.VB6Label
        Me.lblCrachaI = New VBLibrary.VB6Label
        Me.Label8 = New VBLibrary.VB6Label
        Me.Label5 = New VBLibrary.VB6Label
        Me.Label4 = New VBLibrary.VB6Label
        Me.lblNroPessoas = New VBLibrary.VB6Label
        Me.Label3 = New VBLibrary.VB6Label
        Me.Label1 = New VBLibrary.VB6Label
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picTitulo.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.optLimpeza_001)
        Me.Frame3.Controls.Add(Me.optLimpeza_000)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(320, 155)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(249, 65)
        Me.Frame3.TabIndex = 26
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Limpeza (se não em uso)"
        '
        'optLimpeza_001
        '
        Me.optLimpeza_001.BackColor = System.Drawing.SystemColors.Control
        Me.optLimpeza_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLimpeza_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLimpeza_001.Location = New System.Drawing.Point(12, 40)
        Me.optLimpeza_001.Name = "optLimpeza_001"
        Me.optLimpeza_001.Size = New System.Drawing.Size(173, 17)
        Me.optLimpeza_001.TabIndex = 4
        Me.optLimpeza_001.TabStop = True
        Me.optLimpeza_001.Text = "Limpa o intervalo definido"
        Me.optLimpeza_001.UseVisualStyleBackColor = False
        '
        'optLimpeza_000
        '
        Me.optLimpeza_000.BackColor = System.Drawing.SystemColors.Control
        Me.optLimpeza_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLimpeza_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLimpeza_000.Location = New System.Drawing.Point(12, 20)
        Me.optLimpeza_000.Name = "optLimpeza_000"
        Me.optLimpeza_000.Size = New System.Drawing.Size(157, 17)
        Me.optLimpeza_000.TabIndex = 3
        Me.optLimpeza_000.TabStop = True
        Me.optLimpeza_000.Text = "Limpa todo o Cadastro"
        Me.optLimpeza_000.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.optGeracao_001)
        Me.Frame2.Controls.Add(Me.optGeracao_000)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 155)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(303, 65)
        Me.Frame2.TabIndex = 25
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Geração"
        '
        'optGeracao_001
        '
        Me.optGeracao_001.BackColor = System.Drawing.SystemColors.Control
        Me.optGeracao_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optGeracao_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optGeracao_001.Location = New System.Drawing.Point(12, 40)
        Me.optGeracao_001.Name = "optGeracao_001"
        Me.optGeracao_001.Size = New System.Drawing.Size(255, 18)
        Me.optGeracao_001.TabIndex = 2
        Me.optGeracao_001.TabStop = True
        Me.optGeracao_001.Text = "Gera para o intervalo definido, se não existir"
        Me.optGeracao_001.UseVisualStyleBackColor = False
        '
        'optGeracao_000
        '
        Me.optGeracao_000.BackColor = System.Drawing.SystemColors.Control
        Me.optGeracao_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optGeracao_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optGeracao_000.Location = New System.Drawing.Point(12, 20)
        Me.optGeracao_000.Name = "optGeracao_000"
        Me.optGeracao_000.Size = New System.Drawing.Size(287, 18)
        Me.optGeracao_000.TabIndex = 1
        Me.optGeracao_000.TabStop = True
        Me.optGeracao_000.Text = "Gera somente se o Cadastro de Crachás estiver vazio"
        Me.optGeracao_000.UseVisualStyleBackColor = False
        '
        'chkCrachaSegueMatricula
        '
        Me.chkCrachaSegueMatricula.BackColor = System.Drawing.SystemColors.Control
        Me.chkCrachaSegueMatricula.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCrachaSegueMatricula.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCrachaSegueMatricula.Location = New System.Drawing.Point(8, 124)
        Me.chkCrachaSegueMatricula.Name = "chkCrachaSegueMatricula"
        Me.chkCrachaSegueMatricula.Size = New System.Drawing.Size(274, 17)
        Me.chkCrachaSegueMatricula.TabIndex = 0
        Me.chkCrachaSegueMatricula.Text = "Gera numeração dos Crachas iguais à Matrícula"
        Me.chkCrachaSegueMatricula.UseVisualStyleBackColor = False
        '
        'cmdLimpa
        '
        Me.cmdLimpa.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLimpa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLimpa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLimpa.Location = New System.Drawing.Point(763, 232)
        Me.cmdLimpa.Name = "cmdLimpa"
        Me.cmdLimpa.Size = New System.Drawing.Size(70, 22)
        Me.cmdLimpa.TabIndex = 9
        Me.cmdLimpa.Text = "&Limpa"
        Me.ToolTip1.SetToolTip(Me.cmdLimpa, "Limpa o cadastro de crachás, se não houver vinculação no Cadastro de Pessoal")
        Me.cmdLimpa.UseVisualStyleBackColor = False
        '
        'txNroInicial
        '
        Me.txNroInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNroInicial.Location = New System.Drawing.Point(731, 140)
        Me.txNroInicial.Name = "txNroInicial"
        Me.txNroInicial.Size = New System.Drawing.Size(101, 20)
        Me.txNroInicial.TabIndex = 6
        '
        'chkInterrupcao
        '
        Me.chkInterrupcao.BackColor = System.Drawing.SystemColors.Control
        Me.chkInterrupcao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInterrupcao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkInterrupcao.Location = New System.Drawing.Point(576, 94)
        Me.chkInterrupcao.Name = "chkInterrupcao"
        Me.chkInterrupcao.Size = New System.Drawing.Size(261, 36)
        Me.chkInterrupcao.TabIndex = 5
        Me.chkInterrupcao.Text = "Ao interromper (cancelar), remove os Crachás gerados no processo."
        Me.chkInterrupcao.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.lblNroDigitos)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Controls.Add(Me.Label6)
        Me.Frame1.Controls.Add(Me.lblUsaDV)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(372, 89)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(197, 65)
        Me.Frame1.TabIndex = 19
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Parâmetros"
        '
        'lblNroDigitos
        '
        Me.lblNroDigitos.BackColor = System.Drawing.SystemColors.Control
        Me.lblNroDigitos.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblNroDigitos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNroDigitos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNroDigitos.Location = New System.Drawing.Point(144, 18)
        Me.lblNroDigitos.Name = "lblNroDigitos"
        Me.lblNroDigitos.Size = New System.Drawing.Size(41, 17)
        Me.lblNroDigitos.TabIndex = 23
        Me.lblNroDigitos.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(44, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(94, 13)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "Número de dígitos"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(6, 42)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(133, 13)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Usa Digito Verificador (DV)"
        '
        'lblUsaDV
        '
        Me.lblUsaDV.BackColor = System.Drawing.SystemColors.Control
        Me.lblUsaDV.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblUsaDV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUsaDV.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblUsaDV.Location = New System.Drawing.Point(144, 40)
        Me.lblUsaDV.Name = "lblUsaDV"
        Me.lblUsaDV.Size = New System.Drawing.Size(41, 17)
        Me.lblUsaDV.TabIndex = 20
        Me.lblUsaDV.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdGera
        '
        Me.cmdGera.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGera.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGera.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGera.Location = New System.Drawing.Point(576, 232)
        Me.cmdGera.Name = "cmdGera"
        Me.cmdGera.Size = New System.Drawing.Size(74, 22)
        Me.cmdGera.TabIndex = 8
        Me.cmdGera.Text = "Gera"
        Me.cmdGera.UseVisualStyleBackColor = False
        '
        'txNroCrachas
        '
        Me.txNroCrachas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNroCrachas.Location = New System.Drawing.Point(731, 168)
        Me.txNroCrachas.MaxLength = 10
        Me.txNroCrachas.Name = "txNroCrachas"
        Me.txNroCrachas.Size = New System.Drawing.Size(101, 20)
        Me.txNroCrachas.TabIndex = 7
        '
        'picTitulo
        '
        Me.picTitulo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.picTitulo.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.picTitulo.Controls.Add(Me.lblTitulo)
        Me.picTitulo.Controls.Add(Me.lblSubtitulo)
        Me.picTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.picTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picTitulo.Location = New System.Drawing.Point(0, 0)
        Me.picTitulo.Name = "picTitulo"
        Me.picTitulo.Size = New System.Drawing.Size(843, 49)
        Me.picTitulo.TabIndex = 11
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitulo.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitulo.Location = New System.Drawing.Point(12, 8)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(120, 13)
        Me.lblTitulo.TabIndex = 12
        Me.lblTitulo.Text = "Gerador de Crachás"
        '
        'lblSubtitulo
        '
        Me.lblSubtitulo.AutoSize = True
        Me.lblSubtitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblSubtitulo.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblSubtitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubtitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSubtitulo.Location = New System.Drawing.Point(28, 28)
        Me.lblSubtitulo.Name = "lblSubtitulo"
        Me.lblSubtitulo.Size = New System.Drawing.Size(363, 13)
        Me.lblSubtitulo.TabIndex = 13
        Me.lblSubtitulo.Text = "Gera sequencialmente o Cadastro de Crachás para os N primeiros números."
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
        Me.CRTBAR1.Size = New System.Drawing.Size(843, 39)
        Me.CRTBAR1.TabIndex = 10
        '
        'lblCrachaF
        '
        Me.lblCrachaF.BackColor = System.Drawing.SystemColors.Control
        Me.lblCrachaF.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblCrachaF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCrachaF.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCrachaF.Location = New System.Drawing.Point(747, 192)
        Me.lblCrachaF.Name = "lblCrachaF"
        Me.lblCrachaF.Size = New System.Drawing.Size(85, 18)
        Me.lblCrachaF.TabIndex = 28
        '
        'lblCrachaI
        '
        Me.lblCrachaI.BackColor = System.Drawing.SystemColors.Control
        Me.lblCrachaI.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblCrachaI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCrachaI.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCrachaI.Location = New System.Drawing.Point(576, 192)
        Me.lblCrachaI.Name = "lblCrachaI"
        Me.lblCrachaI.Size = New System.Drawing.Size(85, 18)
        Me.lblCrachaI.TabIndex = 27
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(576, 145)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(125, 13)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "Numero do Crachá inicial"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label5.Location = New System.Drawing.Point(8, 246)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(242, 13)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Por padrão, a rotina gera os 50 primeiros Crachás."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(6, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(250, 13)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Número de pessoas ativas no Cadastro de Pessoal:"
        '
        'lblNroPessoas
        '
        Me.lblNroPessoas.BackColor = System.Drawing.SystemColors.Control
        Me.lblNroPessoas.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblNroPessoas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNroPessoas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNroPessoas.Location = New System.Drawing.Point(264, 96)
        Me.lblNroPessoas.Name = "lblNroPessoas"
        Me.lblNroPessoas.Size = New System.Drawing.Size(94, 17)
        Me.lblNroPessoas.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label3.Location = New System.Drawing.Point(8, 227)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(429, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "O número máximo para geração automática é de 2.147.483.647 crachás, para 10 dígit" & _
            "os."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(572, 171)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Número de Crachás para gerar"
        '
        'f77GeradorCrachas
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(843, 263)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.picTitulo)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.chkCrachaSegueMatricula)
        Me.Controls.Add(Me.cmdLimpa)
        Me.Controls.Add(Me.txNroInicial)
        Me.Controls.Add(Me.chkInterrupcao)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdGera)
        Me.Controls.Add(Me.txNroCrachas)
        Me.Controls.Add(Me.lblCrachaF)
        Me.Controls.Add(Me.lblCrachaI)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblNroPessoas)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.HelpContextID = 200401000
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77GeradorCrachas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Utilitários"
        Me.Frame3.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picTitulo.ResumeLayout(False)
        Me.picTitulo.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Frame3 As VBLibrary.VB6Frame
    Public WithEvents optLimpeza_001 As VBLibrary.VB6OptionButton
    Public WithEvents optLimpeza_000 As VBLibrary.VB6OptionButton
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents optGeracao_001 As VBLibrary.VB6OptionButton
    Public WithEvents optGeracao_000 As VBLibrary.VB6OptionButton
    Public WithEvents chkCrachaSegueMatricula As VBLibrary.VB6CheckBox
    Public WithEvents cmdLimpa As VBLibrary.VB6CommandButton
    Public WithEvents txNroInicial As VBLibrary.VB6TextBox
    Public WithEvents chkInterrupcao As VBLibrary.VB6CheckBox
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents lblNroDigitos As VBLibrary.VB6Label
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents lblUsaDV As VBLibrary.VB6Label
    Public WithEvents cmdGera As VBLibrary.VB6CommandButton
    Public WithEvents txNroCrachas As VBLibrary.VB6TextBox
    Public WithEvents picTitulo As VBLibrary.VB6PictureBox
    Public WithEvents lblSubtitulo As VBLibrary.VB6Label
    Public WithEvents lblTitulo As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents lblCrachaF As VBLibrary.VB6Label
    Public WithEvents lblCrachaI As VBLibrary.VB6Label
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents lblNroPessoas As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
#End Region
End Class
