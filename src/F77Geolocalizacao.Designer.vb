Imports VBLibrary

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F77Geolocalizacao

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        opOrdem = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {opOrdem_001, opOrdem_000})
        Me.ObjectIsInitializing = False
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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

    Public opOrdem As VB6ControlArray(Of VB6OptionButton)
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.chkPontoWeb = New VB6CheckBox
        Me.chkGeolocalizacao = New VB6CheckBox
        Me.Picture1 = New VB6PictureBox
        Me.Label8 = New VB6Label
        Me.Label3 = New VB6Label
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.SSTab = New VB6SSTab
        Me.SSTab_TabPage0 = New System.Windows.Forms.TabPage
        Me.Command4 = New VB6CommandButton
        Me.Command3 = New VB6CommandButton
        Me.lstFilial = New VB6ListBox
        Me.SSTab_TabPage1 = New System.Windows.Forms.TabPage
        Me.lstLotacao = New VB6ListBox
        Me.chkDesabilitadas = New VB6CheckBox
        Me.cmdMarca = New VB6CommandButton
        Me.cmdDesmarca = New VB6CommandButton
        Me.SSTab_TabPage2 = New System.Windows.Forms.TabPage
        Me.Check1 = New VB6CheckBox
        Me.LstCargo = New VB6ListBox
        Me.Command1 = New VB6CommandButton
        Me.Command2 = New VB6CommandButton
        Me.SSTab_TabPage3 = New System.Windows.Forms.TabPage
        Me.lstHorario = New VB6ListBox
        Me.Check2 = New VB6CheckBox
        Me.Command8 = New VB6CommandButton
        Me.Command7 = New VB6CommandButton
        Me.SSTab_TabPage4 = New System.Windows.Forms.TabPage
        Me.Frame3 = New VB6Frame
        Me.opOrdem_001 = New VB6OptionButton
        Me.opOrdem_000 = New VB6OptionButton
        Me.Command5 = New VB6CommandButton
        Me.Command6 = New VB6CommandButton
        Me.lstColab = New VB6ListBox
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SSTab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab.SuspendLayout()
        Me.SSTab_TabPage0.SuspendLayout()
        Me.SSTab_TabPage1.SuspendLayout()
        Me.SSTab_TabPage2.SuspendLayout()
        Me.SSTab_TabPage3.SuspendLayout()
        Me.SSTab_TabPage4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkPontoWeb
        '
        Me.chkPontoWeb.BackColor = System.Drawing.SystemColors.Control
        Me.chkPontoWeb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPontoWeb.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPontoWeb.Location = New System.Drawing.Point(16, 384)
        Me.chkPontoWeb.Name = "chkPontoWeb"
        Me.chkPontoWeb.Size = New System.Drawing.Size(356, 17)
        Me.chkPontoWeb.TabIndex = 27
        Me.chkPontoWeb.Text = "O colaborador não possui acesso ao Ponto Web"
        Me.chkPontoWeb.UseVisualStyleBackColor = False
        '
        'chkGeolocalizacao
        '
        Me.chkGeolocalizacao.BackColor = System.Drawing.SystemColors.Control
        Me.chkGeolocalizacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGeolocalizacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGeolocalizacao.Location = New System.Drawing.Point(16, 360)
        Me.chkGeolocalizacao.Name = "chkGeolocalizacao"
        Me.chkGeolocalizacao.Size = New System.Drawing.Size(181, 18)
        Me.chkGeolocalizacao.TabIndex = 26
        Me.chkGeolocalizacao.Text = "Dispensa Geolocalização"
        Me.chkGeolocalizacao.UseVisualStyleBackColor = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VB6BorderStyleConstants.FixedSingle
        Me.Picture1.Controls.Add(Me.Label8)
        Me.Picture1.Controls.Add(Me.Label3)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(589, 49)
        Me.Picture1.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VB6BackStyleConstants.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(12, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(243, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Cadastro de Exceções na Geolocalização"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VB6BackStyleConstants.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(36, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(334, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Cadastro dos colaboradores que não estão sujeitos à geolocalização."
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.AutoRedraw = True
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(589, 39)
        Me.CRTBAR1.TabIndex = 5
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.SSTab_TabPage0)
        Me.SSTab.Controls.Add(Me.SSTab_TabPage1)
        Me.SSTab.Controls.Add(Me.SSTab_TabPage2)
        Me.SSTab.Controls.Add(Me.SSTab_TabPage3)
        Me.SSTab.Controls.Add(Me.SSTab_TabPage4)
        Me.SSTab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab.Location = New System.Drawing.Point(12, 88)
        Me.SSTab.Multiline = True
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.ShowToolTips = True
        Me.SSTab.Size = New System.Drawing.Size(567, 262)
        Me.SSTab.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab.Tab = 0
        Me.SSTab.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab.TabIndex = 4
        Me.SSTab.TabMaxWidth = 0
        '
        'SSTab_TabPage0
        '
        Me.SSTab_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage0.Controls.Add(Me.Command4)
        Me.SSTab_TabPage0.Controls.Add(Me.Command3)
        Me.SSTab_TabPage0.Controls.Add(Me.lstFilial)
        Me.SSTab_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage0.Name = "SSTab_TabPage0"
        Me.SSTab_TabPage0.Size = New System.Drawing.Size(559, 234)
        Me.SSTab_TabPage0.TabIndex = 0
        Me.SSTab_TabPage0.Text = "Filial"
        '
        'Command4
        '
        Me.Command4.BackColor = System.Drawing.SystemColors.Control
        Me.Command4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command4.Location = New System.Drawing.Point(328, 208)
        Me.Command4.Name = "Command4"
        Me.Command4.Size = New System.Drawing.Size(105, 21)
        Me.Command4.TabIndex = 15
        Me.Command4.Text = "Desmarca Todos"
        Me.Command4.UseVisualStyleBackColor = False
        '
        'Command3
        '
        Me.Command3.BackColor = System.Drawing.SystemColors.Control
        Me.Command3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Location = New System.Drawing.Point(448, 208)
        Me.Command3.Name = "Command3"
        Me.Command3.Size = New System.Drawing.Size(105, 21)
        Me.Command3.TabIndex = 14
        Me.Command3.Text = "Seleciona Todas"
        Me.Command3.UseVisualStyleBackColor = False
        '
        'lstFilial
        '
        Me.lstFilial.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFilial.ItemDataValues = "lstFilial\r0"
        Me.lstFilial.ItemHeight = 14
        Me.lstFilial.Location = New System.Drawing.Point(8, 12)
        Me.lstFilial.Name = "lstFilial"
        Me.lstFilial.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstFilial.Size = New System.Drawing.Size(547, 186)
        Me.lstFilial.TabIndex = 1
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
        Me.SSTab_TabPage1.Size = New System.Drawing.Size(559, 234)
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
        Me.lstLotacao.Size = New System.Drawing.Size(547, 186)
        Me.lstLotacao.TabIndex = 2
        '
        'chkDesabilitadas
        '
        Me.chkDesabilitadas.BackColor = System.Drawing.SystemColors.Control
        Me.chkDesabilitadas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDesabilitadas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDesabilitadas.Location = New System.Drawing.Point(8, 208)
        Me.chkDesabilitadas.Name = "chkDesabilitadas"
        Me.chkDesabilitadas.Size = New System.Drawing.Size(209, 17)
        Me.chkDesabilitadas.TabIndex = 11
        Me.chkDesabilitadas.Text = "Visualiza Lotações Desabilitadas"
        Me.chkDesabilitadas.UseVisualStyleBackColor = False
        '
        'cmdMarca
        '
        Me.cmdMarca.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMarca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMarca.Location = New System.Drawing.Point(448, 208)
        Me.cmdMarca.Name = "cmdMarca"
        Me.cmdMarca.Size = New System.Drawing.Size(105, 21)
        Me.cmdMarca.TabIndex = 12
        Me.cmdMarca.Text = "Seleciona Todas"
        Me.cmdMarca.UseVisualStyleBackColor = False
        '
        'cmdDesmarca
        '
        Me.cmdDesmarca.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmarca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmarca.Location = New System.Drawing.Point(328, 208)
        Me.cmdDesmarca.Name = "cmdDesmarca"
        Me.cmdDesmarca.Size = New System.Drawing.Size(105, 21)
        Me.cmdDesmarca.TabIndex = 13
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
        Me.SSTab_TabPage2.Size = New System.Drawing.Size(559, 234)
        Me.SSTab_TabPage2.TabIndex = 2
        Me.SSTab_TabPage2.Text = "Cargo"
        '
        'Check1
        '
        Me.Check1.BackColor = System.Drawing.SystemColors.Control
        Me.Check1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check1.Location = New System.Drawing.Point(8, 208)
        Me.Check1.Name = "Check1"
        Me.Check1.Size = New System.Drawing.Size(209, 17)
        Me.Check1.TabIndex = 7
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
        Me.LstCargo.Size = New System.Drawing.Size(547, 186)
        Me.LstCargo.TabIndex = 8
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(448, 208)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(105, 21)
        Me.Command1.TabIndex = 9
        Me.Command1.Text = "Seleciona Todas"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(328, 208)
        Me.Command2.Name = "Command2"
        Me.Command2.Size = New System.Drawing.Size(105, 21)
        Me.Command2.TabIndex = 10
        Me.Command2.Text = "Desmarca Todos"
        Me.Command2.UseVisualStyleBackColor = False
        '
        'SSTab_TabPage3
        '
        Me.SSTab_TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage3.Controls.Add(Me.lstHorario)
        Me.SSTab_TabPage3.Controls.Add(Me.Check2)
        Me.SSTab_TabPage3.Controls.Add(Me.Command8)
        Me.SSTab_TabPage3.Controls.Add(Me.Command7)
        Me.SSTab_TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab_TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage3.Name = "SSTab_TabPage3"
        Me.SSTab_TabPage3.Size = New System.Drawing.Size(559, 234)
        Me.SSTab_TabPage3.TabIndex = 3
        Me.SSTab_TabPage3.Text = "Horários"
        '
        'lstHorario
        '
        Me.lstHorario.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstHorario.ItemDataValues = "lstHorario\r0"
        Me.lstHorario.ItemHeight = 14
        Me.lstHorario.Location = New System.Drawing.Point(8, 12)
        Me.lstHorario.Name = "lstHorario"
        Me.lstHorario.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstHorario.Size = New System.Drawing.Size(547, 186)
        Me.lstHorario.TabIndex = 25
        '
        'Check2
        '
        Me.Check2.BackColor = System.Drawing.SystemColors.Control
        Me.Check2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check2.Location = New System.Drawing.Point(8, 208)
        Me.Check2.Name = "Check2"
        Me.Check2.Size = New System.Drawing.Size(209, 17)
        Me.Check2.TabIndex = 24
        Me.Check2.Text = "Visualiza Horários Desabilitados"
        Me.Check2.UseVisualStyleBackColor = False
        '
        'Command8
        '
        Me.Command8.BackColor = System.Drawing.SystemColors.Control
        Me.Command8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command8.Location = New System.Drawing.Point(448, 208)
        Me.Command8.Name = "Command8"
        Me.Command8.Size = New System.Drawing.Size(105, 21)
        Me.Command8.TabIndex = 23
        Me.Command8.Text = "Seleciona Todas"
        Me.Command8.UseVisualStyleBackColor = False
        '
        'Command7
        '
        Me.Command7.BackColor = System.Drawing.SystemColors.Control
        Me.Command7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command7.Location = New System.Drawing.Point(328, 208)
        Me.Command7.Name = "Command7"
        Me.Command7.Size = New System.Drawing.Size(105, 21)
        Me.Command7.TabIndex = 22
        Me.Command7.Text = "Desmarca Todos"
        Me.Command7.UseVisualStyleBackColor = False
        '
        'SSTab_TabPage4
        '
        Me.SSTab_TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage4.Controls.Add(Me.Frame3)
        Me.SSTab_TabPage4.Controls.Add(Me.Command5)
        Me.SSTab_TabPage4.Controls.Add(Me.Command6)
        Me.SSTab_TabPage4.Controls.Add(Me.lstColab)
        Me.SSTab_TabPage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab_TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage4.Name = "SSTab_TabPage4"
        Me.SSTab_TabPage4.Size = New System.Drawing.Size(559, 234)
        Me.SSTab_TabPage4.TabIndex = 4
        Me.SSTab_TabPage4.Text = "Colaboradores"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.opOrdem_001)
        Me.Frame3.Controls.Add(Me.opOrdem_000)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(8, 188)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(217, 41)
        Me.Frame3.TabIndex = 16
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Ordem"
        '
        'opOrdem_001
        '
        Me.opOrdem_001.BackColor = System.Drawing.SystemColors.Control
        Me.opOrdem_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opOrdem_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opOrdem_001.Location = New System.Drawing.Point(120, 16)
        Me.opOrdem_001.Name = "opOrdem_001"
        Me.opOrdem_001.Size = New System.Drawing.Size(83, 17)
        Me.opOrdem_001.TabIndex = 18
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
        Me.opOrdem_000.Location = New System.Drawing.Point(24, 16)
        Me.opOrdem_000.Name = "opOrdem_000"
        Me.opOrdem_000.Size = New System.Drawing.Size(83, 17)
        Me.opOrdem_000.TabIndex = 17
        Me.opOrdem_000.TabStop = True
        Me.opOrdem_000.Text = "Alfabética"
        Me.opOrdem_000.UseVisualStyleBackColor = False
        '
        'Command5
        '
        Me.Command5.BackColor = System.Drawing.SystemColors.Control
        Me.Command5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command5.Location = New System.Drawing.Point(328, 200)
        Me.Command5.Name = "Command5"
        Me.Command5.Size = New System.Drawing.Size(105, 21)
        Me.Command5.TabIndex = 19
        Me.Command5.Text = "Desmarca Todos"
        Me.Command5.UseVisualStyleBackColor = False
        '
        'Command6
        '
        Me.Command6.BackColor = System.Drawing.SystemColors.Control
        Me.Command6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command6.Location = New System.Drawing.Point(448, 200)
        Me.Command6.Name = "Command6"
        Me.Command6.Size = New System.Drawing.Size(105, 21)
        Me.Command6.TabIndex = 20
        Me.Command6.Text = "Seleciona Todas"
        Me.Command6.UseVisualStyleBackColor = False
        '
        'lstColab
        '
        Me.lstColab.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstColab.ItemHeight = 14
        Me.lstColab.Location = New System.Drawing.Point(8, 12)
        Me.lstColab.Name = "lstColab"
        Me.lstColab.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstColab.Size = New System.Drawing.Size(547, 172)
        Me.lstColab.TabIndex = 21
        '
        'F77Geolocalizacao
        '
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(589, 413)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.chkPontoWeb)
        Me.Controls.Add(Me.chkGeolocalizacao)
        Me.Controls.Add(Me.SSTab)
        Me.HelpContextID = 60400000
        Me.Location = New System.Drawing.Point(0, -3)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "F77Geolocalizacao"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Horários"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SSTab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab.ResumeLayout(False)
        Me.SSTab_TabPage0.ResumeLayout(False)
        Me.SSTab_TabPage1.ResumeLayout(False)
        Me.SSTab_TabPage2.ResumeLayout(False)
        Me.SSTab_TabPage3.ResumeLayout(False)
        Me.SSTab_TabPage4.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents chkPontoWeb As VB6CheckBox
    Public WithEvents chkGeolocalizacao As VB6CheckBox
    Public WithEvents Picture1 As VB6PictureBox
    Public WithEvents Label8 As VB6Label
    Public WithEvents Label3 As VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents SSTab As VB6SSTab
    Public WithEvents SSTab_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents Command4 As VB6CommandButton
    Public WithEvents Command3 As VB6CommandButton
    Public WithEvents lstFilial As VB6ListBox
    Public WithEvents SSTab_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents lstLotacao As VB6ListBox
    Public WithEvents chkDesabilitadas As VB6CheckBox
    Public WithEvents cmdMarca As VB6CommandButton
    Public WithEvents cmdDesmarca As VB6CommandButton
    Public WithEvents SSTab_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents Check1 As VB6CheckBox
    Public WithEvents LstCargo As VB6ListBox
    Public WithEvents Command1 As VB6CommandButton
    Public WithEvents Command2 As VB6CommandButton
    Public WithEvents SSTab_TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents lstHorario As VB6ListBox
    Public WithEvents Check2 As VB6CheckBox
    Public WithEvents Command8 As VB6CommandButton
    Public WithEvents Command7 As VB6CommandButton
    Public WithEvents SSTab_TabPage4 As System.Windows.Forms.TabPage
    Public WithEvents Frame3 As VB6Frame
    Public WithEvents opOrdem_001 As VB6OptionButton
    Public WithEvents opOrdem_000 As VB6OptionButton
    Public WithEvents Command5 As VB6CommandButton
    Public WithEvents Command6 As VB6CommandButton
    Public WithEvents lstColab As VB6ListBox
End Class
