Partial Class f77ProcessaMarcacaoNew
    Inherits VBLibrary.VB6Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77ProcessaMarcacaoNew))
        Me.FrameProcessamento = New VBLibrary.VB6Frame()
        Me.txCrachaF = New VBLibrary.VB6TextBox()
        Me.cmdBuscaCracha_001 = New VBLibrary.VB6CommandButton()
        Me.cmdBuscaCracha_000 = New VBLibrary.VB6CommandButton()
        Me.txCrachaI = New VBLibrary.VB6TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkReprocDigAbon = New VBLibrary.VB6CheckBox()
        Me.cmdProcessa = New VBLibrary.VB6CommandButton()
        Me.chkDesfazerAbonos = New VBLibrary.VB6CheckBox()
        Me.chkInterrompe = New VBLibrary.VB6CheckBox()
        Me.chkDesconsideradas = New VBLibrary.VB6CheckBox()
        Me.chkDesfazerDigitadas = New VBLibrary.VB6CheckBox()
        Me.CRDater2 = New CRDater80.CRDater()
        Me.CRDater1 = New CRDater80.CRDater()
        Me.PL1 = New CRPLst80.PL()
        Me.txDataFinal = New VBLibrary.VB6MaskEdBox()
        Me.txDataInicial = New VBLibrary.VB6MaskEdBox()
        Me.txCompetencia = New VBLibrary.VB6MaskEdBox()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.lblPeriodo = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.FrameSalvaCons = New VBLibrary.VB6Frame()
        Me.TxNome = New VBLibrary.VB6TextBox()
        Me.TxCodigo = New VBLibrary.VB6TextBox()
        Me.Grid = New VBLibrary.VB6MSFlexGrid()
        Me.CRTBAR2 = New CRToolBar80.CRTBAR()
        Me.VB6Label1 = New VBLibrary.VB6Label()
        Me.VB6Label2 = New VBLibrary.VB6Label()
        Me.stBar = New VBLibrary.VB6StatusBar()
        Me.stBar_Control = New System.Windows.Forms.StatusStrip()
        Me.stBar_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.picTitulo = New VBLibrary.VB6PictureBox()
        Me.lblTitulo = New VBLibrary.VB6Label()
        Me.lblSubtitulo = New VBLibrary.VB6Label()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.frmConsulta = New VBLibrary.VB6Frame()
        Me.cmdInicializa = New VBLibrary.VB6CommandButton()
        Me.TxNomeConsulta = New VBLibrary.VB6TextBox()
        Me.cmdPlist_002 = New VBLibrary.VB6CommandButton()
        Me.TxCodConsulta = New VBLibrary.VB6TextBox()
        Me.cmdSalva = New VBLibrary.VB6CommandButton()
        Me.SSTab = New VBLibrary.VB6SSTab()
        Me.SSTab_TabPage0 = New System.Windows.Forms.TabPage()
        Me.lstFilial = New VBLibrary.VB6ListBox()
        Me.Command3 = New VBLibrary.VB6CommandButton()
        Me.Command4 = New VBLibrary.VB6CommandButton()
        Me.SSTab_TabPage1 = New System.Windows.Forms.TabPage()
        Me.lstLotacao = New VBLibrary.VB6ListBox()
        Me.chkDesabilitadas = New VBLibrary.VB6CheckBox()
        Me.cmdMarca = New VBLibrary.VB6CommandButton()
        Me.cmdDesmarca = New VBLibrary.VB6CommandButton()
        Me.SSTab_TabPage2 = New System.Windows.Forms.TabPage()
        Me.Check1 = New VBLibrary.VB6CheckBox()
        Me.LstCargo = New VBLibrary.VB6ListBox()
        Me.Command1 = New VBLibrary.VB6CommandButton()
        Me.Command2 = New VBLibrary.VB6CommandButton()
        Me.SSTab_TabPage3 = New System.Windows.Forms.TabPage()
        Me.Command6 = New VBLibrary.VB6CommandButton()
        Me.Command5 = New VBLibrary.VB6CommandButton()
        Me.LstEscala = New VBLibrary.VB6ListBox()
        Me.SSTab_TabPage4 = New System.Windows.Forms.TabPage()
        Me.LstSuperv = New VBLibrary.VB6ListBox()
        Me.Command9 = New VBLibrary.VB6CommandButton()
        Me.Command10 = New VBLibrary.VB6CommandButton()
        Me.SSTab_TabPage5 = New System.Windows.Forms.TabPage()
        Me.Command8 = New VBLibrary.VB6CommandButton()
        Me.Command7 = New VBLibrary.VB6CommandButton()
        Me.LstHorario = New VBLibrary.VB6ListBox()
        Me.SSTab_TabPage6 = New System.Windows.Forms.TabPage()
        Me.ListColab = New VBLibrary.VB6ListBox()
        Me.Frame3 = New VBLibrary.VB6Frame()
        Me.opOrdem_001 = New VBLibrary.VB6OptionButton()
        Me.opOrdem_000 = New VBLibrary.VB6OptionButton()
        Me.VB6CommandButton1 = New VBLibrary.VB6CommandButton()
        Me.VB6CommandButton2 = New VBLibrary.VB6CommandButton()
        Me.FrameProcessamento.SuspendLayout()
        CType(Me.CRDater2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRDater1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameSalvaCons.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stBar_Control.SuspendLayout()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picTitulo.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmConsulta.SuspendLayout()
        CType(Me.SSTab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab.SuspendLayout()
        Me.SSTab_TabPage0.SuspendLayout()
        Me.SSTab_TabPage1.SuspendLayout()
        Me.SSTab_TabPage2.SuspendLayout()
        Me.SSTab_TabPage3.SuspendLayout()
        Me.SSTab_TabPage4.SuspendLayout()
        Me.SSTab_TabPage5.SuspendLayout()
        Me.SSTab_TabPage6.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrameProcessamento
        '
        Me.FrameProcessamento.BackColor = System.Drawing.SystemColors.Control
        Me.FrameProcessamento.Controls.Add(Me.txCrachaF)
        Me.FrameProcessamento.Controls.Add(Me.cmdBuscaCracha_001)
        Me.FrameProcessamento.Controls.Add(Me.cmdBuscaCracha_000)
        Me.FrameProcessamento.Controls.Add(Me.txCrachaI)
        Me.FrameProcessamento.Controls.Add(Me.Label4)
        Me.FrameProcessamento.Controls.Add(Me.chkReprocDigAbon)
        Me.FrameProcessamento.Controls.Add(Me.cmdProcessa)
        Me.FrameProcessamento.Controls.Add(Me.chkDesfazerAbonos)
        Me.FrameProcessamento.Controls.Add(Me.chkInterrompe)
        Me.FrameProcessamento.Controls.Add(Me.chkDesconsideradas)
        Me.FrameProcessamento.Controls.Add(Me.chkDesfazerDigitadas)
        Me.FrameProcessamento.Controls.Add(Me.CRDater2)
        Me.FrameProcessamento.Controls.Add(Me.CRDater1)
        Me.FrameProcessamento.Controls.Add(Me.PL1)
        Me.FrameProcessamento.Controls.Add(Me.txDataFinal)
        Me.FrameProcessamento.Controls.Add(Me.txDataInicial)
        Me.FrameProcessamento.Controls.Add(Me.txCompetencia)
        Me.FrameProcessamento.Controls.Add(Me.Label1)
        Me.FrameProcessamento.Controls.Add(Me.lblPeriodo)
        Me.FrameProcessamento.Controls.Add(Me.Label2)
        Me.FrameProcessamento.Controls.Add(Me.Label3)
        Me.FrameProcessamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameProcessamento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameProcessamento.Location = New System.Drawing.Point(8, 88)
        Me.FrameProcessamento.Name = "FrameProcessamento"
        Me.FrameProcessamento.Size = New System.Drawing.Size(638, 119)
        Me.FrameProcessamento.TabIndex = 23
        Me.FrameProcessamento.TabStop = False
        '
        'txCrachaF
        '
        Me.txCrachaF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCrachaF.Location = New System.Drawing.Point(213, 33)
        Me.txCrachaF.MaxLength = 20
        Me.txCrachaF.Name = "txCrachaF"
        Me.txCrachaF.Size = New System.Drawing.Size(18, 20)
        Me.txCrachaF.TabIndex = 51
        Me.txCrachaF.Visible = False
        '
        'cmdBuscaCracha_001
        '
        Me.cmdBuscaCracha_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBuscaCracha_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBuscaCracha_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBuscaCracha_001.Location = New System.Drawing.Point(229, 32)
        Me.cmdBuscaCracha_001.Name = "cmdBuscaCracha_001"
        Me.cmdBuscaCracha_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdBuscaCracha_001.TabIndex = 50
        Me.cmdBuscaCracha_001.Text = "..."
        Me.cmdBuscaCracha_001.UseVisualStyleBackColor = False
        Me.cmdBuscaCracha_001.Visible = False
        '
        'cmdBuscaCracha_000
        '
        Me.cmdBuscaCracha_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBuscaCracha_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBuscaCracha_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBuscaCracha_000.Location = New System.Drawing.Point(291, 87)
        Me.cmdBuscaCracha_000.Name = "cmdBuscaCracha_000"
        Me.cmdBuscaCracha_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdBuscaCracha_000.TabIndex = 49
        Me.cmdBuscaCracha_000.Text = "..."
        Me.cmdBuscaCracha_000.UseVisualStyleBackColor = False
        '
        'txCrachaI
        '
        Me.txCrachaI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCrachaI.Location = New System.Drawing.Point(76, 89)
        Me.txCrachaI.MaxLength = 20
        Me.txCrachaI.Name = "txCrachaI"
        Me.txCrachaI.Size = New System.Drawing.Size(209, 20)
        Me.txCrachaI.TabIndex = 48
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(32, 91)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 13)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "Crachá"
        '
        'chkReprocDigAbon
        '
        Me.chkReprocDigAbon.AutoSize = True
        Me.chkReprocDigAbon.BackColor = System.Drawing.SystemColors.Control
        Me.chkReprocDigAbon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReprocDigAbon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReprocDigAbon.Location = New System.Drawing.Point(350, 66)
        Me.chkReprocDigAbon.Name = "chkReprocDigAbon"
        Me.chkReprocDigAbon.Size = New System.Drawing.Size(184, 17)
        Me.chkReprocDigAbon.TabIndex = 46
        Me.chkReprocDigAbon.Text = "Reprocessa digitadas com abono"
        Me.chkReprocDigAbon.UseVisualStyleBackColor = False
        '
        'cmdProcessa
        '
        Me.cmdProcessa.BackColor = System.Drawing.SystemColors.Control
        Me.cmdProcessa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProcessa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdProcessa.Location = New System.Drawing.Point(350, 86)
        Me.cmdProcessa.Name = "cmdProcessa"
        Me.cmdProcessa.Size = New System.Drawing.Size(88, 22)
        Me.cmdProcessa.TabIndex = 17
        Me.cmdProcessa.Text = "&Processa"
        Me.cmdProcessa.UseVisualStyleBackColor = False
        '
        'chkDesfazerAbonos
        '
        Me.chkDesfazerAbonos.AutoSize = True
        Me.chkDesfazerAbonos.BackColor = System.Drawing.SystemColors.Control
        Me.chkDesfazerAbonos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDesfazerAbonos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDesfazerAbonos.Location = New System.Drawing.Point(350, 15)
        Me.chkDesfazerAbonos.Name = "chkDesfazerAbonos"
        Me.chkDesfazerAbonos.Size = New System.Drawing.Size(154, 17)
        Me.chkDesfazerAbonos.TabIndex = 5
        Me.chkDesfazerAbonos.Text = "Deseja desfazer os abonos"
        Me.chkDesfazerAbonos.UseVisualStyleBackColor = False
        '
        'chkInterrompe
        '
        Me.chkInterrompe.AutoSize = True
        Me.chkInterrompe.BackColor = System.Drawing.SystemColors.Control
        Me.chkInterrompe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInterrompe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkInterrompe.Location = New System.Drawing.Point(462, 87)
        Me.chkInterrompe.Name = "chkInterrompe"
        Me.chkInterrompe.Size = New System.Drawing.Size(155, 17)
        Me.chkInterrompe.TabIndex = 24
        Me.chkInterrompe.Text = "Interrompe em caso de erro"
        Me.chkInterrompe.UseVisualStyleBackColor = False
        '
        'chkDesconsideradas
        '
        Me.chkDesconsideradas.AutoSize = True
        Me.chkDesconsideradas.BackColor = System.Drawing.SystemColors.Control
        Me.chkDesconsideradas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDesconsideradas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDesconsideradas.Location = New System.Drawing.Point(350, 32)
        Me.chkDesconsideradas.Name = "chkDesconsideradas"
        Me.chkDesconsideradas.Size = New System.Drawing.Size(268, 17)
        Me.chkDesconsideradas.TabIndex = 6
        Me.chkDesconsideradas.Text = "Processa marcações desconsideradas pelo usuário"
        Me.chkDesconsideradas.UseVisualStyleBackColor = False
        '
        'chkDesfazerDigitadas
        '
        Me.chkDesfazerDigitadas.AutoSize = True
        Me.chkDesfazerDigitadas.BackColor = System.Drawing.SystemColors.Control
        Me.chkDesfazerDigitadas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDesfazerDigitadas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDesfazerDigitadas.Location = New System.Drawing.Point(350, 49)
        Me.chkDesfazerDigitadas.Name = "chkDesfazerDigitadas"
        Me.chkDesfazerDigitadas.Size = New System.Drawing.Size(276, 17)
        Me.chkDesfazerDigitadas.TabIndex = 7
        Me.chkDesfazerDigitadas.Text = "Deseja desfazer as marcações digitadas pelo usuário"
        Me.chkDesfazerDigitadas.UseVisualStyleBackColor = False
        '
        'CRDater2
        '
        Me.CRDater2.AutoRedraw = True
        Me.CRDater2.BackColor = System.Drawing.SystemColors.Control
        Me.CRDater2.BackgroundImage = CType(resources.GetObject("CRDater2.BackgroundImage"), System.Drawing.Image)
        Me.CRDater2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRDater2.Location = New System.Drawing.Point(157, 65)
        Me.CRDater2.Name = "CRDater2"
        Me.CRDater2.Size = New System.Drawing.Size(19, 19)
        Me.CRDater2.TabIndex = 4
        '
        'CRDater1
        '
        Me.CRDater1.AutoRedraw = True
        Me.CRDater1.BackColor = System.Drawing.SystemColors.Control
        Me.CRDater1.BackgroundImage = CType(resources.GetObject("CRDater1.BackgroundImage"), System.Drawing.Image)
        Me.CRDater1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRDater1.Location = New System.Drawing.Point(157, 39)
        Me.CRDater1.Name = "CRDater1"
        Me.CRDater1.Size = New System.Drawing.Size(19, 19)
        Me.CRDater1.TabIndex = 2
        '
        'PL1
        '
        Me.PL1.AutoRedraw = True
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(259, 6)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 34
        '
        'txDataFinal
        '
        Me.txDataFinal.ClipMode = CType(1, VBLibrary.MSMask.ClipModeConstants)
        Me.txDataFinal.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txDataFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDataFinal.HidePromptOnLeave = True
        Me.txDataFinal.Location = New System.Drawing.Point(76, 63)
        Me.txDataFinal.Mask = "##/##/####"
        Me.txDataFinal.Name = "txDataFinal"
        Me.txDataFinal.ResetOnPrompt = False
        Me.txDataFinal.ResetOnSpace = False
        Me.txDataFinal.Size = New System.Drawing.Size(75, 20)
        Me.txDataFinal.TabIndex = 3
        Me.txDataFinal.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txDataInicial
        '
        Me.txDataInicial.ClipMode = CType(1, VBLibrary.MSMask.ClipModeConstants)
        Me.txDataInicial.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txDataInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDataInicial.HidePromptOnLeave = True
        Me.txDataInicial.Location = New System.Drawing.Point(76, 38)
        Me.txDataInicial.Mask = "##/##/####"
        Me.txDataInicial.Name = "txDataInicial"
        Me.txDataInicial.ResetOnPrompt = False
        Me.txDataInicial.ResetOnSpace = False
        Me.txDataInicial.Size = New System.Drawing.Size(75, 20)
        Me.txDataInicial.TabIndex = 1
        Me.txDataInicial.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txCompetencia
        '
        Me.txCompetencia.ClipMode = CType(1, VBLibrary.MSMask.ClipModeConstants)
        Me.txCompetencia.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txCompetencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCompetencia.HidePromptOnLeave = True
        Me.txCompetencia.Location = New System.Drawing.Point(76, 13)
        Me.txCompetencia.Mask = "####\/##"
        Me.txCompetencia.Name = "txCompetencia"
        Me.txCompetencia.ResetOnPrompt = False
        Me.txCompetencia.ResetOnSpace = False
        Me.txCompetencia.Size = New System.Drawing.Size(61, 20)
        Me.txCompetencia.TabIndex = 0
        Me.txCompetencia.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(4, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 44
        Me.Label1.Text = "Competência"
        '
        'lblPeriodo
        '
        Me.lblPeriodo.BackColor = System.Drawing.SystemColors.Control
        Me.lblPeriodo.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.lblPeriodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriodo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPeriodo.Location = New System.Drawing.Point(144, 13)
        Me.lblPeriodo.Name = "lblPeriodo"
        Me.lblPeriodo.Size = New System.Drawing.Size(137, 20)
        Me.lblPeriodo.TabIndex = 43
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(13, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "Data Inicial"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(18, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "Data Final"
        '
        'FrameSalvaCons
        '
        Me.FrameSalvaCons.BackColor = System.Drawing.SystemColors.Control
        Me.FrameSalvaCons.Controls.Add(Me.TxNome)
        Me.FrameSalvaCons.Controls.Add(Me.TxCodigo)
        Me.FrameSalvaCons.Controls.Add(Me.Grid)
        Me.FrameSalvaCons.Controls.Add(Me.CRTBAR2)
        Me.FrameSalvaCons.Controls.Add(Me.VB6Label1)
        Me.FrameSalvaCons.Controls.Add(Me.VB6Label2)
        Me.FrameSalvaCons.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameSalvaCons.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameSalvaCons.Location = New System.Drawing.Point(111, 579)
        Me.FrameSalvaCons.Name = "FrameSalvaCons"
        Me.FrameSalvaCons.Size = New System.Drawing.Size(441, 325)
        Me.FrameSalvaCons.TabIndex = 26
        Me.FrameSalvaCons.TabStop = False
        Me.FrameSalvaCons.Text = "Salva Consulta como"
        Me.FrameSalvaCons.Visible = False
        '
        'TxNome
        '
        Me.TxNome.Enabled = False
        Me.TxNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxNome.Location = New System.Drawing.Point(88, 294)
        Me.TxNome.MaxLength = 40
        Me.TxNome.Name = "TxNome"
        Me.TxNome.Size = New System.Drawing.Size(329, 20)
        Me.TxNome.TabIndex = 13
        '
        'TxCodigo
        '
        Me.TxCodigo.Enabled = False
        Me.TxCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxCodigo.Location = New System.Drawing.Point(88, 270)
        Me.TxCodigo.Name = "TxCodigo"
        Me.TxCodigo.Size = New System.Drawing.Size(97, 20)
        Me.TxCodigo.TabIndex = 12
        '
        'Grid
        '
        Me.Grid.AllowBigSelection = False
        Me.Grid.Appearance = CType(0, VBLibrary.MSFlexGridLib.AppearanceSettings)
        Me.Grid.BackColorBkg = System.Drawing.Color.Empty
        Me.Grid.BackColorFixed = System.Drawing.Color.Empty
        Me.Grid.BackColorSel = System.Drawing.Color.Empty
        Me.Grid.BorderStyle = CType(0, VBLibrary.MSFlexGridLib.BorderStyleSettings)
        Me.Grid.FixedCols = 0
        Me.Grid.FocusRect = CType(0, VBLibrary.MSFlexGridLib.FocusRectSettings)
        Me.Grid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.ForeColorFixed = System.Drawing.Color.Empty
        Me.Grid.ForeColorSel = System.Drawing.Color.Empty
        Me.Grid.FormatString = Nothing
        Me.Grid.GridColor = System.Drawing.Color.Empty
        Me.Grid.GridColorFixed = System.Drawing.Color.Empty
        Me.Grid.GridLines = CType(0, VBLibrary.MSFlexGridLib.GridLineSettings)
        Me.Grid.GridLinesFixed = CType(0, VBLibrary.MSFlexGridLib.GridLineSettings)
        Me.Grid.GridLineWidth = CType(0, Short)
        Me.Grid.HighLight = CType(0, VBLibrary.MSFlexGridLib.HighLightSettings)
        Me.Grid.Location = New System.Drawing.Point(8, 56)
        Me.Grid.Name = "Grid"
        Me.Grid.Redraw = False
        Me.Grid.Size = New System.Drawing.Size(425, 209)
        Me.Grid.TabIndex = 14
        '
        'CRTBAR2
        '
        Me.CRTBAR2.AutoRedraw = True
        Me.CRTBAR2.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR2.Location = New System.Drawing.Point(8, 24)
        Me.CRTBAR2.Name = "CRTBAR2"
        Me.CRTBAR2.Size = New System.Drawing.Size(507, 39)
        Me.CRTBAR2.TabIndex = 15
        '
        'VB6Label1
        '
        Me.VB6Label1.BackColor = System.Drawing.SystemColors.Control
        Me.VB6Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VB6Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.VB6Label1.Location = New System.Drawing.Point(26, 296)
        Me.VB6Label1.Name = "VB6Label1"
        Me.VB6Label1.Size = New System.Drawing.Size(57, 17)
        Me.VB6Label1.TabIndex = 17
        Me.VB6Label1.Text = "Descrição"
        Me.VB6Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VB6Label2
        '
        Me.VB6Label2.BackColor = System.Drawing.SystemColors.Control
        Me.VB6Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VB6Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.VB6Label2.Location = New System.Drawing.Point(44, 272)
        Me.VB6Label2.Name = "VB6Label2"
        Me.VB6Label2.Size = New System.Drawing.Size(41, 17)
        Me.VB6Label2.TabIndex = 16
        Me.VB6Label2.Text = "Código"
        Me.VB6Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'stBar
        '
        Me.stBar.Location = New System.Drawing.Point(0, 579)
        Me.stBar.Name = "stBar"
        Me.stBar.Size = New System.Drawing.Size(2, 2)
        Me.stBar.StatusStrip = Me.stBar_Control
        '
        'stBar_Control
        '
        Me.stBar_Control.BackColor = System.Drawing.SystemColors.Control
        Me.stBar_Control.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Control.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stBar_Panel1})
        Me.stBar_Control.Location = New System.Drawing.Point(0, 579)
        Me.stBar_Control.Name = "stBar_Control"
        Me.stBar_Control.ShowItemToolTips = True
        Me.stBar_Control.Size = New System.Drawing.Size(653, 22)
        Me.stBar_Control.TabIndex = 22
        '
        'stBar_Panel1
        '
        Me.stBar_Panel1.AutoSize = False
        Me.stBar_Panel1.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stBar_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel1.DoubleClickEnabled = True
        Me.stBar_Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel1.Name = "stBar_Panel1"
        Me.stBar_Panel1.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel1.Tag = "AutoSize" & Global.Microsoft.VisualBasic.ChrW(13) & "1" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel1.ToolTipText = "Barra de mensagens"
        '
        'picTitulo
        '
        Me.picTitulo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.picTitulo.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.picTitulo.Controls.Add(Me.lblTitulo)
        Me.picTitulo.Controls.Add(Me.lblSubtitulo)
        Me.picTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.picTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picTitulo.Location = New System.Drawing.Point(0, 0)
        Me.picTitulo.Name = "picTitulo"
        Me.picTitulo.Size = New System.Drawing.Size(653, 49)
        Me.picTitulo.TabIndex = 19
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitulo.BackStyle = CType(0, VBLibrary.VB6BackStyleConstants)
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitulo.Location = New System.Drawing.Point(12, 8)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(93, 13)
        Me.lblTitulo.TabIndex = 20
        Me.lblTitulo.Text = "Processamento"
        '
        'lblSubtitulo
        '
        Me.lblSubtitulo.AutoSize = True
        Me.lblSubtitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblSubtitulo.BackStyle = CType(0, VBLibrary.VB6BackStyleConstants)
        Me.lblSubtitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubtitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSubtitulo.Location = New System.Drawing.Point(28, 28)
        Me.lblSubtitulo.Name = "lblSubtitulo"
        Me.lblSubtitulo.Size = New System.Drawing.Size(271, 13)
        Me.lblSubtitulo.TabIndex = 21
        Me.lblSubtitulo.Text = "Processa marcações importadas do AFD. Gera o AFD-T"
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = CType(1, VBLibrary.VBRUN.AlignConstants)
        Me.CRTBAR1.AutoRedraw = True
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(653, 39)
        Me.CRTBAR1.TabIndex = 18
        '
        'frmConsulta
        '
        Me.frmConsulta.BackColor = System.Drawing.SystemColors.Control
        Me.frmConsulta.Controls.Add(Me.cmdInicializa)
        Me.frmConsulta.Controls.Add(Me.TxNomeConsulta)
        Me.frmConsulta.Controls.Add(Me.cmdPlist_002)
        Me.frmConsulta.Controls.Add(Me.TxCodConsulta)
        Me.frmConsulta.Controls.Add(Me.cmdSalva)
        Me.frmConsulta.Controls.Add(Me.SSTab)
        Me.frmConsulta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmConsulta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmConsulta.Location = New System.Drawing.Point(8, 213)
        Me.frmConsulta.Name = "frmConsulta"
        Me.frmConsulta.Size = New System.Drawing.Size(638, 363)
        Me.frmConsulta.TabIndex = 24
        Me.frmConsulta.TabStop = False
        Me.frmConsulta.Text = "Consulta predefinida"
        '
        'cmdInicializa
        '
        Me.cmdInicializa.BackColor = System.Drawing.SystemColors.Control
        Me.cmdInicializa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInicializa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdInicializa.Location = New System.Drawing.Point(468, 19)
        Me.cmdInicializa.Name = "cmdInicializa"
        Me.cmdInicializa.Size = New System.Drawing.Size(89, 23)
        Me.cmdInicializa.TabIndex = 26
        Me.cmdInicializa.Text = "Inicializa Filtros"
        Me.cmdInicializa.UseVisualStyleBackColor = False
        '
        'TxNomeConsulta
        '
        Me.TxNomeConsulta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxNomeConsulta.Location = New System.Drawing.Point(103, 20)
        Me.TxNomeConsulta.Name = "TxNomeConsulta"
        Me.TxNomeConsulta.ReadOnly = True
        Me.TxNomeConsulta.Size = New System.Drawing.Size(302, 20)
        Me.TxNomeConsulta.TabIndex = 24
        '
        'cmdPlist_002
        '
        Me.cmdPlist_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_002.Location = New System.Drawing.Point(75, 19)
        Me.cmdPlist_002.Name = "cmdPlist_002"
        Me.cmdPlist_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_002.TabIndex = 23
        Me.cmdPlist_002.Text = "..."
        Me.cmdPlist_002.UseVisualStyleBackColor = False
        '
        'TxCodConsulta
        '
        Me.TxCodConsulta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxCodConsulta.Location = New System.Drawing.Point(8, 20)
        Me.TxCodConsulta.Name = "TxCodConsulta"
        Me.TxCodConsulta.ReadOnly = True
        Me.TxCodConsulta.Size = New System.Drawing.Size(65, 20)
        Me.TxCodConsulta.TabIndex = 22
        '
        'cmdSalva
        '
        Me.cmdSalva.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSalva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSalva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSalva.Location = New System.Drawing.Point(408, 19)
        Me.cmdSalva.Name = "cmdSalva"
        Me.cmdSalva.Size = New System.Drawing.Size(56, 23)
        Me.cmdSalva.TabIndex = 21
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
        Me.SSTab.Location = New System.Drawing.Point(7, 51)
        Me.SSTab.Multiline = True
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.ShowToolTips = True
        Me.SSTab.Size = New System.Drawing.Size(623, 306)
        Me.SSTab.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab.Tab = CType(0, Short)
        Me.SSTab.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab.TabIndex = 25
        Me.SSTab.TabMaxWidth = 0.0!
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
        Me.SSTab_TabPage0.Size = New System.Drawing.Size(615, 278)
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
        Me.lstFilial.Size = New System.Drawing.Size(599, 228)
        Me.lstFilial.TabIndex = 34
        '
        'Command3
        '
        Me.Command3.BackColor = System.Drawing.SystemColors.Control
        Me.Command3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Location = New System.Drawing.Point(502, 246)
        Me.Command3.Name = "Command3"
        Me.Command3.Size = New System.Drawing.Size(105, 21)
        Me.Command3.TabIndex = 33
        Me.Command3.Text = "Seleciona Todas"
        Me.Command3.UseVisualStyleBackColor = False
        '
        'Command4
        '
        Me.Command4.BackColor = System.Drawing.SystemColors.Control
        Me.Command4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command4.Location = New System.Drawing.Point(388, 246)
        Me.Command4.Name = "Command4"
        Me.Command4.Size = New System.Drawing.Size(105, 21)
        Me.Command4.TabIndex = 32
        Me.Command4.Text = "Desmarca Todos"
        Me.Command4.UseVisualStyleBackColor = False
        '
        'SSTab_TabPage1
        '
        Me.SSTab_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage1.Controls.Add(Me.lstLotacao)
        Me.SSTab_TabPage1.Controls.Add(Me.chkDesabilitadas)
        Me.SSTab_TabPage1.Controls.Add(Me.cmdMarca)
        Me.SSTab_TabPage1.Controls.Add(Me.cmdDesmarca)
        Me.SSTab_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage1.Name = "SSTab_TabPage1"
        Me.SSTab_TabPage1.Size = New System.Drawing.Size(615, 278)
        Me.SSTab_TabPage1.TabIndex = 1
        Me.SSTab_TabPage1.Text = "Lotação"
        '
        'lstLotacao
        '
        Me.lstLotacao.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstLotacao.ItemHeight = 14
        Me.lstLotacao.Location = New System.Drawing.Point(8, 12)
        Me.lstLotacao.Name = "lstLotacao"
        Me.lstLotacao.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstLotacao.Size = New System.Drawing.Size(599, 228)
        Me.lstLotacao.TabIndex = 35
        '
        'chkDesabilitadas
        '
        Me.chkDesabilitadas.BackColor = System.Drawing.SystemColors.Control
        Me.chkDesabilitadas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDesabilitadas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDesabilitadas.Location = New System.Drawing.Point(8, 246)
        Me.chkDesabilitadas.Name = "chkDesabilitadas"
        Me.chkDesabilitadas.Size = New System.Drawing.Size(219, 17)
        Me.chkDesabilitadas.TabIndex = 36
        Me.chkDesabilitadas.Text = "Visualiza Lotações Desabilitadas"
        Me.chkDesabilitadas.UseVisualStyleBackColor = False
        '
        'cmdMarca
        '
        Me.cmdMarca.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMarca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMarca.Location = New System.Drawing.Point(502, 246)
        Me.cmdMarca.Name = "cmdMarca"
        Me.cmdMarca.Size = New System.Drawing.Size(105, 21)
        Me.cmdMarca.TabIndex = 37
        Me.cmdMarca.Text = "Seleciona Todas"
        Me.cmdMarca.UseVisualStyleBackColor = False
        '
        'cmdDesmarca
        '
        Me.cmdDesmarca.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmarca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmarca.Location = New System.Drawing.Point(388, 246)
        Me.cmdDesmarca.Name = "cmdDesmarca"
        Me.cmdDesmarca.Size = New System.Drawing.Size(105, 21)
        Me.cmdDesmarca.TabIndex = 38
        Me.cmdDesmarca.Text = "Desmarca Todos"
        Me.cmdDesmarca.UseVisualStyleBackColor = False
        '
        'SSTab_TabPage2
        '
        Me.SSTab_TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage2.Controls.Add(Me.Check1)
        Me.SSTab_TabPage2.Controls.Add(Me.LstCargo)
        Me.SSTab_TabPage2.Controls.Add(Me.Command1)
        Me.SSTab_TabPage2.Controls.Add(Me.Command2)
        Me.SSTab_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab_TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage2.Name = "SSTab_TabPage2"
        Me.SSTab_TabPage2.Size = New System.Drawing.Size(615, 278)
        Me.SSTab_TabPage2.TabIndex = 2
        Me.SSTab_TabPage2.Text = "Cargo"
        '
        'Check1
        '
        Me.Check1.BackColor = System.Drawing.SystemColors.Control
        Me.Check1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check1.Location = New System.Drawing.Point(8, 246)
        Me.Check1.Name = "Check1"
        Me.Check1.Size = New System.Drawing.Size(209, 17)
        Me.Check1.TabIndex = 39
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
        Me.LstCargo.Size = New System.Drawing.Size(599, 228)
        Me.LstCargo.TabIndex = 40
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(502, 246)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(105, 21)
        Me.Command1.TabIndex = 41
        Me.Command1.Text = "Seleciona Todas"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(388, 246)
        Me.Command2.Name = "Command2"
        Me.Command2.Size = New System.Drawing.Size(105, 21)
        Me.Command2.TabIndex = 42
        Me.Command2.Text = "Desmarca Todos"
        Me.Command2.UseVisualStyleBackColor = False
        '
        'SSTab_TabPage3
        '
        Me.SSTab_TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage3.Controls.Add(Me.Command6)
        Me.SSTab_TabPage3.Controls.Add(Me.Command5)
        Me.SSTab_TabPage3.Controls.Add(Me.LstEscala)
        Me.SSTab_TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab_TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage3.Name = "SSTab_TabPage3"
        Me.SSTab_TabPage3.Size = New System.Drawing.Size(615, 278)
        Me.SSTab_TabPage3.TabIndex = 3
        Me.SSTab_TabPage3.Text = "Escala"
        '
        'Command6
        '
        Me.Command6.BackColor = System.Drawing.SystemColors.Control
        Me.Command6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command6.Location = New System.Drawing.Point(388, 246)
        Me.Command6.Name = "Command6"
        Me.Command6.Size = New System.Drawing.Size(105, 21)
        Me.Command6.TabIndex = 43
        Me.Command6.Text = "Desmarca Todos"
        Me.Command6.UseVisualStyleBackColor = False
        '
        'Command5
        '
        Me.Command5.BackColor = System.Drawing.SystemColors.Control
        Me.Command5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command5.Location = New System.Drawing.Point(502, 246)
        Me.Command5.Name = "Command5"
        Me.Command5.Size = New System.Drawing.Size(105, 21)
        Me.Command5.TabIndex = 44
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
        Me.LstEscala.Size = New System.Drawing.Size(599, 228)
        Me.LstEscala.TabIndex = 45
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
        Me.SSTab_TabPage4.Size = New System.Drawing.Size(615, 278)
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
        Me.LstSuperv.Size = New System.Drawing.Size(599, 228)
        Me.LstSuperv.TabIndex = 46
        '
        'Command9
        '
        Me.Command9.BackColor = System.Drawing.SystemColors.Control
        Me.Command9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command9.Location = New System.Drawing.Point(502, 246)
        Me.Command9.Name = "Command9"
        Me.Command9.Size = New System.Drawing.Size(105, 21)
        Me.Command9.TabIndex = 47
        Me.Command9.Text = "Seleciona Todas"
        Me.Command9.UseVisualStyleBackColor = False
        '
        'Command10
        '
        Me.Command10.BackColor = System.Drawing.SystemColors.Control
        Me.Command10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command10.Location = New System.Drawing.Point(388, 246)
        Me.Command10.Name = "Command10"
        Me.Command10.Size = New System.Drawing.Size(105, 21)
        Me.Command10.TabIndex = 48
        Me.Command10.Text = "Desmarca Todos"
        Me.Command10.UseVisualStyleBackColor = False
        '
        'SSTab_TabPage5
        '
        Me.SSTab_TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage5.Controls.Add(Me.Command8)
        Me.SSTab_TabPage5.Controls.Add(Me.Command7)
        Me.SSTab_TabPage5.Controls.Add(Me.LstHorario)
        Me.SSTab_TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage5.Name = "SSTab_TabPage5"
        Me.SSTab_TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.SSTab_TabPage5.Size = New System.Drawing.Size(615, 278)
        Me.SSTab_TabPage5.TabIndex = 5
        Me.SSTab_TabPage5.Text = "Horário"
        '
        'Command8
        '
        Me.Command8.BackColor = System.Drawing.SystemColors.Control
        Me.Command8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command8.Location = New System.Drawing.Point(388, 246)
        Me.Command8.Name = "Command8"
        Me.Command8.Size = New System.Drawing.Size(105, 21)
        Me.Command8.TabIndex = 82
        Me.Command8.Text = "Desmarca Todos"
        Me.Command8.UseVisualStyleBackColor = False
        '
        'Command7
        '
        Me.Command7.BackColor = System.Drawing.SystemColors.Control
        Me.Command7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command7.Location = New System.Drawing.Point(502, 246)
        Me.Command7.Name = "Command7"
        Me.Command7.Size = New System.Drawing.Size(105, 21)
        Me.Command7.TabIndex = 81
        Me.Command7.Text = "Seleciona Todas"
        Me.Command7.UseVisualStyleBackColor = False
        '
        'LstHorario
        '
        Me.LstHorario.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstHorario.ItemHeight = 14
        Me.LstHorario.Location = New System.Drawing.Point(8, 12)
        Me.LstHorario.Name = "LstHorario"
        Me.LstHorario.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.LstHorario.Size = New System.Drawing.Size(599, 228)
        Me.LstHorario.TabIndex = 80
        '
        'SSTab_TabPage6
        '
        Me.SSTab_TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage6.Controls.Add(Me.ListColab)
        Me.SSTab_TabPage6.Controls.Add(Me.Frame3)
        Me.SSTab_TabPage6.Controls.Add(Me.VB6CommandButton1)
        Me.SSTab_TabPage6.Controls.Add(Me.VB6CommandButton2)
        Me.SSTab_TabPage6.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage6.Name = "SSTab_TabPage6"
        Me.SSTab_TabPage6.Size = New System.Drawing.Size(615, 278)
        Me.SSTab_TabPage6.TabIndex = 6
        Me.SSTab_TabPage6.Text = "Colaboradores"
        '
        'ListColab
        '
        Me.ListColab.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListColab.ItemHeight = 14
        Me.ListColab.Location = New System.Drawing.Point(8, 12)
        Me.ListColab.Name = "ListColab"
        Me.ListColab.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.ListColab.Size = New System.Drawing.Size(599, 228)
        Me.ListColab.TabIndex = 81
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.opOrdem_001)
        Me.Frame3.Controls.Add(Me.opOrdem_000)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(8, 240)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(217, 35)
        Me.Frame3.TabIndex = 49
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Ordem"
        '
        'opOrdem_001
        '
        Me.opOrdem_001.BackColor = System.Drawing.SystemColors.Control
        Me.opOrdem_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opOrdem_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opOrdem_001.Location = New System.Drawing.Point(120, 12)
        Me.opOrdem_001.Name = "opOrdem_001"
        Me.opOrdem_001.Size = New System.Drawing.Size(84, 18)
        Me.opOrdem_001.TabIndex = 47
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
        Me.opOrdem_000.Location = New System.Drawing.Point(24, 12)
        Me.opOrdem_000.Name = "opOrdem_000"
        Me.opOrdem_000.Size = New System.Drawing.Size(84, 18)
        Me.opOrdem_000.TabIndex = 46
        Me.opOrdem_000.TabStop = True
        Me.opOrdem_000.Text = "Alfabética"
        Me.opOrdem_000.UseVisualStyleBackColor = False
        '
        'VB6CommandButton1
        '
        Me.VB6CommandButton1.BackColor = System.Drawing.SystemColors.Control
        Me.VB6CommandButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VB6CommandButton1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.VB6CommandButton1.Location = New System.Drawing.Point(388, 246)
        Me.VB6CommandButton1.Name = "VB6CommandButton1"
        Me.VB6CommandButton1.Size = New System.Drawing.Size(105, 21)
        Me.VB6CommandButton1.TabIndex = 47
        Me.VB6CommandButton1.Text = "Desmarca Todos"
        Me.VB6CommandButton1.UseVisualStyleBackColor = False
        '
        'VB6CommandButton2
        '
        Me.VB6CommandButton2.BackColor = System.Drawing.SystemColors.Control
        Me.VB6CommandButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VB6CommandButton2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.VB6CommandButton2.Location = New System.Drawing.Point(502, 246)
        Me.VB6CommandButton2.Name = "VB6CommandButton2"
        Me.VB6CommandButton2.Size = New System.Drawing.Size(105, 21)
        Me.VB6CommandButton2.TabIndex = 46
        Me.VB6CommandButton2.Text = "Seleciona Todas"
        Me.VB6CommandButton2.UseVisualStyleBackColor = False
        '
        'f77ProcessaMarcacaoNew
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = CType(1, VBLibrary.VBRUN.FormBorderStyleConstants)
        Me.ClientSize = New System.Drawing.Size(653, 601)
        Me.Controls.Add(Me.FrameSalvaCons)
        Me.Controls.Add(Me.frmConsulta)
        Me.Controls.Add(Me.stBar)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.picTitulo)
        Me.Controls.Add(Me.FrameProcessamento)
        Me.Controls.Add(Me.stBar_Control)
        Me.HelpContextID = 200305100
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77ProcessaMarcacaoNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Operação"
        Me.FrameProcessamento.ResumeLayout(False)
        Me.FrameProcessamento.PerformLayout()
        CType(Me.CRDater2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRDater1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameSalvaCons.ResumeLayout(False)
        Me.FrameSalvaCons.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTBAR2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stBar_Control.ResumeLayout(False)
        Me.stBar_Control.PerformLayout()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picTitulo.ResumeLayout(False)
        Me.picTitulo.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmConsulta.ResumeLayout(False)
        Me.frmConsulta.PerformLayout()
        CType(Me.SSTab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab.ResumeLayout(False)
        Me.SSTab_TabPage0.ResumeLayout(False)
        Me.SSTab_TabPage1.ResumeLayout(False)
        Me.SSTab_TabPage2.ResumeLayout(False)
        Me.SSTab_TabPage3.ResumeLayout(False)
        Me.SSTab_TabPage4.ResumeLayout(False)
        Me.SSTab_TabPage5.ResumeLayout(False)
        Me.SSTab_TabPage6.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
