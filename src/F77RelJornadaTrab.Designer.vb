<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F77RelJornadaTrab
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

    Public optQbr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        Me.InitializeComponent()
        Me.optQbr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optQbr_000, optQbr_001, optQbr_003, optQbr_002})
        MyBase.ObjectIsInitializing = False
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CtrPto.F77RelJornadaTrab))
        Me.SSTab = New VBLibrary.VB6SSTab()
        Me.SSTab_TabPage0 = New System.Windows.Forms.TabPage()
        Me.lstLotacao = New VBLibrary.VB6ListBox()
        Me.chkDesabilitadas = New VBLibrary.VB6CheckBox()
        Me.cmdMarca = New VBLibrary.VB6CommandButton()
        Me.cmdDesmarca = New VBLibrary.VB6CommandButton()
        Me.SSTab_TabPage1 = New System.Windows.Forms.TabPage()
        Me.Check1 = New VBLibrary.VB6CheckBox()
        Me.LstCargo = New VBLibrary.VB6ListBox()
        Me.Command1 = New VBLibrary.VB6CommandButton()
        Me.Command2 = New VBLibrary.VB6CommandButton()
        Me.SSTab_TabPage2 = New System.Windows.Forms.TabPage()
        Me.Command4 = New VBLibrary.VB6CommandButton()
        Me.Command3 = New VBLibrary.VB6CommandButton()
        Me.lstColab = New VBLibrary.VB6ListBox()
        Me.CRMATR1 = New CRSelMat80.CRMATR()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.optQbr_000 = New VBLibrary.VB6OptionButton()
        Me.optQbr_001 = New VBLibrary.VB6OptionButton()
        Me.optQbr_003 = New VBLibrary.VB6OptionButton()
        Me.optQbr_002 = New VBLibrary.VB6OptionButton()
        Me.Frame6 = New VBLibrary.VB6Frame()
        Me.mskCompetenciaIni = New VBLibrary.VB6MaskEdBox()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.Label1 = New VBLibrary.VB6Label()
        CType(Me.SSTab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab.SuspendLayout()
        Me.SSTab_TabPage0.SuspendLayout()
        Me.SSTab_TabPage1.SuspendLayout()
        Me.SSTab_TabPage2.SuspendLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        Me.Frame6.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.SSTab_TabPage0)
        Me.SSTab.Controls.Add(Me.SSTab_TabPage1)
        Me.SSTab.Controls.Add(Me.SSTab_TabPage2)
        Me.SSTab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab.Location = New System.Drawing.Point(8, 240)
        Me.SSTab.Multiline = True
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.ShowToolTips = True
        Me.SSTab.Size = New System.Drawing.Size(572, 273)
        Me.SSTab.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab.Tab = CType(0, Short)
        Me.SSTab.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab.TabIndex = 21
        Me.SSTab.TabMaxWidth = 0!
        '
        'SSTab_TabPage0
        '
        Me.SSTab_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage0.Controls.Add(Me.lstLotacao)
        Me.SSTab_TabPage0.Controls.Add(Me.chkDesabilitadas)
        Me.SSTab_TabPage0.Controls.Add(Me.cmdMarca)
        Me.SSTab_TabPage0.Controls.Add(Me.cmdDesmarca)
        Me.SSTab_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage0.Name = "SSTab_TabPage0"
        Me.SSTab_TabPage0.Size = New System.Drawing.Size(564, 245)
        Me.SSTab_TabPage0.TabIndex = 0
        Me.SSTab_TabPage0.Text = "Lotação"
        '
        'lstLotacao
        '
        Me.lstLotacao.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstLotacao.ItemHeight = 14
        Me.lstLotacao.Location = New System.Drawing.Point(8, 12)
        Me.lstLotacao.Name = "lstLotacao"
        Me.lstLotacao.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstLotacao.Size = New System.Drawing.Size(547, 200)
        Me.lstLotacao.TabIndex = 5
        '
        'chkDesabilitadas
        '
        Me.chkDesabilitadas.BackColor = System.Drawing.SystemColors.Control
        Me.chkDesabilitadas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDesabilitadas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDesabilitadas.Location = New System.Drawing.Point(8, 220)
        Me.chkDesabilitadas.Name = "chkDesabilitadas"
        Me.chkDesabilitadas.Size = New System.Drawing.Size(215, 17)
        Me.chkDesabilitadas.TabIndex = 22
        Me.chkDesabilitadas.Text = "Visualiza Lotações Desabilitadas"
        Me.chkDesabilitadas.UseVisualStyleBackColor = False
        '
        'cmdMarca
        '
        Me.cmdMarca.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMarca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMarca.Location = New System.Drawing.Point(448, 220)
        Me.cmdMarca.Name = "cmdMarca"
        Me.cmdMarca.Size = New System.Drawing.Size(108, 21)
        Me.cmdMarca.TabIndex = 7
        Me.cmdMarca.Text = "Seleciona Todas"
        Me.cmdMarca.UseVisualStyleBackColor = False
        '
        'cmdDesmarca
        '
        Me.cmdDesmarca.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmarca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmarca.Location = New System.Drawing.Point(328, 220)
        Me.cmdDesmarca.Name = "cmdDesmarca"
        Me.cmdDesmarca.Size = New System.Drawing.Size(108, 21)
        Me.cmdDesmarca.TabIndex = 6
        Me.cmdDesmarca.Text = "Desmarca Todos"
        Me.cmdDesmarca.UseVisualStyleBackColor = False
        '
        'SSTab_TabPage1
        '
        Me.SSTab_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage1.Controls.Add(Me.Check1)
        Me.SSTab_TabPage1.Controls.Add(Me.LstCargo)
        Me.SSTab_TabPage1.Controls.Add(Me.Command1)
        Me.SSTab_TabPage1.Controls.Add(Me.Command2)
        Me.SSTab_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage1.Name = "SSTab_TabPage1"
        Me.SSTab_TabPage1.Size = New System.Drawing.Size(564, 245)
        Me.SSTab_TabPage1.TabIndex = 1
        Me.SSTab_TabPage1.Text = "Cargo"
        '
        'Check1
        '
        Me.Check1.BackColor = System.Drawing.SystemColors.Control
        Me.Check1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check1.Location = New System.Drawing.Point(8, 220)
        Me.Check1.Name = "Check1"
        Me.Check1.Size = New System.Drawing.Size(209, 17)
        Me.Check1.TabIndex = 23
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
        Me.LstCargo.Size = New System.Drawing.Size(547, 200)
        Me.LstCargo.TabIndex = 8
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(448, 220)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(108, 21)
        Me.Command1.TabIndex = 10
        Me.Command1.Text = "Seleciona Todas"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(328, 220)
        Me.Command2.Name = "Command2"
        Me.Command2.Size = New System.Drawing.Size(108, 21)
        Me.Command2.TabIndex = 9
        Me.Command2.Text = "Desmarca Todos"
        Me.Command2.UseVisualStyleBackColor = False
        '
        'SSTab_TabPage2
        '
        Me.SSTab_TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage2.Controls.Add(Me.Command4)
        Me.SSTab_TabPage2.Controls.Add(Me.Command3)
        Me.SSTab_TabPage2.Controls.Add(Me.lstColab)
        Me.SSTab_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab_TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage2.Name = "SSTab_TabPage2"
        Me.SSTab_TabPage2.Size = New System.Drawing.Size(564, 245)
        Me.SSTab_TabPage2.TabIndex = 2
        Me.SSTab_TabPage2.Text = "Colaborador"
        '
        'Command4
        '
        Me.Command4.BackColor = System.Drawing.SystemColors.Control
        Me.Command4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command4.Location = New System.Drawing.Point(328, 220)
        Me.Command4.Name = "Command4"
        Me.Command4.Size = New System.Drawing.Size(108, 21)
        Me.Command4.TabIndex = 12
        Me.Command4.Text = "Desmarca Todos"
        Me.Command4.UseVisualStyleBackColor = False
        '
        'Command3
        '
        Me.Command3.BackColor = System.Drawing.SystemColors.Control
        Me.Command3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Location = New System.Drawing.Point(448, 220)
        Me.Command3.Name = "Command3"
        Me.Command3.Size = New System.Drawing.Size(108, 21)
        Me.Command3.TabIndex = 13
        Me.Command3.Text = "Seleciona Todas"
        Me.Command3.UseVisualStyleBackColor = False
        '
        'lstColab
        '
        Me.lstColab.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstColab.ItemHeight = 14
        Me.lstColab.Location = New System.Drawing.Point(8, 12)
        Me.lstColab.Name = "lstColab"
        Me.lstColab.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstColab.Size = New System.Drawing.Size(547, 200)
        Me.lstColab.TabIndex = 11
        '
        'CRMATR1
        '
        Me.CRMATR1.AutoRedraw = True
        Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(3, 152)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR1.Name = "CRMATR1"
        Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR1.Size = New System.Drawing.Size(572, 76)
        Me.CRMATR1.TabIndex = 22
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.optQbr_000)
        Me.Frame1.Controls.Add(Me.optQbr_001)
        Me.Frame1.Controls.Add(Me.optQbr_003)
        Me.Frame1.Controls.Add(Me.optQbr_002)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(184, 96)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(391, 53)
        Me.Frame1.TabIndex = 19
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Opção de Quebra"
        '
        'optQbr_000
        '
        Me.optQbr_000.BackColor = System.Drawing.SystemColors.Control
        Me.optQbr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optQbr_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optQbr_000.Location = New System.Drawing.Point(16, -20)
        Me.optQbr_000.Name = "optQbr_000"
        Me.optQbr_000.Size = New System.Drawing.Size(67, 13)
        Me.optQbr_000.TabIndex = 20
        Me.optQbr_000.TabStop = True
        Me.optQbr_000.Text = "Global"
        Me.optQbr_000.UseVisualStyleBackColor = False
        '
        'optQbr_001
        '
        Me.optQbr_001.BackColor = System.Drawing.SystemColors.Control
        Me.optQbr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optQbr_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optQbr_001.Location = New System.Drawing.Point(21, 24)
        Me.optQbr_001.Name = "optQbr_001"
        Me.optQbr_001.Size = New System.Drawing.Size(94, 17)
        Me.optQbr_001.TabIndex = 1
        Me.optQbr_001.TabStop = True
        Me.optQbr_001.Text = "Empresa"
        Me.optQbr_001.UseVisualStyleBackColor = False
        '
        'optQbr_003
        '
        Me.optQbr_003.BackColor = System.Drawing.SystemColors.Control
        Me.optQbr_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optQbr_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optQbr_003.Location = New System.Drawing.Point(256, 24)
        Me.optQbr_003.Name = "optQbr_003"
        Me.optQbr_003.Size = New System.Drawing.Size(90, 17)
        Me.optQbr_003.TabIndex = 3
        Me.optQbr_003.TabStop = True
        Me.optQbr_003.Text = "Lotação"
        Me.optQbr_003.UseVisualStyleBackColor = False
        '
        'optQbr_002
        '
        Me.optQbr_002.BackColor = System.Drawing.SystemColors.Control
        Me.optQbr_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optQbr_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optQbr_002.Location = New System.Drawing.Point(146, 24)
        Me.optQbr_002.Name = "optQbr_002"
        Me.optQbr_002.Size = New System.Drawing.Size(71, 17)
        Me.optQbr_002.TabIndex = 2
        Me.optQbr_002.TabStop = True
        Me.optQbr_002.Text = "Filial"
        Me.optQbr_002.UseVisualStyleBackColor = False
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.mskCompetenciaIni)
        Me.Frame6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(8, 96)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Size = New System.Drawing.Size(161, 53)
        Me.Frame6.TabIndex = 18
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Competência"
        '
        'mskCompetenciaIni
        '
        Me.mskCompetenciaIni.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.mskCompetenciaIni.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskCompetenciaIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskCompetenciaIni.HidePromptOnLeave = True
        Me.mskCompetenciaIni.Location = New System.Drawing.Point(72, 24)
        Me.mskCompetenciaIni.Mask = "####\/##"
        Me.mskCompetenciaIni.Name = "mskCompetenciaIni"
        Me.mskCompetenciaIni.ResetOnPrompt = False
        Me.mskCompetenciaIni.ResetOnSpace = False
        Me.mskCompetenciaIni.Size = New System.Drawing.Size(61, 20)
        Me.mskCompetenciaIni.TabIndex = 0
        Me.mskCompetenciaIni.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.Picture1.Controls.Add(Me.Label8)
        Me.Picture1.Controls.Add(Me.Label3)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(585, 49)
        Me.Picture1.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(12, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(124, 13)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Jornada de Trabalho"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(36, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Relatório Jornada de Trabalho"
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(585, 39)
        Me.CRTBAR1.TabIndex = 23
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(8, 520)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(329, 17)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Emissão da jornada de trabalho somente para horários de ciclos."
        '
        'F77RelJornadaTrab
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
        Me.ClientSize = New System.Drawing.Size(585, 541)
        Me.Controls.Add(Me.SSTab)
        Me.Controls.Add(Me.CRMATR1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame6)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Picture1)
        Me.HelpContextID = 60400000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, -3)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "F77RelJornadaTrab"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Relatórios"
        CType(Me.SSTab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab.ResumeLayout(False)
        Me.SSTab_TabPage0.ResumeLayout(False)
        Me.SSTab_TabPage1.ResumeLayout(False)
        Me.SSTab_TabPage2.ResumeLayout(False)
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents SSTab As VBLibrary.VB6SSTab
    Public WithEvents SSTab_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents lstLotacao As VBLibrary.VB6ListBox
    Public WithEvents chkDesabilitadas As VBLibrary.VB6CheckBox
    Public WithEvents cmdMarca As VBLibrary.VB6CommandButton
    Public WithEvents cmdDesmarca As VBLibrary.VB6CommandButton
    Public WithEvents SSTab_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents Check1 As VBLibrary.VB6CheckBox
    Public WithEvents LstCargo As VBLibrary.VB6ListBox
    Public WithEvents Command1 As VBLibrary.VB6CommandButton
    Public WithEvents Command2 As VBLibrary.VB6CommandButton
    Public WithEvents SSTab_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents Command4 As VBLibrary.VB6CommandButton
    Public WithEvents Command3 As VBLibrary.VB6CommandButton
    Public WithEvents lstColab As VBLibrary.VB6ListBox
    Public WithEvents CRMATR1 As CRSelMat80.CRMATR
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents optQbr_000 As VBLibrary.VB6OptionButton
    Public WithEvents optQbr_001 As VBLibrary.VB6OptionButton
    Public WithEvents optQbr_003 As VBLibrary.VB6OptionButton
    Public WithEvents optQbr_002 As VBLibrary.VB6OptionButton
    Public WithEvents Frame6 As VBLibrary.VB6Frame
    Public WithEvents mskCompetenciaIni As VBLibrary.VB6MaskEdBox
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents Label1 As VBLibrary.VB6Label
End Class
