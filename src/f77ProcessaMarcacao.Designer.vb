<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77ProcessaMarcacao
#Region "Código gerado pelo Windows Form Designer"

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents FrameProcessamento As VBLibrary.VB6Frame
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents lblDiaPonto As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents lblRubFaltas As VBLibrary.VB6Label
    Public WithEvents cmdProcessa As VBLibrary.VB6CommandButton
    Public WithEvents frCrachas As VBLibrary.VB6Frame
    Public WithEvents cmdBuscaCracha_000 As VBLibrary.VB6CommandButton
    Public WithEvents txCrachaI As VBLibrary.VB6TextBox
    Public WithEvents txCrachaF As VBLibrary.VB6TextBox
    Public WithEvents cmdBuscaCracha_001 As VBLibrary.VB6CommandButton
    Public cmdBuscaCracha As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public WithEvents chkPorMatricula As VBLibrary.VB6CheckBox
    Public WithEvents chkDesfazerAbonos As VBLibrary.VB6CheckBox
    Public WithEvents chkInterrompe As VBLibrary.VB6CheckBox
    Public WithEvents chkDesconsideradas As VBLibrary.VB6CheckBox
    Public WithEvents chkDesfazerDigitadas As VBLibrary.VB6CheckBox
    Public WithEvents CRDater2 As CRDater80.CRDater
    Public WithEvents CRDater1 As CRDater80.CRDater
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents CRLOT1 As CRSelLot80.CRLOT
    Public WithEvents CRFILIAL1 As CRSelFilial80.CRFILIAL
    Public WithEvents txDataFinal As VBLibrary.VB6MaskEdBox
    Public WithEvents txDataInicial As VBLibrary.VB6MaskEdBox
    Public WithEvents txCompetencia As VBLibrary.VB6MaskEdBox
    Public WithEvents frMatriculas As VBLibrary.VB6Frame
    Public WithEvents txMatrF As VBLibrary.VB6TextBox
    Public WithEvents txMatrI As VBLibrary.VB6TextBox
    Public WithEvents cmdPlist_000 As VBLibrary.VB6CommandButton
    Public WithEvents cmdPlist_001 As VBLibrary.VB6CommandButton
    Public cmdPlist As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public WithEvents CRTPES1 As CRTPes80.CRTPES
    Public WithEvents Label9 As VBLibrary.VB6Label
    Public WithEvents Label10 As VBLibrary.VB6Label
    Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents lblPeriodo As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents stBar As VBLibrary.VB6StatusBar
    Public WithEvents picTitulo As VBLibrary.VB6PictureBox
    Public WithEvents lblSubtitulo As VBLibrary.VB6Label
    Public WithEvents lblTitulo As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents stBar_Control As System.Windows.Forms.StatusStrip
    Public WithEvents stBar_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents chkReprocDigAbon As VBLibrary.VB6CheckBox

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

    'NOTA: o procedimento abaixo é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77ProcessaMarcacao))
        Me.FrameProcessamento = New VBLibrary.VB6Frame()
        Me.chkReprocDigAbon = New VBLibrary.VB6CheckBox()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.lblDiaPonto = New VBLibrary.VB6Label()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.lblRubFaltas = New VBLibrary.VB6Label()
        Me.cmdProcessa = New VBLibrary.VB6CommandButton()
        Me.frCrachas = New VBLibrary.VB6Frame()
        Me.cmdBuscaCracha_000 = New VBLibrary.VB6CommandButton()
        Me.txCrachaI = New VBLibrary.VB6TextBox()
        Me.txCrachaF = New VBLibrary.VB6TextBox()
        Me.cmdBuscaCracha_001 = New VBLibrary.VB6CommandButton()
        Me.chkPorMatricula = New VBLibrary.VB6CheckBox()
        Me.chkDesfazerAbonos = New VBLibrary.VB6CheckBox()
        Me.chkInterrompe = New VBLibrary.VB6CheckBox()
        Me.chkDesconsideradas = New VBLibrary.VB6CheckBox()
        Me.chkDesfazerDigitadas = New VBLibrary.VB6CheckBox()
        Me.txDataFinal = New VBLibrary.VB6MaskEdBox()
        Me.txDataInicial = New VBLibrary.VB6MaskEdBox()
        Me.txCompetencia = New VBLibrary.VB6MaskEdBox()
        Me.frMatriculas = New VBLibrary.VB6Frame()
        Me.txMatrF = New VBLibrary.VB6TextBox()
        Me.txMatrI = New VBLibrary.VB6TextBox()
        Me.cmdPlist_000 = New VBLibrary.VB6CommandButton()
        Me.cmdPlist_001 = New VBLibrary.VB6CommandButton()
        Me.Label9 = New VBLibrary.VB6Label()
        Me.Label10 = New VBLibrary.VB6Label()
        Me.Label11 = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.lblPeriodo = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.stBar = New VBLibrary.VB6StatusBar()
        Me.stBar_Control = New System.Windows.Forms.StatusStrip()
        Me.stBar_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.picTitulo = New VBLibrary.VB6PictureBox()
        Me.lblTitulo = New VBLibrary.VB6Label()
        Me.lblSubtitulo = New VBLibrary.VB6Label()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.CRDater2 = New CRDater80.CRDater()
        Me.CRDater1 = New CRDater80.CRDater()
        Me.PL1 = New CRPLst80.PL()
        Me.CRLOT1 = New CRSelLot80.CRLOT()
        Me.CRFILIAL1 = New CRSelFilial80.CRFILIAL()
        Me.CRTPES1 = New CRTPes80.CRTPES()
        Me.FrameProcessamento.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.frCrachas.SuspendLayout()
        Me.frMatriculas.SuspendLayout()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stBar_Control.SuspendLayout()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picTitulo.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRDater2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRDater1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRLOT1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRFILIAL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTPES1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrameProcessamento
        '
        Me.FrameProcessamento.BackColor = System.Drawing.SystemColors.Control
        Me.FrameProcessamento.Controls.Add(Me.chkReprocDigAbon)
        Me.FrameProcessamento.Controls.Add(Me.Frame1)
        Me.FrameProcessamento.Controls.Add(Me.cmdProcessa)
        Me.FrameProcessamento.Controls.Add(Me.frCrachas)
        Me.FrameProcessamento.Controls.Add(Me.chkPorMatricula)
        Me.FrameProcessamento.Controls.Add(Me.chkDesfazerAbonos)
        Me.FrameProcessamento.Controls.Add(Me.chkInterrompe)
        Me.FrameProcessamento.Controls.Add(Me.chkDesconsideradas)
        Me.FrameProcessamento.Controls.Add(Me.chkDesfazerDigitadas)
        Me.FrameProcessamento.Controls.Add(Me.CRDater2)
        Me.FrameProcessamento.Controls.Add(Me.CRDater1)
        Me.FrameProcessamento.Controls.Add(Me.PL1)
        Me.FrameProcessamento.Controls.Add(Me.CRLOT1)
        Me.FrameProcessamento.Controls.Add(Me.CRFILIAL1)
        Me.FrameProcessamento.Controls.Add(Me.txDataFinal)
        Me.FrameProcessamento.Controls.Add(Me.txDataInicial)
        Me.FrameProcessamento.Controls.Add(Me.txCompetencia)
        Me.FrameProcessamento.Controls.Add(Me.frMatriculas)
        Me.FrameProcessamento.Controls.Add(Me.Label1)
        Me.FrameProcessamento.Controls.Add(Me.lblPeriodo)
        Me.FrameProcessamento.Controls.Add(Me.Label2)
        Me.FrameProcessamento.Controls.Add(Me.Label3)
        Me.FrameProcessamento.Controls.Add(Me.Label7)
        Me.FrameProcessamento.Controls.Add(Me.Label8)
        Me.FrameProcessamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameProcessamento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameProcessamento.Location = New System.Drawing.Point(8, 88)
        Me.FrameProcessamento.Name = "FrameProcessamento"
        Me.FrameProcessamento.Size = New System.Drawing.Size(425, 449)
        Me.FrameProcessamento.TabIndex = 23
        Me.FrameProcessamento.TabStop = False
        '
        'chkReprocDigAbon
        '
        Me.chkReprocDigAbon.BackColor = System.Drawing.SystemColors.Control
        Me.chkReprocDigAbon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReprocDigAbon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReprocDigAbon.Location = New System.Drawing.Point(30, 169)
        Me.chkReprocDigAbon.Name = "chkReprocDigAbon"
        Me.chkReprocDigAbon.Size = New System.Drawing.Size(187, 17)
        Me.chkReprocDigAbon.TabIndex = 46
        Me.chkReprocDigAbon.Text = "Reprocessa digitadas com abono"
        Me.chkReprocDigAbon.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.lblDiaPonto)
        Me.Frame1.Controls.Add(Me.Label6)
        Me.Frame1.Controls.Add(Me.lblRubFaltas)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 16)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(411, 43)
        Me.Frame1.TabIndex = 33
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Parâmetros"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(142, 13)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Dia de fechamanto do ponto"
        '
        'lblDiaPonto
        '
        Me.lblDiaPonto.BackColor = System.Drawing.SystemColors.Control
        Me.lblDiaPonto.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.lblDiaPonto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaPonto.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDiaPonto.Location = New System.Drawing.Point(156, 16)
        Me.lblDiaPonto.Name = "lblDiaPonto"
        Me.lblDiaPonto.Size = New System.Drawing.Size(45, 17)
        Me.lblDiaPonto.TabIndex = 36
        Me.lblDiaPonto.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(207, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(147, 13)
        Me.Label6.TabIndex = 35
        Me.Label6.Text = "Rubrica do contador de faltas"
        '
        'lblRubFaltas
        '
        Me.lblRubFaltas.BackColor = System.Drawing.SystemColors.Control
        Me.lblRubFaltas.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.lblRubFaltas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRubFaltas.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblRubFaltas.Location = New System.Drawing.Point(360, 17)
        Me.lblRubFaltas.Name = "lblRubFaltas"
        Me.lblRubFaltas.Size = New System.Drawing.Size(45, 17)
        Me.lblRubFaltas.TabIndex = 34
        Me.lblRubFaltas.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdProcessa
        '
        Me.cmdProcessa.BackColor = System.Drawing.SystemColors.Control
        Me.cmdProcessa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProcessa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdProcessa.Location = New System.Drawing.Point(334, 412)
        Me.cmdProcessa.Name = "cmdProcessa"
        Me.cmdProcessa.Size = New System.Drawing.Size(79, 22)
        Me.cmdProcessa.TabIndex = 17
        Me.cmdProcessa.Text = "&Processa"
        Me.cmdProcessa.UseVisualStyleBackColor = False
        '
        'frCrachas
        '
        Me.frCrachas.BackColor = System.Drawing.SystemColors.Control
        Me.frCrachas.Controls.Add(Me.cmdBuscaCracha_000)
        Me.frCrachas.Controls.Add(Me.txCrachaI)
        Me.frCrachas.Controls.Add(Me.txCrachaF)
        Me.frCrachas.Controls.Add(Me.cmdBuscaCracha_001)
        Me.frCrachas.Enabled = False
        Me.frCrachas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frCrachas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frCrachas.Location = New System.Drawing.Point(8, 364)
        Me.frCrachas.Name = "frCrachas"
        Me.frCrachas.Size = New System.Drawing.Size(290, 53)
        Me.frCrachas.TabIndex = 26
        Me.frCrachas.TabStop = False
        Me.frCrachas.Text = "Crachá"
        '
        'cmdBuscaCracha_000
        '
        Me.cmdBuscaCracha_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBuscaCracha_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBuscaCracha_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBuscaCracha_000.Location = New System.Drawing.Point(244, 23)
        Me.cmdBuscaCracha_000.Name = "cmdBuscaCracha_000"
        Me.cmdBuscaCracha_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdBuscaCracha_000.TabIndex = 29
        Me.cmdBuscaCracha_000.Text = "..."
        Me.cmdBuscaCracha_000.UseVisualStyleBackColor = False
        '
        'txCrachaI
        '
        Me.txCrachaI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCrachaI.Location = New System.Drawing.Point(32, 24)
        Me.txCrachaI.MaxLength = 20
        Me.txCrachaI.Name = "txCrachaI"
        Me.txCrachaI.Size = New System.Drawing.Size(209, 20)
        Me.txCrachaI.TabIndex = 16
        '
        'txCrachaF
        '
        Me.txCrachaF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCrachaF.Location = New System.Drawing.Point(248, 8)
        Me.txCrachaF.MaxLength = 20
        Me.txCrachaF.Name = "txCrachaF"
        Me.txCrachaF.Size = New System.Drawing.Size(18, 20)
        Me.txCrachaF.TabIndex = 28
        Me.txCrachaF.Visible = False
        '
        'cmdBuscaCracha_001
        '
        Me.cmdBuscaCracha_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBuscaCracha_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBuscaCracha_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBuscaCracha_001.Location = New System.Drawing.Point(264, 7)
        Me.cmdBuscaCracha_001.Name = "cmdBuscaCracha_001"
        Me.cmdBuscaCracha_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdBuscaCracha_001.TabIndex = 27
        Me.cmdBuscaCracha_001.Text = "..."
        Me.cmdBuscaCracha_001.UseVisualStyleBackColor = False
        Me.cmdBuscaCracha_001.Visible = False
        '
        'chkPorMatricula
        '
        Me.chkPorMatricula.BackColor = System.Drawing.SystemColors.Control
        Me.chkPorMatricula.Checked = True
        Me.chkPorMatricula.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPorMatricula.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPorMatricula.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPorMatricula.Location = New System.Drawing.Point(16, 261)
        Me.chkPorMatricula.Name = "chkPorMatricula"
        Me.chkPorMatricula.Size = New System.Drawing.Size(148, 17)
        Me.chkPorMatricula.TabIndex = 25
        Me.chkPorMatricula.Text = "Intervalo de Matrículas"
        Me.chkPorMatricula.UseVisualStyleBackColor = False
        '
        'chkDesfazerAbonos
        '
        Me.chkDesfazerAbonos.BackColor = System.Drawing.SystemColors.Control
        Me.chkDesfazerAbonos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDesfazerAbonos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDesfazerAbonos.Location = New System.Drawing.Point(30, 119)
        Me.chkDesfazerAbonos.Name = "chkDesfazerAbonos"
        Me.chkDesfazerAbonos.Size = New System.Drawing.Size(178, 17)
        Me.chkDesfazerAbonos.TabIndex = 5
        Me.chkDesfazerAbonos.Text = "Deseja desfazer os abonos"
        Me.chkDesfazerAbonos.UseVisualStyleBackColor = False
        '
        'chkInterrompe
        '
        Me.chkInterrompe.BackColor = System.Drawing.SystemColors.Control
        Me.chkInterrompe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInterrompe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkInterrompe.Location = New System.Drawing.Point(12, 424)
        Me.chkInterrompe.Name = "chkInterrompe"
        Me.chkInterrompe.Size = New System.Drawing.Size(176, 17)
        Me.chkInterrompe.TabIndex = 24
        Me.chkInterrompe.Text = "Interrompe em caso de erro"
        Me.chkInterrompe.UseVisualStyleBackColor = False
        '
        'chkDesconsideradas
        '
        Me.chkDesconsideradas.BackColor = System.Drawing.SystemColors.Control
        Me.chkDesconsideradas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDesconsideradas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDesconsideradas.Location = New System.Drawing.Point(30, 135)
        Me.chkDesconsideradas.Name = "chkDesconsideradas"
        Me.chkDesconsideradas.Size = New System.Drawing.Size(302, 17)
        Me.chkDesconsideradas.TabIndex = 6
        Me.chkDesconsideradas.Text = "Processa marcações desconsideradas pelo usuário"
        Me.chkDesconsideradas.UseVisualStyleBackColor = False
        '
        'chkDesfazerDigitadas
        '
        Me.chkDesfazerDigitadas.BackColor = System.Drawing.SystemColors.Control
        Me.chkDesfazerDigitadas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDesfazerDigitadas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDesfazerDigitadas.Location = New System.Drawing.Point(30, 152)
        Me.chkDesfazerDigitadas.Name = "chkDesfazerDigitadas"
        Me.chkDesfazerDigitadas.Size = New System.Drawing.Size(318, 17)
        Me.chkDesfazerDigitadas.TabIndex = 7
        Me.chkDesfazerDigitadas.Text = "Deseja desfazer as marcações digitadas pelo usuário"
        Me.chkDesfazerDigitadas.UseVisualStyleBackColor = False
        '
        'txDataFinal
        '
        Me.txDataFinal.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txDataFinal.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txDataFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDataFinal.HidePromptOnLeave = True
        Me.txDataFinal.Location = New System.Drawing.Point(268, 91)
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
        Me.txDataInicial.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txDataInicial.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txDataInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDataInicial.HidePromptOnLeave = True
        Me.txDataInicial.Location = New System.Drawing.Point(76, 91)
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
        Me.txCompetencia.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txCompetencia.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txCompetencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCompetencia.HidePromptOnLeave = True
        Me.txCompetencia.Location = New System.Drawing.Point(76, 63)
        Me.txCompetencia.Mask = "####\/##"
        Me.txCompetencia.Name = "txCompetencia"
        Me.txCompetencia.ResetOnPrompt = False
        Me.txCompetencia.ResetOnSpace = False
        Me.txCompetencia.Size = New System.Drawing.Size(61, 20)
        Me.txCompetencia.TabIndex = 0
        Me.txCompetencia.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'frMatriculas
        '
        Me.frMatriculas.BackColor = System.Drawing.SystemColors.Control
        Me.frMatriculas.Controls.Add(Me.txMatrF)
        Me.frMatriculas.Controls.Add(Me.txMatrI)
        Me.frMatriculas.Controls.Add(Me.cmdPlist_000)
        Me.frMatriculas.Controls.Add(Me.cmdPlist_001)
        Me.frMatriculas.Controls.Add(Me.CRTPES1)
        Me.frMatriculas.Controls.Add(Me.Label9)
        Me.frMatriculas.Controls.Add(Me.Label10)
        Me.frMatriculas.Controls.Add(Me.Label11)
        Me.frMatriculas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frMatriculas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frMatriculas.Location = New System.Drawing.Point(8, 262)
        Me.frMatriculas.Name = "frMatriculas"
        Me.frMatriculas.Size = New System.Drawing.Size(411, 96)
        Me.frMatriculas.TabIndex = 10
        Me.frMatriculas.TabStop = False
        '
        'txMatrF
        '
        Me.txMatrF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txMatrF.Location = New System.Drawing.Point(192, 67)
        Me.txMatrF.MaxLength = 10
        Me.txMatrF.Name = "txMatrF"
        Me.txMatrF.Size = New System.Drawing.Size(89, 20)
        Me.txMatrF.TabIndex = 14
        '
        'txMatrI
        '
        Me.txMatrI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txMatrI.Location = New System.Drawing.Point(32, 67)
        Me.txMatrI.MaxLength = 10
        Me.txMatrI.Name = "txMatrI"
        Me.txMatrI.Size = New System.Drawing.Size(89, 20)
        Me.txMatrI.TabIndex = 12
        '
        'cmdPlist_000
        '
        Me.cmdPlist_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_000.Location = New System.Drawing.Point(126, 66)
        Me.cmdPlist_000.Name = "cmdPlist_000"
        Me.cmdPlist_000.Picture = CType(resources.GetObject("cmdPlist_000.Picture"), System.Drawing.Image)
        Me.cmdPlist_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_000.TabIndex = 13
        Me.cmdPlist_000.Text = "..."
        Me.cmdPlist_000.UseVisualStyleBackColor = False
        '
        'cmdPlist_001
        '
        Me.cmdPlist_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_001.Location = New System.Drawing.Point(286, 66)
        Me.cmdPlist_001.Name = "cmdPlist_001"
        Me.cmdPlist_001.Picture = CType(resources.GetObject("cmdPlist_001.Picture"), System.Drawing.Image)
        Me.cmdPlist_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_001.TabIndex = 15
        Me.cmdPlist_001.Text = "..."
        Me.cmdPlist_001.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(7, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(81, 13)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "Tipo de Pessoa"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(163, 71)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(23, 13)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "Até"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 67)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(21, 13)
        Me.Label11.TabIndex = 30
        Me.Label11.Text = "De"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(4, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 44
        Me.Label1.Text = "Competência"
        '
        'lblPeriodo
        '
        Me.lblPeriodo.BackColor = System.Drawing.SystemColors.Control
        Me.lblPeriodo.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.lblPeriodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriodo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPeriodo.Location = New System.Drawing.Point(144, 63)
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
        Me.Label2.Location = New System.Drawing.Point(12, 94)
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
        Me.Label3.Location = New System.Drawing.Point(208, 94)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "Data Final"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(25, 212)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 13)
        Me.Label7.TabIndex = 39
        Me.Label7.Text = "Filial"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(6, 237)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 13)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "Lotação"
        '
        'stBar
        '
        Me.stBar.Location = New System.Drawing.Point(0, 542)
        Me.stBar.Name = "stBar"
        Me.stBar.Size = New System.Drawing.Size(2, 2)
        Me.stBar.StatusStrip = Me.stBar_Control
        '
        'stBar_Control
        '
        Me.stBar_Control.BackColor = System.Drawing.SystemColors.Control
        Me.stBar_Control.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Control.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stBar_Panel1})
        Me.stBar_Control.Location = New System.Drawing.Point(0, 542)
        Me.stBar_Control.Name = "stBar_Control"
        Me.stBar_Control.ShowItemToolTips = True
        Me.stBar_Control.Size = New System.Drawing.Size(439, 22)
        Me.stBar_Control.TabIndex = 22
        '
        'stBar_Panel1
        '
        Me.stBar_Panel1.AutoSize = False
        Me.stBar_Panel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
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
        Me.picTitulo.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.picTitulo.Controls.Add(Me.lblTitulo)
        Me.picTitulo.Controls.Add(Me.lblSubtitulo)
        Me.picTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.picTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picTitulo.Location = New System.Drawing.Point(0, 0)
        Me.picTitulo.Name = "picTitulo"
        Me.picTitulo.Size = New System.Drawing.Size(439, 49)
        Me.picTitulo.TabIndex = 19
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
        Me.lblTitulo.Size = New System.Drawing.Size(93, 13)
        Me.lblTitulo.TabIndex = 20
        Me.lblTitulo.Text = "Processamento"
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
        Me.lblSubtitulo.Size = New System.Drawing.Size(271, 13)
        Me.lblSubtitulo.TabIndex = 21
        Me.lblSubtitulo.Text = "Processa marcações importadas do AFD. Gera o AFD-T"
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
        Me.CRTBAR1.Size = New System.Drawing.Size(439, 39)
        Me.CRTBAR1.TabIndex = 18
        '
        'CRDater2
        '
        Me.CRDater2.AutoRedraw = True
        Me.CRDater2.BackColor = System.Drawing.SystemColors.Control
        Me.CRDater2.BackgroundImage = CType(resources.GetObject("CRDater2.BackgroundImage"), System.Drawing.Image)
        Me.CRDater2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRDater2.Location = New System.Drawing.Point(348, 92)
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
        Me.CRDater1.Location = New System.Drawing.Point(156, 92)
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
        Me.PL1.Location = New System.Drawing.Point(392, 88)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 34
        '
        'CRLOT1
        '
        Me.CRLOT1.AutoRedraw = True
        Me.CRLOT1.BackColor = System.Drawing.SystemColors.Control
        Me.CRLOT1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRLOT1.Location = New System.Drawing.Point(56, 234)
        Me.CRLOT1.MinimumSize = New System.Drawing.Size(150, 23)
        Me.CRLOT1.Name = "CRLOT1"
        Me.CRLOT1.Size = New System.Drawing.Size(365, 24)
        Me.CRLOT1.TabIndex = 9
        '
        'CRFILIAL1
        '
        Me.CRFILIAL1.AutoRedraw = True
        Me.CRFILIAL1.BackColor = System.Drawing.SystemColors.Control
        Me.CRFILIAL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRFILIAL1.Location = New System.Drawing.Point(56, 209)
        Me.CRFILIAL1.MinimumSize = New System.Drawing.Size(150, 23)
        Me.CRFILIAL1.Name = "CRFILIAL1"
        Me.CRFILIAL1.Size = New System.Drawing.Size(365, 24)
        Me.CRFILIAL1.TabIndex = 8
        '
        'CRTPES1
        '
        Me.CRTPES1.AutoRedraw = True
        Me.CRTPES1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTPES1.CR_CodTipoPessoa = ""
        Me.CRTPES1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTPES1.Location = New System.Drawing.Point(11, 34)
        Me.CRTPES1.MinimumSize = New System.Drawing.Size(150, 23)
        Me.CRTPES1.Name = "CRTPES1"
        Me.CRTPES1.Size = New System.Drawing.Size(365, 23)
        Me.CRTPES1.TabIndex = 11
        '
        'f77ProcessaMarcacao
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(439, 564)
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
        Me.Name = "f77ProcessaMarcacao"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Operação"
        Me.FrameProcessamento.ResumeLayout(False)
        Me.FrameProcessamento.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.frCrachas.ResumeLayout(False)
        Me.frCrachas.PerformLayout()
        Me.frMatriculas.ResumeLayout(False)
        Me.frMatriculas.PerformLayout()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stBar_Control.ResumeLayout(False)
        Me.stBar_Control.PerformLayout()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picTitulo.ResumeLayout(False)
        Me.picTitulo.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRDater2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRDater1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRLOT1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRFILIAL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTPES1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
