Imports VBLibrary

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77ExportaMovimentoNew
    Inherits VBLibrary.VB6Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SSTabPes = New VBLibrary.VB6SSTab()
        Me.SSTabPes_TabPage0 = New System.Windows.Forms.TabPage()
        Me.txCracha = New VBLibrary.VB6TextBox()
        Me.cmdBusca = New VBLibrary.VB6CommandButton()
        Me.CRMATR1 = New CRSelMat80.CRMATR()
        Me.Label10 = New VBLibrary.VB6Label()
        Me.SSTabPes_TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label9 = New VBLibrary.VB6Label()
        Me.CRMATR2 = New CRSelMat80.CRMATR()
        Me.txColabs = New VBLibrary.VB6TextBox()
        Me.cmdLimpaColab = New VBLibrary.VB6CommandButton()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.txDenomLote = New VBLibrary.VB6TextBox()
        Me.txIdProc = New VBLibrary.VB6TextBox()
        Me.txCompetencia = New VBLibrary.VB6MaskEdBox()
        Me.txDataFinal = New VBLibrary.VB6MaskEdBox()
        Me.txDataInicial = New VBLibrary.VB6MaskEdBox()
        Me.Label12 = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Label27 = New VBLibrary.VB6Label()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.picTitulo = New VBLibrary.VB6PictureBox()
        Me.lblTitulo = New VBLibrary.VB6Label()
        Me.lblSubtitulo = New VBLibrary.VB6Label()
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.LstRubrica = New VBLibrary.VB6ListBox()
        Me.chkSubstituiLancamento = New VBLibrary.VB6CheckBox()
        Me.cmdExporta = New VBLibrary.VB6CommandButton()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.PL1 = New CRPLst80.PL()
        Me.Frame3 = New VBLibrary.VB6Frame()
        Me.cmdFolhas = New VBLibrary.VB6CommandButton()
        Me.Check1 = New VBLibrary.VB6CheckBox()
        Me.TxCompFolha = New VBLibrary.VB6MaskEdBox()
        Me.lblFolhaEnc = New VBLibrary.VB6Label()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.lblDtFinal = New VBLibrary.VB6Label()
        Me.lblDtInicio = New VBLibrary.VB6Label()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.lblFolha = New VBLibrary.VB6Label()
        Me.Label13 = New VBLibrary.VB6Label()
        Me.chkPreserva = New VBLibrary.VB6CheckBox()
        Me.SSTab = New VBLibrary.VB6SSTab()
        Me.SSTab_TabPage0 = New System.Windows.Forms.TabPage()
        Me.lstEmpresa = New VBLibrary.VB6CheckedListBox()
        Me.Command1 = New VBLibrary.VB6CommandButton()
        Me.Command2 = New VBLibrary.VB6CommandButton()
        Me.Check2 = New VBLibrary.VB6CheckBox()
        Me.SSTab_TabPage1 = New System.Windows.Forms.TabPage()
        Me.Command4 = New VBLibrary.VB6CommandButton()
        Me.Command3 = New VBLibrary.VB6CommandButton()
        Me.lstFilial = New VBLibrary.VB6ListBox()
        Me.SSTab_TabPage2 = New System.Windows.Forms.TabPage()
        Me.lstLotac = New VBLibrary.VB6ListBox()
        Me.chkDesabilitadas = New VBLibrary.VB6CheckBox()
        Me.cmdMarca = New VBLibrary.VB6CommandButton()
        Me.cmdDesmarca = New VBLibrary.VB6CommandButton()
        Me.SSTab_TabPage3 = New System.Windows.Forms.TabPage()
        Me.lstTpPess = New VBLibrary.VB6ListBox()
        Me.Command6 = New VBLibrary.VB6CommandButton()
        Me.Command5 = New VBLibrary.VB6CommandButton()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.LnkProcPendente = New System.Windows.Forms.LinkLabel()
        CType(Me.SSTabPes,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SSTabPes.SuspendLayout
        Me.SSTabPes_TabPage0.SuspendLayout
        CType(Me.CRMATR1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SSTabPes_TabPage1.SuspendLayout
        CType(Me.CRMATR2,System.ComponentModel.ISupportInitialize).BeginInit
        Me.Frame1.SuspendLayout
        CType(Me.picTitulo,System.ComponentModel.ISupportInitialize).BeginInit
        Me.picTitulo.SuspendLayout
        Me.Frame2.SuspendLayout
        CType(Me.CRTBAR1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.PL1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.Frame3.SuspendLayout
        CType(Me.SSTab,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SSTab.SuspendLayout
        Me.SSTab_TabPage0.SuspendLayout
        Me.SSTab_TabPage1.SuspendLayout
        Me.SSTab_TabPage2.SuspendLayout
        Me.SSTab_TabPage3.SuspendLayout
        Me.SuspendLayout
        '
        'SSTabPes
        '
        Me.SSTabPes.Controls.Add(Me.SSTabPes_TabPage0)
        Me.SSTabPes.Controls.Add(Me.SSTabPes_TabPage1)
        Me.SSTabPes.Enabled = false
        Me.SSTabPes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.SSTabPes.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTabPes.Location = New System.Drawing.Point(528, 200)
        Me.SSTabPes.Multiline = true
        Me.SSTabPes.Name = "SSTabPes"
        Me.SSTabPes.SelectedIndex = 0
        Me.SSTabPes.ShowToolTips = true
        Me.SSTabPes.Size = New System.Drawing.Size(430, 169)
        Me.SSTabPes.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTabPes.Tab = CType(0,Short)
        Me.SSTabPes.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTabPes.TabIndex = 36
        Me.SSTabPes.TabMaxWidth = 0!
        '
        'SSTabPes_TabPage0
        '
        Me.SSTabPes_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTabPes_TabPage0.Controls.Add(Me.txCracha)
        Me.SSTabPes_TabPage0.Controls.Add(Me.cmdBusca)
        Me.SSTabPes_TabPage0.Controls.Add(Me.CRMATR1)
        Me.SSTabPes_TabPage0.Controls.Add(Me.Label10)
        Me.SSTabPes_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.SSTabPes_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTabPes_TabPage0.Name = "SSTabPes_TabPage0"
        Me.SSTabPes_TabPage0.Size = New System.Drawing.Size(422, 141)
        Me.SSTabPes_TabPage0.TabIndex = 0
        Me.SSTabPes_TabPage0.Text = "Exportação individual"
        '
        'txCracha
        '
        Me.txCracha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txCracha.Location = New System.Drawing.Point(56, 18)
        Me.txCracha.MaxLength = 20
        Me.txCracha.Name = "txCracha"
        Me.txCracha.Size = New System.Drawing.Size(129, 20)
        Me.txCracha.TabIndex = 38
        '
        'cmdBusca
        '
        Me.cmdBusca.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBusca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdBusca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBusca.Location = New System.Drawing.Point(192, 18)
        Me.cmdBusca.Name = "cmdBusca"
        Me.cmdBusca.Size = New System.Drawing.Size(73, 21)
        Me.cmdBusca.TabIndex = 37
        Me.cmdBusca.Text = "&Busca"
        Me.cmdBusca.UseVisualStyleBackColor = false
        '
        'CRMATR1
        '
        Me.CRMATR1.AutoRedraw = true
        Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(7, 40)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR1.Name = "CRMATR1"
        Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR1.Size = New System.Drawing.Size(414, 98)
        Me.CRMATR1.TabIndex = 39
        '
        'Label10
        '
        Me.Label10.AutoSize = true
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(12, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 13)
        Me.Label10.TabIndex = 40
        Me.Label10.Text = "Crachá"
        '
        'SSTabPes_TabPage1
        '
        Me.SSTabPes_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTabPes_TabPage1.Controls.Add(Me.Label9)
        Me.SSTabPes_TabPage1.Controls.Add(Me.CRMATR2)
        Me.SSTabPes_TabPage1.Controls.Add(Me.txColabs)
        Me.SSTabPes_TabPage1.Controls.Add(Me.cmdLimpaColab)
        Me.SSTabPes_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.SSTabPes_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTabPes_TabPage1.Name = "SSTabPes_TabPage1"
        Me.SSTabPes_TabPage1.Size = New System.Drawing.Size(422, 141)
        Me.SSTabPes_TabPage1.TabIndex = 1
        Me.SSTabPes_TabPage1.Text = "Matriculas"
        '
        'Label9
        '
        Me.Label9.AutoSize = true
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(9, 100)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(142, 13)
        Me.Label9.TabIndex = 44
        Me.Label9.Text = "Colaboradores Selecionados"
        '
        'CRMATR2
        '
        Me.CRMATR2.AutoRedraw = true
        Me.CRMATR2.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.CRMATR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CRMATR2.Location = New System.Drawing.Point(6, 4)
        Me.CRMATR2.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR2.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR2.Name = "CRMATR2"
        Me.CRMATR2.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR2.Size = New System.Drawing.Size(414, 98)
        Me.CRMATR2.TabIndex = 41
        '
        'txColabs
        '
        Me.txColabs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txColabs.Location = New System.Drawing.Point(12, 116)
        Me.txColabs.Multiline = true
        Me.txColabs.Name = "txColabs"
        Me.txColabs.ReadOnly = true
        Me.txColabs.Size = New System.Drawing.Size(341, 19)
        Me.txColabs.TabIndex = 42
        '
        'cmdLimpaColab
        '
        Me.cmdLimpaColab.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLimpaColab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdLimpaColab.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLimpaColab.Location = New System.Drawing.Point(358, 115)
        Me.cmdLimpaColab.Name = "cmdLimpaColab"
        Me.cmdLimpaColab.Size = New System.Drawing.Size(55, 21)
        Me.cmdLimpaColab.TabIndex = 43
        Me.cmdLimpaColab.Text = "Limpa"
        Me.ToolTip1.SetToolTip(Me.cmdLimpaColab, "Limpa Colaboradores")
        Me.cmdLimpaColab.UseVisualStyleBackColor = false
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txDenomLote)
        Me.Frame1.Controls.Add(Me.txIdProc)
        Me.Frame1.Controls.Add(Me.txCompetencia)
        Me.Frame1.Controls.Add(Me.txDataFinal)
        Me.Frame1.Controls.Add(Me.txDataInicial)
        Me.Frame1.Controls.Add(Me.Label12)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label27)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(16, 88)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(497, 121)
        Me.Frame1.TabIndex = 27
        Me.Frame1.TabStop = false
        Me.Frame1.Text = "Período"
        '
        'txDenomLote
        '
        Me.txDenomLote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txDenomLote.Location = New System.Drawing.Point(268, 89)
        Me.txDenomLote.MaxLength = 30
        Me.txDenomLote.Name = "txDenomLote"
        Me.txDenomLote.Size = New System.Drawing.Size(213, 20)
        Me.txDenomLote.TabIndex = 4
        '
        'txIdProc
        '
        Me.txIdProc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txIdProc.Location = New System.Drawing.Point(104, 89)
        Me.txIdProc.MaxLength = 10
        Me.txIdProc.Name = "txIdProc"
        Me.txIdProc.Size = New System.Drawing.Size(77, 20)
        Me.txIdProc.TabIndex = 3
        '
        'txCompetencia
        '
        Me.txCompetencia.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txCompetencia.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txCompetencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txCompetencia.HidePromptOnLeave = true
        Me.txCompetencia.Location = New System.Drawing.Point(104, 24)
        Me.txCompetencia.Mask = "####\/##"
        Me.txCompetencia.Name = "txCompetencia"
        Me.txCompetencia.ResetOnPrompt = false
        Me.txCompetencia.ResetOnSpace = false
        Me.txCompetencia.Size = New System.Drawing.Size(61, 20)
        Me.txCompetencia.TabIndex = 0
        Me.txCompetencia.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txDataFinal
        '
        Me.txDataFinal.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txDataFinal.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txDataFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txDataFinal.HidePromptOnLeave = true
        Me.txDataFinal.Location = New System.Drawing.Point(268, 55)
        Me.txDataFinal.Mask = "##/##/####"
        Me.txDataFinal.Name = "txDataFinal"
        Me.txDataFinal.ResetOnPrompt = false
        Me.txDataFinal.ResetOnSpace = false
        Me.txDataFinal.Size = New System.Drawing.Size(75, 20)
        Me.txDataFinal.TabIndex = 2
        Me.txDataFinal.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txDataInicial
        '
        Me.txDataInicial.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txDataInicial.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txDataInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txDataInicial.HidePromptOnLeave = true
        Me.txDataInicial.Location = New System.Drawing.Point(104, 55)
        Me.txDataInicial.Mask = "##/##/####"
        Me.txDataInicial.Name = "txDataInicial"
        Me.txDataInicial.ResetOnPrompt = false
        Me.txDataInicial.ResetOnSpace = false
        Me.txDataInicial.Size = New System.Drawing.Size(75, 20)
        Me.txDataInicial.TabIndex = 1
        Me.txDataInicial.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label12
        '
        Me.Label12.AutoSize = true
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(38, 58)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(60, 13)
        Me.Label12.TabIndex = 33
        Me.Label12.Text = "Data Inicial"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(190, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Data Final"
        '
        'Label27
        '
        Me.Label27.AutoSize = true
        Me.Label27.BackColor = System.Drawing.SystemColors.Control
        Me.Label27.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(190, 92)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(73, 13)
        Me.Label27.TabIndex = 31
        Me.Label27.Text = "Denominação"
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(48, 92)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 13)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "Cód Lote"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label3.Location = New System.Drawing.Point(176, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(186, 13)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "(Exportação para a Empresa corrente)"
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(29, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Competência"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me.picTitulo.Size = New System.Drawing.Size(964, 49)
        Me.picTitulo.TabIndex = 12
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
        Me.lblTitulo.Size = New System.Drawing.Size(154, 13)
        Me.lblTitulo.TabIndex = 14
        Me.lblTitulo.Text = "Exportação do Movimento"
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
        Me.lblSubtitulo.Size = New System.Drawing.Size(297, 13)
        Me.lblSubtitulo.TabIndex = 13
        Me.lblSubtitulo.Text = "Exporta os movimentos apurados para a Folha de Pagamento"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.LstRubrica)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(528, 376)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(425, 145)
        Me.Frame2.TabIndex = 17
        Me.Frame2.TabStop = false
        Me.Frame2.Text = "Rubricas vinculadas a folha selecionada"
        '
        'LstRubrica
        '
        Me.LstRubrica.Enabled = false
        Me.LstRubrica.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LstRubrica.Location = New System.Drawing.Point(8, 24)
        Me.LstRubrica.Name = "LstRubrica"
        Me.LstRubrica.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.LstRubrica.Size = New System.Drawing.Size(405, 108)
        Me.LstRubrica.TabIndex = 8
        '
        'chkSubstituiLancamento
        '
        Me.chkSubstituiLancamento.BackColor = System.Drawing.SystemColors.Control
        Me.chkSubstituiLancamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkSubstituiLancamento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSubstituiLancamento.Location = New System.Drawing.Point(528, 548)
        Me.chkSubstituiLancamento.Name = "chkSubstituiLancamento"
        Me.chkSubstituiLancamento.Size = New System.Drawing.Size(145, 16)
        Me.chkSubstituiLancamento.TabIndex = 10
        Me.chkSubstituiLancamento.Text = "Substitui Lançamento"
        Me.chkSubstituiLancamento.UseVisualStyleBackColor = false
        '
        'cmdExporta
        '
        Me.cmdExporta.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExporta.Enabled = false
        Me.cmdExporta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdExporta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExporta.Location = New System.Drawing.Point(832, 536)
        Me.cmdExporta.Name = "cmdExporta"
        Me.cmdExporta.Size = New System.Drawing.Size(92, 22)
        Me.cmdExporta.TabIndex = 11
        Me.cmdExporta.Text = "&Exporta"
        Me.cmdExporta.UseVisualStyleBackColor = false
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
        Me.CRTBAR1.Size = New System.Drawing.Size(964, 39)
        Me.CRTBAR1.TabIndex = 15
        '
        'PL1
        '
        Me.PL1.AutoRedraw = true
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.PL1.InvisibleAtRuntime = true
        Me.PL1.KeyPreview = true
        Me.PL1.Location = New System.Drawing.Point(504, 120)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 37
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.cmdFolhas)
        Me.Frame3.Controls.Add(Me.Check1)
        Me.Frame3.Controls.Add(Me.TxCompFolha)
        Me.Frame3.Controls.Add(Me.lblFolhaEnc)
        Me.Frame3.Controls.Add(Me.Label8)
        Me.Frame3.Controls.Add(Me.Label5)
        Me.Frame3.Controls.Add(Me.lblDtFinal)
        Me.Frame3.Controls.Add(Me.lblDtInicio)
        Me.Frame3.Controls.Add(Me.Label4)
        Me.Frame3.Controls.Add(Me.lblFolha)
        Me.Frame3.Controls.Add(Me.Label13)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(528, 88)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(425, 105)
        Me.Frame3.TabIndex = 18
        Me.Frame3.TabStop = false
        Me.Frame3.Text = "Folha de Pagamento"
        '
        'cmdFolhas
        '
        Me.cmdFolhas.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFolhas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdFolhas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFolhas.Location = New System.Drawing.Point(391, 51)
        Me.cmdFolhas.Name = "cmdFolhas"
        Me.cmdFolhas.Size = New System.Drawing.Size(24, 20)
        Me.cmdFolhas.TabIndex = 7
        Me.cmdFolhas.Text = "..."
        Me.cmdFolhas.UseVisualStyleBackColor = false
        '
        'Check1
        '
        Me.Check1.BackColor = System.Drawing.SystemColors.Control
        Me.Check1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check1.Location = New System.Drawing.Point(232, 30)
        Me.Check1.Name = "Check1"
        Me.Check1.Size = New System.Drawing.Size(64, 15)
        Me.Check1.TabIndex = 6
        Me.Check1.Text = "Altera"
        Me.Check1.UseVisualStyleBackColor = false
        '
        'TxCompFolha
        '
        Me.TxCompFolha.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.TxCompFolha.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.TxCompFolha.Enabled = false
        Me.TxCompFolha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TxCompFolha.HidePromptOnLeave = true
        Me.TxCompFolha.Location = New System.Drawing.Point(160, 27)
        Me.TxCompFolha.Mask = "####\/##"
        Me.TxCompFolha.Name = "TxCompFolha"
        Me.TxCompFolha.ResetOnPrompt = false
        Me.TxCompFolha.ResetOnSpace = false
        Me.TxCompFolha.Size = New System.Drawing.Size(61, 20)
        Me.TxCompFolha.TabIndex = 5
        Me.TxCompFolha.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'lblFolhaEnc
        '
        Me.lblFolhaEnc.AutoSize = true
        Me.lblFolhaEnc.BackColor = System.Drawing.SystemColors.Control
        Me.lblFolhaEnc.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblFolhaEnc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblFolhaEnc.ForeColor = System.Drawing.Color.Red
        Me.lblFolhaEnc.Location = New System.Drawing.Point(280, 0)
        Me.lblFolhaEnc.Name = "lblFolhaEnc"
        Me.lblFolhaEnc.Size = New System.Drawing.Size(129, 15)
        Me.lblFolhaEnc.TabIndex = 26
        Me.lblFolhaEnc.Text = "FOLHA ENCERRADA"
        Me.lblFolhaEnc.Visible = false
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(272, 80)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 13)
        Me.Label8.TabIndex = 25
        Me.Label8.Visible = false
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(146, 79)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 13)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "Final"
        '
        'lblDtFinal
        '
        Me.lblDtFinal.BackColor = System.Drawing.SystemColors.Control
        Me.lblDtFinal.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblDtFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblDtFinal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDtFinal.Location = New System.Drawing.Point(180, 76)
        Me.lblDtFinal.Name = "lblDtFinal"
        Me.lblDtFinal.Size = New System.Drawing.Size(82, 19)
        Me.lblDtFinal.TabIndex = 23
        '
        'lblDtInicio
        '
        Me.lblDtInicio.BackColor = System.Drawing.SystemColors.Control
        Me.lblDtInicio.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblDtInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblDtInicio.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDtInicio.Location = New System.Drawing.Point(52, 76)
        Me.lblDtInicio.Name = "lblDtInicio"
        Me.lblDtInicio.Size = New System.Drawing.Size(82, 19)
        Me.lblDtInicio.TabIndex = 22
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(14, 79)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Início"
        '
        'lblFolha
        '
        Me.lblFolha.BackColor = System.Drawing.SystemColors.Control
        Me.lblFolha.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblFolha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblFolha.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblFolha.Location = New System.Drawing.Point(16, 52)
        Me.lblFolha.Name = "lblFolha"
        Me.lblFolha.Size = New System.Drawing.Size(369, 19)
        Me.lblFolha.TabIndex = 20
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(16, 30)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(141, 17)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "Competência Folha destino"
        '
        'chkPreserva
        '
        Me.chkPreserva.BackColor = System.Drawing.SystemColors.Control
        Me.chkPreserva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkPreserva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPreserva.Location = New System.Drawing.Point(528, 528)
        Me.chkPreserva.Name = "chkPreserva"
        Me.chkPreserva.Size = New System.Drawing.Size(213, 16)
        Me.chkPreserva.TabIndex = 9
        Me.chkPreserva.Text = "Preserva Movimentos já exportados"
        Me.chkPreserva.UseVisualStyleBackColor = false
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.SSTab_TabPage0)
        Me.SSTab.Controls.Add(Me.SSTab_TabPage1)
        Me.SSTab.Controls.Add(Me.SSTab_TabPage2)
        Me.SSTab.Controls.Add(Me.SSTab_TabPage3)
        Me.SSTab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.SSTab.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab.Location = New System.Drawing.Point(16, 224)
        Me.SSTab.Multiline = true
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.ShowToolTips = true
        Me.SSTab.Size = New System.Drawing.Size(497, 297)
        Me.SSTab.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab.Tab = CType(3,Short)
        Me.SSTab.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab.TabIndex = 34
        Me.SSTab.TabMaxWidth = 0!
        '
        'SSTab_TabPage0
        '
        Me.SSTab_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage0.Controls.Add(Me.lstEmpresa)
        Me.SSTab_TabPage0.Controls.Add(Me.Command1)
        Me.SSTab_TabPage0.Controls.Add(Me.Command2)
        Me.SSTab_TabPage0.Controls.Add(Me.Check2)
        Me.SSTab_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.SSTab_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage0.Name = "SSTab_TabPage0"
        Me.SSTab_TabPage0.Size = New System.Drawing.Size(489, 269)
        Me.SSTab_TabPage0.TabIndex = 0
        Me.SSTab_TabPage0.Text = "Empresa"
        '
        'lstEmpresa
        '
        Me.lstEmpresa.CheckOnClick = true
        Me.lstEmpresa.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lstEmpresa.Location = New System.Drawing.Point(8, 12)
        Me.lstEmpresa.Name = "lstEmpresa"
        Me.lstEmpresa.Size = New System.Drawing.Size(475, 214)
        Me.lstEmpresa.TabIndex = 52
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(376, 238)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(105, 21)
        Me.Command1.TabIndex = 53
        Me.Command1.Text = "Seleciona Todas"
        Me.Command1.UseVisualStyleBackColor = false
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(256, 238)
        Me.Command2.Name = "Command2"
        Me.Command2.Size = New System.Drawing.Size(105, 21)
        Me.Command2.TabIndex = 54
        Me.Command2.Text = "Desmarca Todos"
        Me.Command2.UseVisualStyleBackColor = false
        '
        'Check2
        '
        Me.Check2.BackColor = System.Drawing.SystemColors.Control
        Me.Check2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Check2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check2.Location = New System.Drawing.Point(8, 235)
        Me.Check2.Name = "Check2"
        Me.Check2.Size = New System.Drawing.Size(209, 17)
        Me.Check2.TabIndex = 35
        Me.Check2.Text = "Visualiza Cargos Desabilitados"
        Me.Check2.UseVisualStyleBackColor = false
        '
        'SSTab_TabPage1
        '
        Me.SSTab_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage1.Controls.Add(Me.Command4)
        Me.SSTab_TabPage1.Controls.Add(Me.Command3)
        Me.SSTab_TabPage1.Controls.Add(Me.lstFilial)
        Me.SSTab_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.SSTab_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage1.Name = "SSTab_TabPage1"
        Me.SSTab_TabPage1.Size = New System.Drawing.Size(489, 269)
        Me.SSTab_TabPage1.TabIndex = 1
        Me.SSTab_TabPage1.Text = "Filial"
        '
        'Command4
        '
        Me.Command4.BackColor = System.Drawing.SystemColors.Control
        Me.Command4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command4.Location = New System.Drawing.Point(256, 238)
        Me.Command4.Name = "Command4"
        Me.Command4.Size = New System.Drawing.Size(105, 21)
        Me.Command4.TabIndex = 51
        Me.Command4.Text = "Desmarca Todos"
        Me.Command4.UseVisualStyleBackColor = false
        '
        'Command3
        '
        Me.Command3.BackColor = System.Drawing.SystemColors.Control
        Me.Command3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Location = New System.Drawing.Point(376, 238)
        Me.Command3.Name = "Command3"
        Me.Command3.Size = New System.Drawing.Size(105, 21)
        Me.Command3.TabIndex = 50
        Me.Command3.Text = "Seleciona Todas"
        Me.Command3.UseVisualStyleBackColor = false
        '
        'lstFilial
        '
        Me.lstFilial.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lstFilial.ItemDataValues = "lstFilial\r0"
        Me.lstFilial.ItemHeight = 14
        Me.lstFilial.Location = New System.Drawing.Point(8, 12)
        Me.lstFilial.Name = "lstFilial"
        Me.lstFilial.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstFilial.Size = New System.Drawing.Size(475, 214)
        Me.lstFilial.TabIndex = 49
        '
        'SSTab_TabPage2
        '
        Me.SSTab_TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage2.Controls.Add(Me.lstLotac)
        Me.SSTab_TabPage2.Controls.Add(Me.chkDesabilitadas)
        Me.SSTab_TabPage2.Controls.Add(Me.cmdMarca)
        Me.SSTab_TabPage2.Controls.Add(Me.cmdDesmarca)
        Me.SSTab_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.SSTab_TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage2.Name = "SSTab_TabPage2"
        Me.SSTab_TabPage2.Size = New System.Drawing.Size(489, 269)
        Me.SSTab_TabPage2.TabIndex = 2
        Me.SSTab_TabPage2.Text = "Lotação"
        '
        'lstLotac
        '
        Me.lstLotac.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lstLotac.ItemDataValues = "lstLotac\r0"
        Me.lstLotac.ItemHeight = 14
        Me.lstLotac.Location = New System.Drawing.Point(8, 12)
        Me.lstLotac.Name = "lstLotac"
        Me.lstLotac.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstLotac.Size = New System.Drawing.Size(475, 214)
        Me.lstLotac.TabIndex = 45
        '
        'chkDesabilitadas
        '
        Me.chkDesabilitadas.BackColor = System.Drawing.SystemColors.Control
        Me.chkDesabilitadas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkDesabilitadas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDesabilitadas.Location = New System.Drawing.Point(8, 236)
        Me.chkDesabilitadas.Name = "chkDesabilitadas"
        Me.chkDesabilitadas.Size = New System.Drawing.Size(209, 17)
        Me.chkDesabilitadas.TabIndex = 46
        Me.chkDesabilitadas.Text = "Visualiza Lotações Desabilitadas"
        Me.chkDesabilitadas.UseVisualStyleBackColor = false
        '
        'cmdMarca
        '
        Me.cmdMarca.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdMarca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMarca.Location = New System.Drawing.Point(376, 238)
        Me.cmdMarca.Name = "cmdMarca"
        Me.cmdMarca.Size = New System.Drawing.Size(105, 21)
        Me.cmdMarca.TabIndex = 47
        Me.cmdMarca.Text = "Seleciona Todas"
        Me.cmdMarca.UseVisualStyleBackColor = false
        '
        'cmdDesmarca
        '
        Me.cmdDesmarca.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdDesmarca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmarca.Location = New System.Drawing.Point(256, 238)
        Me.cmdDesmarca.Name = "cmdDesmarca"
        Me.cmdDesmarca.Size = New System.Drawing.Size(105, 21)
        Me.cmdDesmarca.TabIndex = 48
        Me.cmdDesmarca.Text = "Desmarca Todos"
        Me.cmdDesmarca.UseVisualStyleBackColor = false
        '
        'SSTab_TabPage3
        '
        Me.SSTab_TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage3.Controls.Add(Me.lstTpPess)
        Me.SSTab_TabPage3.Controls.Add(Me.Command6)
        Me.SSTab_TabPage3.Controls.Add(Me.Command5)
        Me.SSTab_TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.SSTab_TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage3.Name = "SSTab_TabPage3"
        Me.SSTab_TabPage3.Size = New System.Drawing.Size(489, 269)
        Me.SSTab_TabPage3.TabIndex = 3
        Me.SSTab_TabPage3.Text = "Tipo Pessoa"
        '
        'lstTpPess
        '
        Me.lstTpPess.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lstTpPess.ItemHeight = 14
        Me.lstTpPess.Location = New System.Drawing.Point(8, 12)
        Me.lstTpPess.Name = "lstTpPess"
        Me.lstTpPess.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstTpPess.Size = New System.Drawing.Size(475, 214)
        Me.lstTpPess.TabIndex = 57
        '
        'Command6
        '
        Me.Command6.BackColor = System.Drawing.SystemColors.Control
        Me.Command6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Command6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command6.Location = New System.Drawing.Point(376, 238)
        Me.Command6.Name = "Command6"
        Me.Command6.Size = New System.Drawing.Size(105, 21)
        Me.Command6.TabIndex = 56
        Me.Command6.Text = "Seleciona Todas"
        Me.Command6.UseVisualStyleBackColor = false
        '
        'Command5
        '
        Me.Command5.BackColor = System.Drawing.SystemColors.Control
        Me.Command5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Command5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command5.Location = New System.Drawing.Point(256, 238)
        Me.Command5.Name = "Command5"
        Me.Command5.Size = New System.Drawing.Size(105, 21)
        Me.Command5.TabIndex = 55
        Me.Command5.Text = "Desmarca Todos"
        Me.Command5.UseVisualStyleBackColor = false
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label6.Location = New System.Drawing.Point(16, 533)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(414, 29)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Os Movimentos apurados para os Crachás que serão exportados podem ser consultados na opção Lista Apuração."
        '
        'LnkProcPendente
        '
        Me.LnkProcPendente.ActiveLinkColor = System.Drawing.Color.Purple
        Me.LnkProcPendente.AutoSize = true
        Me.LnkProcPendente.Location = New System.Drawing.Point(525, 567)
        Me.LnkProcPendente.Name = "LnkProcPendente"
        Me.LnkProcPendente.Size = New System.Drawing.Size(27, 13)
        Me.LnkProcPendente.TabIndex = 177
        Me.LnkProcPendente.TabStop = true
        Me.LnkProcPendente.Text = "Link"
        Me.LnkProcPendente.Visible = false
        '
        'f77ExportaMovimentoNew
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = true
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(964, 587)
        Me.Controls.Add(Me.LnkProcPendente)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.picTitulo)
        Me.Controls.Add(Me.SSTabPes)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.chkSubstituiLancamento)
        Me.Controls.Add(Me.cmdExporta)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.chkPreserva)
        Me.Controls.Add(Me.SSTab)
        Me.Controls.Add(Me.Label6)
        Me.HelpContextID = 200305400
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = false
        Me.MDIChild = true
        Me.MinButton = false
        Me.MinimizeBox = false
        Me.Name = "f77ExportaMovimentoNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Processamento"
        CType(Me.SSTabPes,System.ComponentModel.ISupportInitialize).EndInit
        Me.SSTabPes.ResumeLayout(false)
        Me.SSTabPes_TabPage0.ResumeLayout(false)
        Me.SSTabPes_TabPage0.PerformLayout
        CType(Me.CRMATR1,System.ComponentModel.ISupportInitialize).EndInit
        Me.SSTabPes_TabPage1.ResumeLayout(false)
        Me.SSTabPes_TabPage1.PerformLayout
        CType(Me.CRMATR2,System.ComponentModel.ISupportInitialize).EndInit
        Me.Frame1.ResumeLayout(false)
        Me.Frame1.PerformLayout
        CType(Me.picTitulo,System.ComponentModel.ISupportInitialize).EndInit
        Me.picTitulo.ResumeLayout(false)
        Me.picTitulo.PerformLayout
        Me.Frame2.ResumeLayout(false)
        CType(Me.CRTBAR1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PL1,System.ComponentModel.ISupportInitialize).EndInit
        Me.Frame3.ResumeLayout(false)
        Me.Frame3.PerformLayout
        CType(Me.SSTab,System.ComponentModel.ISupportInitialize).EndInit
        Me.SSTab.ResumeLayout(false)
        Me.SSTab_TabPage0.ResumeLayout(false)
        Me.SSTab_TabPage1.ResumeLayout(false)
        Me.SSTab_TabPage2.ResumeLayout(false)
        Me.SSTab_TabPage3.ResumeLayout(false)
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Public WithEvents SSTabPes As VB6SSTab
    Public WithEvents SSTabPes_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents txCracha As VB6TextBox
    Public WithEvents cmdBusca As VB6CommandButton
    Public WithEvents CRMATR1 As CRSelMat80.CRMATR
    Public WithEvents Label10 As VB6Label
    Public WithEvents SSTabPes_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents Label9 As VB6Label
    Public WithEvents CRMATR2 As CRSelMat80.CRMATR
    Public WithEvents txColabs As VB6TextBox
    Public WithEvents cmdLimpaColab As VB6CommandButton
    Public WithEvents Frame1 As VB6Frame
    Public WithEvents txDenomLote As VB6TextBox
    Public WithEvents txIdProc As VB6TextBox
    Public WithEvents txCompetencia As VB6MaskEdBox
    Public WithEvents txDataFinal As VB6MaskEdBox
    Public WithEvents txDataInicial As VB6MaskEdBox
    Public WithEvents Label12 As VB6Label
    Public WithEvents Label2 As VB6Label
    Public WithEvents Label27 As VB6Label
    Public WithEvents Label7 As VB6Label
    Public WithEvents Label3 As VB6Label
    Public WithEvents Label1 As VB6Label
    Public WithEvents picTitulo As VB6PictureBox
    Public WithEvents lblTitulo As VB6Label
    Public WithEvents lblSubtitulo As VB6Label
    Public WithEvents Frame2 As VB6Frame
    Public WithEvents LstRubrica As VB6ListBox
    Public WithEvents chkSubstituiLancamento As VB6CheckBox
    Public WithEvents cmdExporta As VB6CommandButton
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents Frame3 As VB6Frame
    Public WithEvents cmdFolhas As VB6CommandButton
    Public WithEvents Check1 As VB6CheckBox
    Public WithEvents TxCompFolha As VB6MaskEdBox
    Public WithEvents lblFolhaEnc As VB6Label
    Public WithEvents Label8 As VB6Label
    Public WithEvents Label5 As VB6Label
    Public WithEvents lblDtFinal As VB6Label
    Public WithEvents lblDtInicio As VB6Label
    Public WithEvents Label4 As VB6Label
    Public WithEvents lblFolha As VB6Label
    Public WithEvents Label13 As VB6Label
    Public WithEvents chkPreserva As VB6CheckBox
    Public WithEvents SSTab As VB6SSTab
    Public WithEvents SSTab_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents lstEmpresa As VB6CheckedListBox
    Public WithEvents Command1 As VB6CommandButton
    Public WithEvents Command2 As VB6CommandButton
    Public WithEvents Check2 As VB6CheckBox
    Public WithEvents SSTab_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents Command4 As VB6CommandButton
    Public WithEvents Command3 As VB6CommandButton
    Public WithEvents lstFilial As VB6ListBox
    Public WithEvents SSTab_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents lstLotac As VB6ListBox
    Public WithEvents chkDesabilitadas As VB6CheckBox
    Public WithEvents cmdMarca As VB6CommandButton
    Public WithEvents cmdDesmarca As VB6CommandButton
    Public WithEvents SSTab_TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents lstTpPess As VB6ListBox
    Public WithEvents Command6 As VB6CommandButton
    Public WithEvents Command5 As VB6CommandButton
    Public WithEvents Label6 As VB6Label
    Friend WithEvents LnkProcPendente As System.Windows.Forms.LinkLabel
End Class
