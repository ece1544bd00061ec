Partial Class f77ImgCartaoPonto
  Inherits VBLibrary.VB6Form

  'OBSERVAçãO: o procedimento a seguir é exigido pelo Windows Form Designer
  'Pode ser modificado usando o Windows Form Designer.  
  'Não o modifique usando o editor de códigos.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77ImgCartaoPonto))
    Me.ImageList1 = New VBLibrary.VB6ImageList
    Me.ImageList1_Control = New System.Windows.Forms.ImageList(Me.components)
    Me.Frame2 = New VBLibrary.VB6Frame
    Me.lblCor_005 = New VBLibrary.VB6Label
    Me.lblDiaSemana = New VBLibrary.VB6Label
    Me.lblData = New VBLibrary.VB6Label
    Me.Label16 = New VBLibrary.VB6Label
    Me.lblCor_004 = New VBLibrary.VB6Label
    Me.lblCor_003 = New VBLibrary.VB6Label
    Me.lblCor_002 = New VBLibrary.VB6Label
    Me.lblCor_001 = New VBLibrary.VB6Label
    Me.lblCor_000 = New VBLibrary.VB6Label
    Me.CRTBAR1 = New CRToolBar80.CRTBAR
    Me.cmdBusca = New VBLibrary.VB6CommandButton
    Me.txCracha = New VBLibrary.VB6TextBox
    Me.txCompetencia = New VBLibrary.VB6MaskEdBox
    Me.PL1 = New CRPLst80.PL
    Me.SSTab1 = New VBLibrary.VB6SSTab
    Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage
    Me.cmdTelaListaMarc = New System.Windows.Forms.Button
    Me.cmdTelaProc = New System.Windows.Forms.Button
    Me.cmdApuracao = New System.Windows.Forms.Button
    Me.cmdVisualizaEscala = New System.Windows.Forms.Button
    Me.List1 = New VBLibrary.VB6ListBox
    Me.List2 = New VBLibrary.VB6ListBox
    Me.lblPreAssinalado = New VBLibrary.VB6Label
    Me.lblTipoMarcacao = New VBLibrary.VB6Label
    Me.lblCompensatoria = New VBLibrary.VB6Label
    Me.lblTurno = New VBLibrary.VB6Label
    Me.Label7 = New VBLibrary.VB6Label
    Me.Label6 = New VBLibrary.VB6Label
    Me.Label5 = New VBLibrary.VB6Label
    Me.Label4 = New VBLibrary.VB6Label
    Me.cmdJornadas = New VBLibrary.VB6CommandButton
    Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage
    Me.frOcorrencia = New VBLibrary.VB6Frame
    Me.lblOAbDescricao = New VBLibrary.VB6Label
    Me.cmdCancelaOcor = New VBLibrary.VB6CommandButton
    Me.cmdSalvaOcor = New VBLibrary.VB6CommandButton
    Me.cmdJustificativa = New VBLibrary.VB6CommandButton
    Me.txValorAbono = New VBLibrary.VB6TextBox
    Me.txJustifAtual = New VBLibrary.VB6TextBox
    Me.cmdExcluiOcor = New VBLibrary.VB6CommandButton
    Me.txValorOcorr = New VBLibrary.VB6TextBox
    Me.cmdPListOcor = New VBLibrary.VB6CommandButton
    Me.chkSubstitui = New VBLibrary.VB6CheckBox
    Me.cmdMarca = New VBLibrary.VB6CommandButton
    Me.lblCodOA = New VBLibrary.VB6TextBox
    Me.txCodJustificativa = New VBLibrary.VB6TextBox
    Me.lblJustificativa = New VBLibrary.VB6TextBox
    Me.Label8 = New VBLibrary.VB6Label
    Me.Label9 = New VBLibrary.VB6Label
    Me.lblCodO = New VBLibrary.VB6Label
    Me.Label3 = New VBLibrary.VB6Label
    Me.Label10 = New VBLibrary.VB6Label
    Me.Label11 = New VBLibrary.VB6Label
    Me.lblODescricao = New VBLibrary.VB6Label
    Me.grMovim = New VBLibrary.VB6MSFlexGrid
    Me.SSTab1_TabPage2 = New System.Windows.Forms.TabPage
    Me.SSTab2 = New VBLibrary.VB6SSTab
    Me.SSTab2_TabPage0 = New System.Windows.Forms.TabPage
    Me.cmdSetaS3D = New VBLibrary.VB6CommandButton
    Me.cmdSetaS6E = New VBLibrary.VB6CommandButton
    Me.cmdSetaE6D = New VBLibrary.VB6CommandButton
    Me.cmdSetaE6E = New VBLibrary.VB6CommandButton
    Me.cmdSetaS5D = New VBLibrary.VB6CommandButton
    Me.cmdSetaS5E = New VBLibrary.VB6CommandButton
    Me.cmdSetaE5D = New VBLibrary.VB6CommandButton
    Me.cmdSetaE5E = New VBLibrary.VB6CommandButton
    Me.cmdSetaS4D = New VBLibrary.VB6CommandButton
    Me.cmdSetaS4E = New VBLibrary.VB6CommandButton
    Me.cmdSetaE4D = New VBLibrary.VB6CommandButton
    Me.cmdSetaE4E = New VBLibrary.VB6CommandButton
    Me.cmdSetaS3E = New VBLibrary.VB6CommandButton
    Me.cmdSetaE3E = New VBLibrary.VB6CommandButton
    Me.cmdSetaE3D = New VBLibrary.VB6CommandButton
    Me.cmdSetaS2E = New VBLibrary.VB6CommandButton
    Me.cmdSetaS2D = New VBLibrary.VB6CommandButton
    Me.cmdSetaE2E = New VBLibrary.VB6CommandButton
    Me.cmdSetaE2D = New VBLibrary.VB6CommandButton
    Me.cmdSetaS1E = New VBLibrary.VB6CommandButton
    Me.cmdSetaS1D = New VBLibrary.VB6CommandButton
    Me.cmdSetaE1D = New VBLibrary.VB6CommandButton
    Me.txE1 = New VBLibrary.VB6MaskEdBox
    Me.txS1 = New VBLibrary.VB6MaskEdBox
    Me.txE2 = New VBLibrary.VB6MaskEdBox
    Me.txS2 = New VBLibrary.VB6MaskEdBox
    Me.txE3 = New VBLibrary.VB6MaskEdBox
    Me.txS3 = New VBLibrary.VB6MaskEdBox
    Me.txE4 = New VBLibrary.VB6MaskEdBox
    Me.txS4 = New VBLibrary.VB6MaskEdBox
    Me.txE5 = New VBLibrary.VB6MaskEdBox
    Me.txS5 = New VBLibrary.VB6MaskEdBox
    Me.txE6 = New VBLibrary.VB6MaskEdBox
    Me.txS6 = New VBLibrary.VB6MaskEdBox
    Me.Label40 = New VBLibrary.VB6Label
    Me.Label39 = New VBLibrary.VB6Label
    Me.Label38 = New VBLibrary.VB6Label
    Me.Label37 = New VBLibrary.VB6Label
    Me.Label36 = New VBLibrary.VB6Label
    Me.Label35 = New VBLibrary.VB6Label
    Me.Label14 = New VBLibrary.VB6Label
    Me.Label15 = New VBLibrary.VB6Label
    Me.Label17 = New VBLibrary.VB6Label
    Me.Label18 = New VBLibrary.VB6Label
    Me.Label19 = New VBLibrary.VB6Label
    Me.Label20 = New VBLibrary.VB6Label
    Me.SSTab2_TabPage1 = New System.Windows.Forms.TabPage
    Me.Label27 = New VBLibrary.VB6Label
    Me.Label28 = New VBLibrary.VB6Label
    Me.Label29 = New VBLibrary.VB6Label
    Me.Label30 = New VBLibrary.VB6Label
    Me.Label31 = New VBLibrary.VB6Label
    Me.Label32 = New VBLibrary.VB6Label
    Me.Label41 = New VBLibrary.VB6Label
    Me.Label42 = New VBLibrary.VB6Label
    Me.Label43 = New VBLibrary.VB6Label
    Me.Label44 = New VBLibrary.VB6Label
    Me.Label45 = New VBLibrary.VB6Label
    Me.Label46 = New VBLibrary.VB6Label
    Me.txHoraDesconsiderada_012 = New VBLibrary.VB6MaskEdBox
    Me.txHoraDesconsiderada_011 = New VBLibrary.VB6MaskEdBox
    Me.txHoraDesconsiderada_010 = New VBLibrary.VB6MaskEdBox
    Me.txHoraDesconsiderada_009 = New VBLibrary.VB6MaskEdBox
    Me.txHoraDesconsiderada_008 = New VBLibrary.VB6MaskEdBox
    Me.txHoraDesconsiderada_007 = New VBLibrary.VB6MaskEdBox
    Me.txHoraDesconsiderada_006 = New VBLibrary.VB6MaskEdBox
    Me.txHoraDesconsiderada_005 = New VBLibrary.VB6MaskEdBox
    Me.txHoraDesconsiderada_004 = New VBLibrary.VB6MaskEdBox
    Me.txHoraDesconsiderada_003 = New VBLibrary.VB6MaskEdBox
    Me.txHoraDesconsiderada_002 = New VBLibrary.VB6MaskEdBox
    Me.txHoraDesconsiderada_001 = New VBLibrary.VB6MaskEdBox
    Me.cmdDesconsidera = New VBLibrary.VB6CommandButton
    Me.Frame4 = New VBLibrary.VB6Frame
    Me.OpDia_002 = New VBLibrary.VB6OptionButton
    Me.OpDia_000 = New VBLibrary.VB6OptionButton
    Me.OpDia_001 = New VBLibrary.VB6OptionButton
    Me.OpDesconsidera_001 = New VBLibrary.VB6CheckBox
    Me.OpDesconsidera_002 = New VBLibrary.VB6CheckBox
    Me.OpDesconsidera_003 = New VBLibrary.VB6CheckBox
    Me.OpDesconsidera_004 = New VBLibrary.VB6CheckBox
    Me.OpDesconsidera_005 = New VBLibrary.VB6CheckBox
    Me.OpDesconsidera_006 = New VBLibrary.VB6CheckBox
    Me.OpDesconsidera_007 = New VBLibrary.VB6CheckBox
    Me.OpDesconsidera_008 = New VBLibrary.VB6CheckBox
    Me.OpDesconsidera_009 = New VBLibrary.VB6CheckBox
    Me.OpDesconsidera_010 = New VBLibrary.VB6CheckBox
    Me.OpDesconsidera_011 = New VBLibrary.VB6CheckBox
    Me.OpDesconsidera_012 = New VBLibrary.VB6CheckBox
    Me.SSTab2_TabPage2 = New System.Windows.Forms.TabPage
    Me.Label48 = New VBLibrary.VB6Label
    Me.Label49 = New VBLibrary.VB6Label
    Me.Label50 = New VBLibrary.VB6Label
    Me.Label51 = New VBLibrary.VB6Label
    Me.Label52 = New VBLibrary.VB6Label
    Me.Label53 = New VBLibrary.VB6Label
    Me.Label54 = New VBLibrary.VB6Label
    Me.Label55 = New VBLibrary.VB6Label
    Me.Label56 = New VBLibrary.VB6Label
    Me.Label57 = New VBLibrary.VB6Label
    Me.Label58 = New VBLibrary.VB6Label
    Me.Label59 = New VBLibrary.VB6Label
    Me.txHoraAjuste_012 = New VBLibrary.VB6MaskEdBox
    Me.txHoraAjuste_011 = New VBLibrary.VB6MaskEdBox
    Me.txHoraAjuste_010 = New VBLibrary.VB6MaskEdBox
    Me.txHoraAjuste_009 = New VBLibrary.VB6MaskEdBox
    Me.txHoraAjuste_008 = New VBLibrary.VB6MaskEdBox
    Me.txHoraAjuste_007 = New VBLibrary.VB6MaskEdBox
    Me.txHoraAjuste_006 = New VBLibrary.VB6MaskEdBox
    Me.txHoraAjuste_005 = New VBLibrary.VB6MaskEdBox
    Me.txHoraAjuste_004 = New VBLibrary.VB6MaskEdBox
    Me.txHoraAjuste_003 = New VBLibrary.VB6MaskEdBox
    Me.txHoraAjuste_002 = New VBLibrary.VB6MaskEdBox
    Me.txHoraAjuste_001 = New VBLibrary.VB6MaskEdBox
    Me.Frame1 = New VBLibrary.VB6Frame
    Me.OpDiaAjuste_001 = New VBLibrary.VB6OptionButton
    Me.OpDiaAjuste_000 = New VBLibrary.VB6OptionButton
    Me.cmdAjuste = New VBLibrary.VB6CommandButton
    Me.opAjuste_001 = New VBLibrary.VB6OptionButton
    Me.opAjuste_002 = New VBLibrary.VB6OptionButton
    Me.opAjuste_003 = New VBLibrary.VB6OptionButton
    Me.opAjuste_004 = New VBLibrary.VB6OptionButton
    Me.opAjuste_005 = New VBLibrary.VB6OptionButton
    Me.opAjuste_006 = New VBLibrary.VB6OptionButton
    Me.opAjuste_007 = New VBLibrary.VB6OptionButton
    Me.opAjuste_008 = New VBLibrary.VB6OptionButton
    Me.opAjuste_009 = New VBLibrary.VB6OptionButton
    Me.opAjuste_010 = New VBLibrary.VB6OptionButton
    Me.opAjuste_011 = New VBLibrary.VB6OptionButton
    Me.opAjuste_012 = New VBLibrary.VB6OptionButton
    Me.cmdProcessa = New VBLibrary.VB6CommandButton
    Me.cmdJustifMarcacao = New VBLibrary.VB6CommandButton
    Me.cmdCancelaMarcacao = New VBLibrary.VB6CommandButton
    Me.cmdSalvaMarcacao = New VBLibrary.VB6CommandButton
    Me.txcodJustMarcacao = New VBLibrary.VB6TextBox
    Me.cmdLotacao = New VBLibrary.VB6CommandButton
    Me.txCodLotacao = New VBLibrary.VB6TextBox
    Me.chkCompensado = New VBLibrary.VB6CheckBox
    Me.chkUtil = New VBLibrary.VB6CheckBox
    Me.lblJustifMarcacao = New VBLibrary.VB6Label
    Me.Label13 = New VBLibrary.VB6Label
    Me.lblHorarioRef = New VBLibrary.VB6Label
    Me.Label12 = New VBLibrary.VB6Label
    Me.lblLotacao = New VBLibrary.VB6Label
    Me.Label33 = New VBLibrary.VB6Label
    Me.SSTab1_TabPage3 = New System.Windows.Forms.TabPage
    Me.lblDiaEscalado = New System.Windows.Forms.Label
    Me.lblDiaConsiderado = New VBLibrary.VB6Label
    Me.Label26 = New VBLibrary.VB6Label
    Me.lblCH = New VBLibrary.VB6Label
    Me.Label25 = New VBLibrary.VB6Label
    Me.lblCiclo = New VBLibrary.VB6Label
    Me.lblFase = New VBLibrary.VB6Label
    Me.lblH4 = New VBLibrary.VB6Label
    Me.lblH3 = New VBLibrary.VB6Label
    Me.lblH2 = New VBLibrary.VB6Label
    Me.lblH1 = New VBLibrary.VB6Label
    Me.Label24 = New VBLibrary.VB6Label
    Me.Label23 = New VBLibrary.VB6Label
    Me.Label22 = New VBLibrary.VB6Label
    Me.Label21 = New VBLibrary.VB6Label
    Me.lstAvisos = New VBLibrary.VB6ListBox
    Me.SSTab1_TabPage4 = New System.Windows.Forms.TabPage
    Me.cmdProcAbonamento = New System.Windows.Forms.Button
    Me.txCodLotacao2 = New System.Windows.Forms.TextBox
    Me.lblJustifMarcacao2 = New System.Windows.Forms.TextBox
    Me.txcodJustMarcacao2 = New System.Windows.Forms.TextBox
    Me.lblLotacao2 = New System.Windows.Forms.Label
    Me.cmdDesmarcaTodos = New System.Windows.Forms.Button
    Me.cmdSelTodos = New System.Windows.Forms.Button
    Me.cmdJustifMarcacao2 = New VBLibrary.VB6CommandButton
    Me.cmdlotacao2 = New VBLibrary.VB6CommandButton
    Me.VB6Label2 = New VBLibrary.VB6Label
    Me.VB6Label4 = New VBLibrary.VB6Label
    Me.lstMarcacoes = New System.Windows.Forms.ListBox
    Me.grGrid = New VBLibrary.VB6MSFlexGrid
    Me.Label47 = New VBLibrary.VB6Label
    Me.lblCargo = New VBLibrary.VB6Label
    Me.Label34 = New VBLibrary.VB6Label
    Me.Label1 = New VBLibrary.VB6Label
    Me.Label2 = New VBLibrary.VB6Label
    Me.lblNomeUser = New VBLibrary.VB6Label
    Me.mnuAltHorario = New System.Windows.Forms.ContextMenuStrip(Me.components)
    Me.mnuHorarioAlt_000 = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuHorarioAlt_001 = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuHorarioAlt_002 = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuHorarioAlt_003 = New System.Windows.Forms.ToolStripMenuItem
    Me.CRMATR1 = New CRSelMat80.CRMATR
    Me.LnkProcPendente = New System.Windows.Forms.LinkLabel
    CType(Me.ImageList1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Frame2.SuspendLayout()
    CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SSTab1.SuspendLayout()
    Me.SSTab1_TabPage0.SuspendLayout()
    Me.SSTab1_TabPage1.SuspendLayout()
    Me.frOcorrencia.SuspendLayout()
    CType(Me.grMovim, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SSTab1_TabPage2.SuspendLayout()
    CType(Me.SSTab2, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SSTab2.SuspendLayout()
    Me.SSTab2_TabPage0.SuspendLayout()
    Me.SSTab2_TabPage1.SuspendLayout()
    Me.Frame4.SuspendLayout()
    Me.SSTab2_TabPage2.SuspendLayout()
    Me.Frame1.SuspendLayout()
    Me.SSTab1_TabPage3.SuspendLayout()
    Me.SSTab1_TabPage4.SuspendLayout()
    CType(Me.grGrid, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.mnuAltHorario.SuspendLayout()
    CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'ImageList1
    '
    Me.ImageList1.ImageList = Me.ImageList1_Control
    Me.ImageList1.MaskColor = System.Drawing.Color.Silver
    Me.ImageList1.Name = "ImageList1"
    Me.ImageList1.Name6 = "ImageList1"
    Me.ImageList1.ParentForm = Me
    '
    'ImageList1_Control
    '
    Me.ImageList1_Control.Images.AddStrip(New System.Drawing.Bitmap(64, 16))
    Me.ImageList1_Control.TransparentColor = System.Drawing.Color.Transparent
    Me.ImageList1_Control.Images.SetKeyName(0, "")
    Me.ImageList1_Control.Images.SetKeyName(1, "")
    Me.ImageList1_Control.Images.SetKeyName(2, "")
    Me.ImageList1_Control.Images.SetKeyName(3, "")
    '
    'Frame2
    '
    Me.Frame2.BackColor = System.Drawing.SystemColors.Control
    Me.Frame2.Controls.Add(Me.lblCor_005)
    Me.Frame2.Controls.Add(Me.lblDiaSemana)
    Me.Frame2.Controls.Add(Me.lblData)
    Me.Frame2.Controls.Add(Me.Label16)
    Me.Frame2.Controls.Add(Me.lblCor_004)
    Me.Frame2.Controls.Add(Me.lblCor_003)
    Me.Frame2.Controls.Add(Me.lblCor_002)
    Me.Frame2.Controls.Add(Me.lblCor_001)
    Me.Frame2.Controls.Add(Me.lblCor_000)
    Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Frame2.Location = New System.Drawing.Point(6, 173)
    Me.Frame2.Name = "Frame2"
    Me.Frame2.Size = New System.Drawing.Size(406, 49)
    Me.Frame2.TabIndex = 10
    Me.Frame2.TabStop = False
    '
    'lblCor_005
    '
    Me.lblCor_005.BackColor = System.Drawing.SystemColors.AppWorkspace
    Me.lblCor_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblCor_005.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblCor_005.Location = New System.Drawing.Point(308, 16)
    Me.lblCor_005.Name = "lblCor_005"
    Me.lblCor_005.Size = New System.Drawing.Size(89, 13)
    Me.lblCor_005.TabIndex = 19
    Me.lblCor_005.Visible = False
    '
    'lblDiaSemana
    '
    Me.lblDiaSemana.BackColor = System.Drawing.SystemColors.Control
    Me.lblDiaSemana.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblDiaSemana.ForeColor = System.Drawing.SystemColors.Highlight
    Me.lblDiaSemana.Location = New System.Drawing.Point(129, 12)
    Me.lblDiaSemana.Name = "lblDiaSemana"
    Me.lblDiaSemana.Size = New System.Drawing.Size(138, 17)
    Me.lblDiaSemana.TabIndex = 18
    Me.lblDiaSemana.Text = "diasemana"
    '
    'lblData
    '
    Me.lblData.BackColor = System.Drawing.SystemColors.Control
    Me.lblData.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
    Me.lblData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblData.ForeColor = System.Drawing.SystemColors.Highlight
    Me.lblData.Location = New System.Drawing.Point(41, 12)
    Me.lblData.Name = "lblData"
    Me.lblData.Size = New System.Drawing.Size(77, 17)
    Me.lblData.TabIndex = 17
    '
    'Label16
    '
    Me.Label16.AutoSize = True
    Me.Label16.BackColor = System.Drawing.SystemColors.Control
    Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label16.Location = New System.Drawing.Point(8, 12)
    Me.Label16.Name = "Label16"
    Me.Label16.Size = New System.Drawing.Size(30, 13)
    Me.Label16.TabIndex = 16
    Me.Label16.Text = "Data"
    '
    'lblCor_004
    '
    Me.lblCor_004.BackColor = System.Drawing.SystemColors.AppWorkspace
    Me.lblCor_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblCor_004.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblCor_004.Location = New System.Drawing.Point(308, 32)
    Me.lblCor_004.Name = "lblCor_004"
    Me.lblCor_004.Size = New System.Drawing.Size(89, 13)
    Me.lblCor_004.TabIndex = 15
    '
    'lblCor_003
    '
    Me.lblCor_003.BackColor = System.Drawing.SystemColors.AppWorkspace
    Me.lblCor_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblCor_003.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblCor_003.Location = New System.Drawing.Point(232, 32)
    Me.lblCor_003.Name = "lblCor_003"
    Me.lblCor_003.Size = New System.Drawing.Size(77, 13)
    Me.lblCor_003.TabIndex = 14
    '
    'lblCor_002
    '
    Me.lblCor_002.BackColor = System.Drawing.SystemColors.AppWorkspace
    Me.lblCor_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblCor_002.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblCor_002.Location = New System.Drawing.Point(156, 32)
    Me.lblCor_002.Name = "lblCor_002"
    Me.lblCor_002.Size = New System.Drawing.Size(77, 13)
    Me.lblCor_002.TabIndex = 13
    '
    'lblCor_001
    '
    Me.lblCor_001.BackColor = System.Drawing.SystemColors.AppWorkspace
    Me.lblCor_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblCor_001.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblCor_001.Location = New System.Drawing.Point(80, 32)
    Me.lblCor_001.Name = "lblCor_001"
    Me.lblCor_001.Size = New System.Drawing.Size(77, 13)
    Me.lblCor_001.TabIndex = 12
    '
    'lblCor_000
    '
    Me.lblCor_000.BackColor = System.Drawing.SystemColors.AppWorkspace
    Me.lblCor_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblCor_000.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblCor_000.Location = New System.Drawing.Point(4, 32)
    Me.lblCor_000.Name = "lblCor_000"
    Me.lblCor_000.Size = New System.Drawing.Size(77, 13)
    Me.lblCor_000.TabIndex = 11
    '
    'CRTBAR1
    '
    Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
    Me.CRTBAR1.AutoRedraw = True
    Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
    Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
    Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CRTBAR1.Location = New System.Drawing.Point(0, 0)
    Me.CRTBAR1.Name = "CRTBAR1"
    Me.CRTBAR1.Size = New System.Drawing.Size(1014, 39)
    Me.CRTBAR1.TabIndex = 9
    '
    'cmdBusca
    '
    Me.cmdBusca.BackColor = System.Drawing.SystemColors.Control
    Me.cmdBusca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdBusca.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdBusca.Location = New System.Drawing.Point(384, 48)
    Me.cmdBusca.Name = "cmdBusca"
    Me.cmdBusca.Size = New System.Drawing.Size(53, 21)
    Me.cmdBusca.TabIndex = 2
    Me.cmdBusca.Text = "&Busca"
    Me.cmdBusca.UseVisualStyleBackColor = False
    Me.cmdBusca.Visible = False
    '
    'txCracha
    '
    Me.txCracha.Enabled = False
    Me.txCracha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txCracha.Location = New System.Drawing.Point(232, 40)
    Me.txCracha.Name = "txCracha"
    Me.txCracha.Size = New System.Drawing.Size(177, 20)
    Me.txCracha.TabIndex = 5
    '
    'txCompetencia
    '
    Me.txCompetencia.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
    Me.txCompetencia.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
    Me.txCompetencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txCompetencia.HidePromptOnLeave = True
    Me.txCompetencia.Location = New System.Drawing.Point(84, 40)
    Me.txCompetencia.Mask = "####\/##"
    Me.txCompetencia.Name = "txCompetencia"
    Me.txCompetencia.ResetOnPrompt = False
    Me.txCompetencia.ResetOnSpace = False
    Me.txCompetencia.Size = New System.Drawing.Size(61, 20)
    Me.txCompetencia.TabIndex = 0
    Me.txCompetencia.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
    '
    'PL1
    '
    Me.PL1.AutoRedraw = True
    Me.PL1.BackColor = System.Drawing.SystemColors.Control
    Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.PL1.InvisibleAtRuntime = True
    Me.PL1.KeyPreview = True
    Me.PL1.Location = New System.Drawing.Point(400, 212)
    Me.PL1.Name = "PL1"
    Me.PL1.Size = New System.Drawing.Size(22, 22)
    Me.PL1.TabIndex = 11
    '
    'SSTab1
    '
    Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
    Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
    Me.SSTab1.Controls.Add(Me.SSTab1_TabPage2)
    Me.SSTab1.Controls.Add(Me.SSTab1_TabPage3)
    Me.SSTab1.Controls.Add(Me.SSTab1_TabPage4)
    Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
    Me.SSTab1.Location = New System.Drawing.Point(9, 228)
    Me.SSTab1.Multiline = True
    Me.SSTab1.Name = "SSTab1"
    Me.SSTab1.SelectedIndex = 0
    Me.SSTab1.ShowToolTips = True
    Me.SSTab1.Size = New System.Drawing.Size(408, 381)
    Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
    Me.SSTab1.Tab = 1
    Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
    Me.SSTab1.TabIndex = 4
    Me.SSTab1.TabMaxWidth = 0
    '
    'SSTab1_TabPage0
    '
    Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
    Me.SSTab1_TabPage0.Controls.Add(Me.cmdTelaListaMarc)
    Me.SSTab1_TabPage0.Controls.Add(Me.cmdTelaProc)
    Me.SSTab1_TabPage0.Controls.Add(Me.cmdApuracao)
    Me.SSTab1_TabPage0.Controls.Add(Me.cmdVisualizaEscala)
    Me.SSTab1_TabPage0.Controls.Add(Me.List1)
    Me.SSTab1_TabPage0.Controls.Add(Me.List2)
    Me.SSTab1_TabPage0.Controls.Add(Me.lblPreAssinalado)
    Me.SSTab1_TabPage0.Controls.Add(Me.lblTipoMarcacao)
    Me.SSTab1_TabPage0.Controls.Add(Me.lblCompensatoria)
    Me.SSTab1_TabPage0.Controls.Add(Me.lblTurno)
    Me.SSTab1_TabPage0.Controls.Add(Me.Label7)
    Me.SSTab1_TabPage0.Controls.Add(Me.Label6)
    Me.SSTab1_TabPage0.Controls.Add(Me.Label5)
    Me.SSTab1_TabPage0.Controls.Add(Me.Label4)
    Me.SSTab1_TabPage0.Controls.Add(Me.cmdJornadas)
    Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
    Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
    Me.SSTab1_TabPage0.Size = New System.Drawing.Size(400, 353)
    Me.SSTab1_TabPage0.TabIndex = 0
    Me.SSTab1_TabPage0.Text = "Geral"
    '
    'cmdTelaListaMarc
    '
    Me.cmdTelaListaMarc.Location = New System.Drawing.Point(119, 302)
    Me.cmdTelaListaMarc.Name = "cmdTelaListaMarc"
    Me.cmdTelaListaMarc.Size = New System.Drawing.Size(132, 23)
    Me.cmdTelaListaMarc.TabIndex = 87
    Me.cmdTelaListaMarc.Text = "Marcações Importadas"
    Me.cmdTelaListaMarc.UseVisualStyleBackColor = True
    Me.cmdTelaListaMarc.Visible = False
    '
    'cmdTelaProc
    '
    Me.cmdTelaProc.Location = New System.Drawing.Point(257, 302)
    Me.cmdTelaProc.Name = "cmdTelaProc"
    Me.cmdTelaProc.Size = New System.Drawing.Size(132, 23)
    Me.cmdTelaProc.TabIndex = 86
    Me.cmdTelaProc.Text = "Processa Marcação"
    Me.cmdTelaProc.UseVisualStyleBackColor = True
    Me.cmdTelaProc.Visible = False
    '
    'cmdApuracao
    '
    Me.cmdApuracao.Location = New System.Drawing.Point(257, 327)
    Me.cmdApuracao.Name = "cmdApuracao"
    Me.cmdApuracao.Size = New System.Drawing.Size(132, 23)
    Me.cmdApuracao.TabIndex = 85
    Me.cmdApuracao.Text = "&Visualiza Apuração"
    Me.cmdApuracao.UseVisualStyleBackColor = True
    '
    'cmdVisualizaEscala
    '
    Me.cmdVisualizaEscala.Location = New System.Drawing.Point(119, 327)
    Me.cmdVisualizaEscala.Name = "cmdVisualizaEscala"
    Me.cmdVisualizaEscala.Size = New System.Drawing.Size(132, 23)
    Me.cmdVisualizaEscala.TabIndex = 84
    Me.cmdVisualizaEscala.Text = "Visualiza &Escala"
    Me.cmdVisualizaEscala.UseVisualStyleBackColor = True
    Me.cmdVisualizaEscala.Visible = False
    '
    'List1
    '
    Me.List1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.List1.ItemHeight = 14
    Me.List1.Location = New System.Drawing.Point(8, 140)
    Me.List1.Name = "List1"
    Me.List1.Size = New System.Drawing.Size(381, 158)
    Me.List1.Sorted = True
    Me.List1.TabIndex = 32
    '
    'List2
    '
    Me.List2.BackColor = System.Drawing.Color.White
    Me.List2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.List2.ItemHeight = 14
    Me.List2.Location = New System.Drawing.Point(8, 36)
    Me.List2.Name = "List2"
    Me.List2.Size = New System.Drawing.Size(381, 74)
    Me.List2.TabIndex = 31
    '
    'lblPreAssinalado
    '
    Me.lblPreAssinalado.AutoSize = True
    Me.lblPreAssinalado.BackColor = System.Drawing.SystemColors.Control
    Me.lblPreAssinalado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblPreAssinalado.ForeColor = System.Drawing.SystemColors.Highlight
    Me.lblPreAssinalado.Location = New System.Drawing.Point(215, 120)
    Me.lblPreAssinalado.Name = "lblPreAssinalado"
    Me.lblPreAssinalado.Size = New System.Drawing.Size(27, 13)
    Me.lblPreAssinalado.TabIndex = 78
    Me.lblPreAssinalado.Text = "Não"
    '
    'lblTipoMarcacao
    '
    Me.lblTipoMarcacao.AutoSize = True
    Me.lblTipoMarcacao.BackColor = System.Drawing.SystemColors.Control
    Me.lblTipoMarcacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblTipoMarcacao.ForeColor = System.Drawing.SystemColors.Highlight
    Me.lblTipoMarcacao.Location = New System.Drawing.Point(242, 20)
    Me.lblTipoMarcacao.Name = "lblTipoMarcacao"
    Me.lblTipoMarcacao.Size = New System.Drawing.Size(79, 13)
    Me.lblTipoMarcacao.TabIndex = 72
    Me.lblTipoMarcacao.Text = "Tipo Marcação"
    '
    'lblCompensatoria
    '
    Me.lblCompensatoria.BackColor = System.Drawing.SystemColors.Control
    Me.lblCompensatoria.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblCompensatoria.ForeColor = System.Drawing.SystemColors.Highlight
    Me.lblCompensatoria.Location = New System.Drawing.Point(321, 120)
    Me.lblCompensatoria.Name = "lblCompensatoria"
    Me.lblCompensatoria.Size = New System.Drawing.Size(32, 15)
    Me.lblCompensatoria.TabIndex = 77
    Me.lblCompensatoria.Text = "Não"
    '
    'lblTurno
    '
    Me.lblTurno.BackColor = System.Drawing.SystemColors.Control
    Me.lblTurno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblTurno.ForeColor = System.Drawing.SystemColors.Highlight
    Me.lblTurno.Location = New System.Drawing.Point(38, 120)
    Me.lblTurno.Name = "lblTurno"
    Me.lblTurno.Size = New System.Drawing.Size(45, 14)
    Me.lblTurno.TabIndex = 79
    Me.lblTurno.Text = "Normal"
    '
    'Label7
    '
    Me.Label7.AutoSize = True
    Me.Label7.BackColor = System.Drawing.SystemColors.Control
    Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label7.Location = New System.Drawing.Point(242, 120)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(77, 13)
    Me.Label7.TabIndex = 80
    Me.Label7.Text = "Compensatória"
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.BackColor = System.Drawing.SystemColors.Control
    Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label6.Location = New System.Drawing.Point(90, 120)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(119, 13)
    Me.Label6.TabIndex = 81
    Me.Label6.Text = "Intervalo pré-assinalado"
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.BackColor = System.Drawing.SystemColors.Control
    Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label5.Location = New System.Drawing.Point(5, 120)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(35, 13)
    Me.Label5.TabIndex = 82
    Me.Label5.Text = "Turno"
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.BackColor = System.Drawing.SystemColors.Control
    Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label4.Location = New System.Drawing.Point(7, 20)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(50, 13)
    Me.Label4.TabIndex = 83
    Me.Label4.Text = "Jornadas"
    '
    'cmdJornadas
    '
    Me.cmdJornadas.BackColor = System.Drawing.SystemColors.Control
    Me.cmdJornadas.Enabled = False
    Me.cmdJornadas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdJornadas.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdJornadas.Location = New System.Drawing.Point(366, 116)
    Me.cmdJornadas.Name = "cmdJornadas"
    Me.cmdJornadas.Size = New System.Drawing.Size(24, 21)
    Me.cmdJornadas.TabIndex = 26
    Me.cmdJornadas.Text = "..."
    Me.ToolTip1.SetToolTip(Me.cmdJornadas, "Exibe as jornadas do horário")
    Me.cmdJornadas.UseVisualStyleBackColor = False
    '
    'SSTab1_TabPage1
    '
    Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
    Me.SSTab1_TabPage1.Controls.Add(Me.frOcorrencia)
    Me.SSTab1_TabPage1.Controls.Add(Me.grMovim)
    Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
    Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
    Me.SSTab1_TabPage1.Size = New System.Drawing.Size(400, 353)
    Me.SSTab1_TabPage1.TabIndex = 1
    Me.SSTab1_TabPage1.Text = "Ocorrências"
    '
    'frOcorrencia
    '
    Me.frOcorrencia.BackColor = System.Drawing.SystemColors.Control
    Me.frOcorrencia.Controls.Add(Me.lblOAbDescricao)
    Me.frOcorrencia.Controls.Add(Me.cmdCancelaOcor)
    Me.frOcorrencia.Controls.Add(Me.cmdSalvaOcor)
    Me.frOcorrencia.Controls.Add(Me.cmdJustificativa)
    Me.frOcorrencia.Controls.Add(Me.txValorAbono)
    Me.frOcorrencia.Controls.Add(Me.txJustifAtual)
    Me.frOcorrencia.Controls.Add(Me.cmdExcluiOcor)
    Me.frOcorrencia.Controls.Add(Me.txValorOcorr)
    Me.frOcorrencia.Controls.Add(Me.cmdPListOcor)
    Me.frOcorrencia.Controls.Add(Me.chkSubstitui)
    Me.frOcorrencia.Controls.Add(Me.cmdMarca)
    Me.frOcorrencia.Controls.Add(Me.lblCodOA)
    Me.frOcorrencia.Controls.Add(Me.txCodJustificativa)
    Me.frOcorrencia.Controls.Add(Me.lblJustificativa)
    Me.frOcorrencia.Controls.Add(Me.Label8)
    Me.frOcorrencia.Controls.Add(Me.Label9)
    Me.frOcorrencia.Controls.Add(Me.lblCodO)
    Me.frOcorrencia.Controls.Add(Me.Label3)
    Me.frOcorrencia.Controls.Add(Me.Label10)
    Me.frOcorrencia.Controls.Add(Me.Label11)
    Me.frOcorrencia.Controls.Add(Me.lblODescricao)
    Me.frOcorrencia.Enabled = False
    Me.frOcorrencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.frOcorrencia.ForeColor = System.Drawing.SystemColors.ControlText
    Me.frOcorrencia.Location = New System.Drawing.Point(8, 165)
    Me.frOcorrencia.Name = "frOcorrencia"
    Me.frOcorrencia.Size = New System.Drawing.Size(385, 187)
    Me.frOcorrencia.TabIndex = 33
    Me.frOcorrencia.TabStop = False
    Me.frOcorrencia.Text = "<...>"
    '
    'lblOAbDescricao
    '
    Me.lblOAbDescricao.BackColor = System.Drawing.SystemColors.Control
    Me.lblOAbDescricao.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
    Me.lblOAbDescricao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblOAbDescricao.ForeColor = System.Drawing.SystemColors.Highlight
    Me.lblOAbDescricao.Location = New System.Drawing.Point(69, 100)
    Me.lblOAbDescricao.Name = "lblOAbDescricao"
    Me.lblOAbDescricao.Size = New System.Drawing.Size(308, 20)
    Me.lblOAbDescricao.TabIndex = 48
    Me.lblOAbDescricao.Text = "Descrição"
    '
    'cmdCancelaOcor
    '
    Me.cmdCancelaOcor.BackColor = System.Drawing.SystemColors.Control
    Me.cmdCancelaOcor.Enabled = False
    Me.cmdCancelaOcor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdCancelaOcor.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdCancelaOcor.Location = New System.Drawing.Point(207, 165)
    Me.cmdCancelaOcor.Name = "cmdCancelaOcor"
    Me.cmdCancelaOcor.Size = New System.Drawing.Size(53, 21)
    Me.cmdCancelaOcor.TabIndex = 46
    Me.cmdCancelaOcor.Text = "&Cancela"
    Me.cmdCancelaOcor.UseVisualStyleBackColor = False
    '
    'cmdSalvaOcor
    '
    Me.cmdSalvaOcor.BackColor = System.Drawing.SystemColors.Control
    Me.cmdSalvaOcor.Enabled = False
    Me.cmdSalvaOcor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdSalvaOcor.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdSalvaOcor.Location = New System.Drawing.Point(319, 165)
    Me.cmdSalvaOcor.Name = "cmdSalvaOcor"
    Me.cmdSalvaOcor.Size = New System.Drawing.Size(59, 21)
    Me.cmdSalvaOcor.TabIndex = 37
    Me.cmdSalvaOcor.Text = "Sal&va"
    Me.cmdSalvaOcor.UseVisualStyleBackColor = False
    '
    'cmdJustificativa
    '
    Me.cmdJustificativa.BackColor = System.Drawing.SystemColors.Control
    Me.cmdJustificativa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdJustificativa.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdJustificativa.Location = New System.Drawing.Point(42, 143)
    Me.cmdJustificativa.Name = "cmdJustificativa"
    Me.cmdJustificativa.Size = New System.Drawing.Size(24, 22)
    Me.cmdJustificativa.TabIndex = 41
    Me.cmdJustificativa.Text = "..."
    Me.cmdJustificativa.UseVisualStyleBackColor = False
    '
    'txValorAbono
    '
    Me.txValorAbono.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txValorAbono.Location = New System.Drawing.Point(324, 120)
    Me.txValorAbono.MaxLength = 6
    Me.txValorAbono.Name = "txValorAbono"
    Me.txValorAbono.Size = New System.Drawing.Size(53, 20)
    Me.txValorAbono.TabIndex = 42
    Me.txValorAbono.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txJustifAtual
    '
    Me.txJustifAtual.Enabled = False
    Me.txJustifAtual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txJustifAtual.Location = New System.Drawing.Point(44, 58)
    Me.txJustifAtual.Name = "txJustifAtual"
    Me.txJustifAtual.Size = New System.Drawing.Size(333, 20)
    Me.txJustifAtual.TabIndex = 45
    '
    'cmdExcluiOcor
    '
    Me.cmdExcluiOcor.BackColor = System.Drawing.SystemColors.Control
    Me.cmdExcluiOcor.Enabled = False
    Me.cmdExcluiOcor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdExcluiOcor.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdExcluiOcor.Location = New System.Drawing.Point(263, 165)
    Me.cmdExcluiOcor.Name = "cmdExcluiOcor"
    Me.cmdExcluiOcor.Size = New System.Drawing.Size(53, 21)
    Me.cmdExcluiOcor.TabIndex = 44
    Me.cmdExcluiOcor.Text = "&Exclui"
    Me.cmdExcluiOcor.UseVisualStyleBackColor = False
    '
    'txValorOcorr
    '
    Me.txValorOcorr.Enabled = False
    Me.txValorOcorr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txValorOcorr.Location = New System.Drawing.Point(324, 36)
    Me.txValorOcorr.Multiline = True
    Me.txValorOcorr.Name = "txValorOcorr"
    Me.txValorOcorr.Size = New System.Drawing.Size(53, 19)
    Me.txValorOcorr.TabIndex = 43
    Me.txValorOcorr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'cmdPListOcor
    '
    Me.cmdPListOcor.BackColor = System.Drawing.SystemColors.Control
    Me.cmdPListOcor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdPListOcor.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdPListOcor.Location = New System.Drawing.Point(42, 99)
    Me.cmdPListOcor.Name = "cmdPListOcor"
    Me.cmdPListOcor.Size = New System.Drawing.Size(24, 22)
    Me.cmdPListOcor.TabIndex = 40
    Me.cmdPListOcor.Text = "..."
    Me.cmdPListOcor.UseVisualStyleBackColor = False
    '
    'chkSubstitui
    '
    Me.chkSubstitui.BackColor = System.Drawing.SystemColors.Control
    Me.chkSubstitui.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.chkSubstitui.ForeColor = System.Drawing.SystemColors.ControlText
    Me.chkSubstitui.Location = New System.Drawing.Point(172, 124)
    Me.chkSubstitui.Name = "chkSubstitui"
    Me.chkSubstitui.Size = New System.Drawing.Size(73, 16)
    Me.chkSubstitui.TabIndex = 39
    Me.chkSubstitui.Text = "Substitui"
    Me.chkSubstitui.UseVisualStyleBackColor = False
    '
    'cmdMarca
    '
    Me.cmdMarca.BackColor = System.Drawing.SystemColors.Control
    Me.cmdMarca.Enabled = False
    Me.cmdMarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdMarca.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdMarca.Location = New System.Drawing.Point(68, 165)
    Me.cmdMarca.Name = "cmdMarca"
    Me.cmdMarca.Size = New System.Drawing.Size(127, 21)
    Me.cmdMarca.TabIndex = 38
    Me.cmdMarca.Text = "Abono"
    Me.cmdMarca.UseVisualStyleBackColor = False
    Me.cmdMarca.Visible = False
    '
    'lblCodOA
    '
    Me.lblCodOA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblCodOA.Location = New System.Drawing.Point(4, 100)
    Me.lblCodOA.Name = "lblCodOA"
    Me.lblCodOA.Size = New System.Drawing.Size(37, 20)
    Me.lblCodOA.TabIndex = 35
    '
    'txCodJustificativa
    '
    Me.txCodJustificativa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txCodJustificativa.Location = New System.Drawing.Point(4, 144)
    Me.txCodJustificativa.Name = "txCodJustificativa"
    Me.txCodJustificativa.Size = New System.Drawing.Size(37, 20)
    Me.txCodJustificativa.TabIndex = 36
    '
    'lblJustificativa
    '
    Me.lblJustificativa.BackColor = System.Drawing.SystemColors.Control
    Me.lblJustificativa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblJustificativa.Location = New System.Drawing.Point(69, 144)
    Me.lblJustificativa.Name = "lblJustificativa"
    Me.lblJustificativa.ReadOnly = True
    Me.lblJustificativa.Size = New System.Drawing.Size(308, 20)
    Me.lblJustificativa.TabIndex = 34
    '
    'Label8
    '
    Me.Label8.AutoSize = True
    Me.Label8.BackColor = System.Drawing.SystemColors.Control
    Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label8.Location = New System.Drawing.Point(264, 39)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(57, 13)
    Me.Label8.TabIndex = 54
    Me.Label8.Text = "Valor atual"
    '
    'Label9
    '
    Me.Label9.AutoSize = True
    Me.Label9.BackColor = System.Drawing.SystemColors.Control
    Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label9.Location = New System.Drawing.Point(245, 123)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(76, 13)
    Me.Label9.TabIndex = 53
    Me.Label9.Text = "Valor abonado"
    '
    'lblCodO
    '
    Me.lblCodO.BackColor = System.Drawing.SystemColors.Control
    Me.lblCodO.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
    InitializeComponentPart2()
    InitializeComponentPart3()
    InitializeComponentPart4()
    InitializeComponentPart5()
  End Sub

  End Class
