<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class f77CadDispositivo
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponents()

        'Add any initialization after the InitializeComponent() call.
        AddHandler CRTBAR1.Clicado, AddressOf CRTBAR1_Clicado
    End Sub
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        Me.ObjectIsInitializing = False
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents picTitulo As VBLibrary.VB6PictureBox
    Public WithEvents lblTitulo As VBLibrary.VB6Label
    Public WithEvents lblSubtitulo As VBLibrary.VB6Label
    Public WithEvents SSTab1 As VBLibrary.VB6SSTab
    Public WithEvents SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents grGrid As VBLibrary.VB6MSFlexGrid
    Public WithEvents SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents Label0 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents txCodigo As VBLibrary.VB6TextBox
    Public WithEvents txDenominacao As VBLibrary.VB6TextBox
    Public WithEvents frSerial As VBLibrary.VB6Frame
    Public WithEvents cbCOMVelocidade As VBLibrary.VB6ComboBox
    Public WithEvents txCOMPorta As VBLibrary.VB6TextBox
    Public WithEvents txCOMNroDispositivo As VBLibrary.VB6TextBox
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents cbModoComunicacao As VBLibrary.VB6ComboBox
    Public WithEvents chkCatraca As VBLibrary.VB6CheckBox
    Public WithEvents cbTipoComunicacao As VBLibrary.VB6ComboBox
    Public WithEvents chkSituacao As VBLibrary.VB6CheckBox
    Public WithEvents cmdMsg As VBLibrary.VB6CommandButton
    Public WithEvents txEnderIP As VBLibrary.VB6TextBox
    Public WithEvents txPortaTCP As VBLibrary.VB6TextBox
    Public WithEvents frLocal As VBLibrary.VB6Frame
    Public WithEvents txCodLocal As VBLibrary.VB6TextBox
    Public WithEvents cmdCodLocal As VBLibrary.VB6CommandButton
    Public WithEvents lblLocal As VBLibrary.VB6Label
    Public WithEvents frFabricante As VBLibrary.VB6Frame
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents txCodLotacao As VBLibrary.VB6TextBox
    Public WithEvents cmdLotacao As VBLibrary.VB6CommandButton
    Public WithEvents txNroFabricacao As VBLibrary.VB6TextBox
    Public WithEvents cmdFabricante As VBLibrary.VB6CommandButton
    Public WithEvents txCodFabricante As VBLibrary.VB6TextBox
    Public WithEvents lblLotacao As VBLibrary.VB6Label
    Public WithEvents Label9 As VBLibrary.VB6Label
    Public WithEvents Label10 As VBLibrary.VB6Label
    Public WithEvents lblFabricante As VBLibrary.VB6Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.picTitulo = New VBLibrary.VB6PictureBox
        Me.lblTitulo = New VBLibrary.VB6Label
        Me.lblSubtitulo = New VBLibrary.VB6Label
        Me.SSTab1 = New VBLibrary.VB6SSTab
        Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage
        Me.grGrid = New VBLibrary.VB6MSFlexGrid
        Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me.txCodigo = New VBLibrary.VB6TextBox
        Me.txDenominacao = New VBLibrary.VB6TextBox
        Me.cbModoComunicacao = New VBLibrary.VB6ComboBox
        Me.chkCatraca = New VBLibrary.VB6CheckBox
        Me.cbTipoComunicacao = New VBLibrary.VB6ComboBox
        Me.chkSituacao = New VBLibrary.VB6CheckBox
        Me.txEnderIP = New VBLibrary.VB6TextBox
        Me.txPortaTCP = New VBLibrary.VB6TextBox
        Me.Label0 = New VBLibrary.VB6Label
        Me.Label1 = New VBLibrary.VB6Label
        Me.Label2 = New VBLibrary.VB6Label
        Me.Label3 = New VBLibrary.VB6Label
        Me.Label4 = New VBLibrary.VB6Label
        Me.Label8 = New VBLibrary.VB6Label
        Me.frSerial = New VBLibrary.VB6Frame
        Me.cbCOMVelocidade = New VBLibrary.VB6ComboBox
        Me.txCOMPorta = New VBLibrary.VB6TextBox
        Me.txCOMNroDispositivo = New VBLibrary.VB6TextBox
        Me.Label7 = New VBLibrary.VB6Label
        Me.Label6 = New VBLibrary.VB6Label
        Me.Label5 = New VBLibrary.VB6Label
        Me.cmdMsg = New VBLibrary.VB6CommandButton
        Me.frLocal = New VBLibrary.VB6Frame
        Me.txCodLocal = New VBLibrary.VB6TextBox
        Me.lblLocal = New VBLibrary.VB6Label
        Me.cmdCodLocal = New VBLibrary.VB6CommandButton
        Me.frFabricante = New VBLibrary.VB6Frame
        Me.txCodLotacao = New VBLibrary.VB6TextBox
        Me.txNroFabricacao = New VBLibrary.VB6TextBox
        Me.txCodFabricante = New VBLibrary.VB6TextBox
        Me.lblLotacao = New VBLibrary.VB6Label
        Me.lblFabricante = New VBLibrary.VB6Label
        Me.PL1 = New CRPLst80.PL
        Me.cmdLotacao = New VBLibrary.VB6CommandButton
        Me.cmdFabricante = New VBLibrary.VB6CommandButton
        Me.Label9 = New VBLibrary.VB6Label
        Me.Label10 = New VBLibrary.VB6Label
        Me.CRTBAR1.BeginInit()
        Me.picTitulo.BeginInit()
        Me.picTitulo.SuspendLayout()
        Me.SSTab1.BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.SSTab1_TabPage0.SuspendLayout()
        Me.grGrid.BeginInit()
        Me.SSTab1_TabPage1.SuspendLayout()
        Me.frSerial.SuspendLayout()
        Me.frLocal.SuspendLayout()
        Me.frFabricante.SuspendLayout()
        Me.PL1.BeginInit()
        Me.SuspendLayout()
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
        Me.CRTBAR1.Size = New System.Drawing.Size(452, 39)
        Me.CRTBAR1.TabIndex = 25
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
        Me.picTitulo.Size = New System.Drawing.Size(452, 49)
        Me.picTitulo.TabIndex = 11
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
        Me.lblTitulo.Size = New System.Drawing.Size(110, 13)
        Me.lblTitulo.TabIndex = 13
        Me.lblTitulo.Text = "Cadastro de REPs"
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
        Me.lblSubtitulo.Size = New System.Drawing.Size(307, 13)
        Me.lblSubtitulo.TabIndex = 12
        Me.lblSubtitulo.Text = "Cadastro de Dispositivos de Registro Eletrônico de Ponto(REP)."
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
        Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab1.Location = New System.Drawing.Point(8, 92)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(442, 408)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.Tab = 0
        Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab1.TabIndex = 14
        Me.SSTab1.TabMaxWidth = 0
        '
        'SSTab1_TabPage0
        '
        Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage0.Controls.Add(Me.grGrid)
        Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
        Me.SSTab1_TabPage0.Size = New System.Drawing.Size(434, 380)
        Me.SSTab1_TabPage0.TabIndex = 0
        Me.SSTab1_TabPage0.Text = "Cadastro"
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
        Me.grGrid.GridLineWidth = CShort(0)
        Me.grGrid.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grGrid.Location = New System.Drawing.Point(4, 4)
        Me.grGrid.Name = "grGrid"
        Me.grGrid.Redraw = False
        Me.grGrid.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grGrid.Size = New System.Drawing.Size(425, 369)
        Me.grGrid.TabIndex = 15
        '
        'SSTab1_TabPage1
        '
        Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage1.Controls.Add(Me.txCodigo)
        Me.SSTab1_TabPage1.Controls.Add(Me.txDenominacao)
        Me.SSTab1_TabPage1.Controls.Add(Me.cbModoComunicacao)
        Me.SSTab1_TabPage1.Controls.Add(Me.chkCatraca)
        Me.SSTab1_TabPage1.Controls.Add(Me.cbTipoComunicacao)
        Me.SSTab1_TabPage1.Controls.Add(Me.chkSituacao)
        Me.SSTab1_TabPage1.Controls.Add(Me.txEnderIP)
        Me.SSTab1_TabPage1.Controls.Add(Me.txPortaTCP)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label0)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label1)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label2)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label3)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label4)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label8)
        Me.SSTab1_TabPage1.Controls.Add(Me.frSerial)
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdMsg)
        Me.SSTab1_TabPage1.Controls.Add(Me.frLocal)
        Me.SSTab1_TabPage1.Controls.Add(Me.frFabricante)
        Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
        Me.SSTab1_TabPage1.Size = New System.Drawing.Size(434, 380)
        Me.SSTab1_TabPage1.TabIndex = 1
        Me.SSTab1_TabPage1.Text = "..."
        '
        'txCodigo
        '
        Me.txCodigo.Enabled = False
        Me.txCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodigo.Location = New System.Drawing.Point(8, 24)
        Me.txCodigo.MaxLength = 5
        Me.txCodigo.Name = "txCodigo"
        Me.txCodigo.Size = New System.Drawing.Size(68, 20)
        Me.txCodigo.TabIndex = 0
        Me.txCodigo.TabStop = False
        '
        'txDenominacao
        '
        Me.txDenominacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenominacao.Location = New System.Drawing.Point(80, 24)
        Me.txDenominacao.MaxLength = 70
        Me.txDenominacao.Name = "txDenominacao"
        Me.txDenominacao.Size = New System.Drawing.Size(344, 20)
        Me.txDenominacao.TabIndex = 1
        Me.txDenominacao.TabStop = False
        '
        'cbModoComunicacao
        '
        Me.cbModoComunicacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbModoComunicacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbModoComunicacao.Location = New System.Drawing.Point(124, 80)
        Me.cbModoComunicacao.Name = "cbModoComunicacao"
        Me.cbModoComunicacao.Size = New System.Drawing.Size(105, 21)
        Me.cbModoComunicacao.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropDownList
        Me.cbModoComunicacao.TabIndex = 3
        '
        'chkCatraca
        '
        Me.chkCatraca.BackColor = System.Drawing.SystemColors.Control
        Me.chkCatraca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCatraca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCatraca.Location = New System.Drawing.Point(236, 144)
        Me.chkCatraca.Name = "chkCatraca"
        Me.chkCatraca.Size = New System.Drawing.Size(71, 21)
        Me.chkCatraca.TabIndex = 9
        Me.chkCatraca.Text = "Catraca"
        Me.chkCatraca.UseVisualStyleBackColor = False
        '
        'cbTipoComunicacao
        '
        Me.cbTipoComunicacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTipoComunicacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTipoComunicacao.Location = New System.Drawing.Point(124, 52)
        Me.cbTipoComunicacao.Name = "cbTipoComunicacao"
        Me.cbTipoComunicacao.Size = New System.Drawing.Size(105, 21)
        Me.cbTipoComunicacao.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropDownList
        Me.cbTipoComunicacao.TabIndex = 2
        '
        'chkSituacao
        '
        Me.chkSituacao.BackColor = System.Drawing.SystemColors.Control
        Me.chkSituacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSituacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSituacao.Location = New System.Drawing.Point(336, 144)
        Me.chkSituacao.Name = "chkSituacao"
        Me.chkSituacao.Size = New System.Drawing.Size(87, 21)
        Me.chkSituacao.TabIndex = 10
        Me.chkSituacao.Text = "Desabilitado"
        Me.chkSituacao.UseVisualStyleBackColor = False
        '
        'txEnderIP
        '
        Me.txEnderIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txEnderIP.Location = New System.Drawing.Point(124, 108)
        Me.txEnderIP.MaxLength = 15
        Me.txEnderIP.Name = "txEnderIP"
        Me.txEnderIP.Size = New System.Drawing.Size(105, 20)
        Me.txEnderIP.TabIndex = 4
        '
        'txPortaTCP
        '
        Me.txPortaTCP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txPortaTCP.Location = New System.Drawing.Point(124, 136)
        Me.txPortaTCP.Name = "txPortaTCP"
        Me.txPortaTCP.Size = New System.Drawing.Size(65, 20)
        Me.txPortaTCP.TabIndex = 5
        '
        'Label0
        '
        Me.Label0.AutoSize = True
        Me.Label0.BackColor = System.Drawing.SystemColors.Control
        Me.Label0.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label0.Location = New System.Drawing.Point(5, 8)
        Me.Label0.Name = "Label0"
        Me.Label0.Size = New System.Drawing.Size(40, 13)
        Me.Label0.TabIndex = 16
        Me.Label0.Text = "Código"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(77, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 13)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Denominação"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(9, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(111, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Tipo de Comunicação"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(3, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(117, 13)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Modo de Comunicação"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(55, 111)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 13)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "Endereço IP"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(64, 139)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 13)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "Porta TCP"
        '
        'frSerial
        '
        Me.frSerial.BackColor = System.Drawing.SystemColors.Control
        Me.frSerial.Controls.Add(Me.cbCOMVelocidade)
        Me.frSerial.Controls.Add(Me.txCOMPorta)
        Me.frSerial.Controls.Add(Me.txCOMNroDispositivo)
        Me.frSerial.Controls.Add(Me.Label7)
        Me.frSerial.Controls.Add(Me.Label6)
        Me.frSerial.Controls.Add(Me.Label5)
        Me.frSerial.Enabled = False
        Me.frSerial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frSerial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frSerial.Location = New System.Drawing.Point(236, 48)
        Me.frSerial.Name = "frSerial"
        Me.frSerial.Size = New System.Drawing.Size(189, 93)
        Me.frSerial.TabIndex = 20
        Me.frSerial.TabStop = False
        Me.frSerial.Text = "Serial"
        '
        'cbCOMVelocidade
        '
        Me.cbCOMVelocidade.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCOMVelocidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCOMVelocidade.Location = New System.Drawing.Point(92, 40)
        Me.cbCOMVelocidade.Name = "cbCOMVelocidade"
        Me.cbCOMVelocidade.Size = New System.Drawing.Size(85, 21)
        Me.cbCOMVelocidade.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropDownList
        Me.cbCOMVelocidade.TabIndex = 7
        '
        'txCOMPorta
        '
        Me.txCOMPorta.Enabled = False
        Me.txCOMPorta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCOMPorta.Location = New System.Drawing.Point(92, 64)
        Me.txCOMPorta.MaxLength = 10
        Me.txCOMPorta.Name = "txCOMPorta"
        Me.txCOMPorta.Size = New System.Drawing.Size(85, 20)
        Me.txCOMPorta.TabIndex = 8
        Me.txCOMPorta.TabStop = False
        '
        'txCOMNroDispositivo
        '
        Me.txCOMNroDispositivo.Enabled = False
        Me.txCOMNroDispositivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCOMNroDispositivo.Location = New System.Drawing.Point(92, 16)
        Me.txCOMNroDispositivo.MaxLength = 3
        Me.txCOMNroDispositivo.Name = "txCOMNroDispositivo"
        Me.txCOMNroDispositivo.Size = New System.Drawing.Size(85, 20)
        Me.txCOMNroDispositivo.TabIndex = 6
        Me.txCOMNroDispositivo.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(28, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 13)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Velocidade"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(55, 67)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 13)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Porta"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(7, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 13)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Nro. Dispositivo"
        '
        'cmdMsg
        '
        Me.cmdMsg.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMsg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMsg.Location = New System.Drawing.Point(346, 352)
        Me.cmdMsg.Name = "cmdMsg"
        Me.cmdMsg.Size = New System.Drawing.Size(80, 22)
        Me.cmdMsg.TabIndex = 24
        Me.cmdMsg.Text = "&Mensagens"
        Me.cmdMsg.UseVisualStyleBackColor = False
        '
        'frLocal
        '
        Me.frLocal.BackColor = System.Drawing.SystemColors.Control
        Me.frLocal.Controls.Add(Me.txCodLocal)
        Me.frLocal.Controls.Add(Me.lblLocal)
        Me.frLocal.Controls.Add(Me.cmdCodLocal)
        Me.frLocal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frLocal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frLocal.Location = New System.Drawing.Point(4, 168)
        Me.frLocal.Name = "frLocal"
        Me.frLocal.Size = New System.Drawing.Size(421, 49)
        Me.frLocal.TabIndex = 28
        Me.frLocal.TabStop = False
        Me.frLocal.Text = "Local"
        '
        'txCodLocal
        '
        Me.txCodLocal.Enabled = False
        Me.txCodLocal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodLocal.Location = New System.Drawing.Point(8, 20)
        Me.txCodLocal.MaxLength = 5
        Me.txCodLocal.Name = "txCodLocal"
        Me.txCodLocal.Size = New System.Drawing.Size(68, 20)
        Me.txCodLocal.TabIndex = 30
        Me.txCodLocal.TabStop = False
        '
        'lblLocal
        '
        Me.lblLocal.BackColor = System.Drawing.SystemColors.Control
        Me.lblLocal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblLocal.Location = New System.Drawing.Point(108, 24)
        Me.lblLocal.Name = "lblLocal"
        Me.lblLocal.Size = New System.Drawing.Size(301, 13)
        Me.lblLocal.TabIndex = 31
        Me.lblLocal.Text = "Local"
        '
        'cmdCodLocal
        '
        Me.cmdCodLocal.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCodLocal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCodLocal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCodLocal.Location = New System.Drawing.Point(80, 19)
        Me.cmdCodLocal.Name = "cmdCodLocal"
        Me.cmdCodLocal.Size = New System.Drawing.Size(24, 22)
        Me.cmdCodLocal.TabIndex = 29
        Me.cmdCodLocal.Text = "..."
        Me.cmdCodLocal.UseVisualStyleBackColor = False
        '
        'frFabricante
        '
        Me.frFabricante.BackColor = System.Drawing.SystemColors.Control
        Me.frFabricante.Controls.Add(Me.txCodLotacao)
        Me.frFabricante.Controls.Add(Me.txNroFabricacao)
        Me.frFabricante.Controls.Add(Me.txCodFabricante)
        Me.frFabricante.Controls.Add(Me.lblLotacao)
        Me.frFabricante.Controls.Add(Me.lblFabricante)
        Me.frFabricante.Controls.Add(Me.PL1)
        Me.frFabricante.Controls.Add(Me.cmdLotacao)
        Me.frFabricante.Controls.Add(Me.cmdFabricante)
        Me.frFabricante.Controls.Add(Me.Label9)
        Me.frFabricante.Controls.Add(Me.Label10)
        Me.frFabricante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frFabricante.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frFabricante.Location = New System.Drawing.Point(4, 220)
        Me.frFabricante.Name = "frFabricante"
        Me.frFabricante.Size = New System.Drawing.Size(421, 125)
        Me.frFabricante.TabIndex = 32
        Me.frFabricante.TabStop = False
        Me.frFabricante.Text = "Fabricante"
        '
        'txCodLotacao
        '
        Me.txCodLotacao.Enabled = False
        Me.txCodLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodLotacao.Location = New System.Drawing.Point(8, 96)
        Me.txCodLotacao.Name = "txCodLotacao"
        Me.txCodLotacao.ReadOnly = True
        Me.txCodLotacao.Size = New System.Drawing.Size(121, 20)
        Me.txCodLotacao.TabIndex = 40
        '
        'txNroFabricacao
        '
        Me.txNroFabricacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNroFabricacao.Location = New System.Drawing.Point(104, 48)
        Me.txNroFabricacao.MaxLength = 17
        Me.txNroFabricacao.Name = "txNroFabricacao"
        Me.txNroFabricacao.Size = New System.Drawing.Size(193, 20)
        Me.txNroFabricacao.TabIndex = 37
        '
        'txCodFabricante
        '
        Me.txCodFabricante.Enabled = False
        Me.txCodFabricante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodFabricante.Location = New System.Drawing.Point(8, 24)
        Me.txCodFabricante.Name = "txCodFabricante"
        Me.txCodFabricante.Size = New System.Drawing.Size(69, 20)
        Me.txCodFabricante.TabIndex = 33
        '
        'lblLotacao
        '
        Me.lblLotacao.BackColor = System.Drawing.SystemColors.Control
        Me.lblLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLotacao.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblLotacao.Location = New System.Drawing.Point(159, 100)
        Me.lblLotacao.Name = "lblLotacao"
        Me.lblLotacao.Size = New System.Drawing.Size(241, 13)
        Me.lblLotacao.TabIndex = 41
        Me.lblLotacao.Text = "Lotacao"
        '
        'lblFabricante
        '
        Me.lblFabricante.BackColor = System.Drawing.SystemColors.Control
        Me.lblFabricante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFabricante.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblFabricante.Location = New System.Drawing.Point(109, 28)
        Me.lblFabricante.Name = "lblFabricante"
        Me.lblFabricante.Size = New System.Drawing.Size(297, 13)
        Me.lblFabricante.TabIndex = 35
        Me.lblFabricante.Text = "fabricante"
        '
        'PL1
        '
        Me.PL1.AutoRedraw = True
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(384, 16)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 0
        '
        'cmdLotacao
        '
        Me.cmdLotacao.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLotacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLotacao.Location = New System.Drawing.Point(132, 95)
        Me.cmdLotacao.Name = "cmdLotacao"
        Me.cmdLotacao.Size = New System.Drawing.Size(24, 22)
        Me.cmdLotacao.TabIndex = 39
        Me.cmdLotacao.Text = "..."
        Me.cmdLotacao.UseVisualStyleBackColor = False
        '
        'cmdFabricante
        '
        Me.cmdFabricante.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFabricante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFabricante.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFabricante.Location = New System.Drawing.Point(80, 23)
        Me.cmdFabricante.Name = "cmdFabricante"
        Me.cmdFabricante.Size = New System.Drawing.Size(24, 22)
        Me.cmdFabricante.TabIndex = 34
        Me.cmdFabricante.Text = "..."
        Me.cmdFabricante.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(5, 80)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(105, 15)
        Me.Label9.TabIndex = 38
        Me.Label9.Text = "Lotação para Rateio"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(3, 51)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(97, 13)
        Me.Label10.TabIndex = 36
        Me.Label10.Text = "Número fabricação"
        '
        'f77CadDispositivo
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(452, 508)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.picTitulo)
        Me.Controls.Add(Me.SSTab1)
        Me.HelpContextID = 200107000
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77CadDispositivo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastros"
        Me.CRTBAR1.EndInit()
        Me.picTitulo.EndInit()
        Me.picTitulo.ResumeLayout(False)
        Me.picTitulo.PerformLayout()
        Me.SSTab1.EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me.SSTab1_TabPage0.ResumeLayout(False)
        Me.grGrid.EndInit()
        Me.SSTab1_TabPage1.ResumeLayout(False)
        Me.SSTab1_TabPage1.PerformLayout()
        Me.frSerial.ResumeLayout(False)
        Me.frSerial.PerformLayout()
        Me.frLocal.ResumeLayout(False)
        Me.frLocal.PerformLayout()
        Me.frFabricante.ResumeLayout(False)
        Me.frFabricante.PerformLayout()
        Me.PL1.EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
