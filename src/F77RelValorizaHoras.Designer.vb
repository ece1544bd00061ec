<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class F77RelValorizaHoras
    Inherits VBLibrary.VB6Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado utilizando o Windows Form Designer.  
    'Não o modifique utilizando o editor de códigos.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'Esta chamada é exigida pelo Windows Form Designer.
        InitializeComponents()

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        MyBase.ObjectIsInitializing = False
    End Sub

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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.frmCompet = New VBLibrary.VB6Frame()
        Me.mskCompetIni = New VBLibrary.VB6MaskEdBox()
        Me.mskCompetFim = New VBLibrary.VB6MaskEdBox()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.CRMATR1 = New CRSelMat80.CRMATR()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.SSTab = New VBLibrary.VB6SSTab()
        Me.SSTab_TabPage0 = New System.Windows.Forms.TabPage()
        Me.Command4 = New VBLibrary.VB6CommandButton()
        Me.Command3 = New VBLibrary.VB6CommandButton()
        Me.lstFilial = New VBLibrary.VB6ListBox()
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
        Me.frmCompet.SuspendLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SSTab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab.SuspendLayout()
        Me.SSTab_TabPage0.SuspendLayout()
        Me.SSTab_TabPage1.SuspendLayout()
        Me.SSTab_TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'frmCompet
        '
        Me.frmCompet.BackColor = System.Drawing.SystemColors.Control
        Me.frmCompet.Controls.Add(Me.mskCompetIni)
        Me.frmCompet.Controls.Add(Me.mskCompetFim)
        Me.frmCompet.Controls.Add(Me.Label2)
        Me.frmCompet.Controls.Add(Me.Label1)
        Me.frmCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmCompet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmCompet.Location = New System.Drawing.Point(8, 88)
        Me.frmCompet.Name = "frmCompet"
        Me.frmCompet.Size = New System.Drawing.Size(568, 53)
        Me.frmCompet.TabIndex = 19
        Me.frmCompet.TabStop = False
        Me.frmCompet.Text = "Competência"
        '
        'mskCompetIni
        '
        Me.mskCompetIni.AllowPromptAsInput = False
        Me.mskCompetIni.AutoTab = True
        Me.mskCompetIni.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.mskCompetIni.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskCompetIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskCompetIni.HidePromptOnLeave = True
        Me.mskCompetIni.Location = New System.Drawing.Point(180, 20)
        Me.mskCompetIni.Name = "mskCompetIni"
        Me.mskCompetIni.ResetOnPrompt = False
        Me.mskCompetIni.ResetOnSpace = False
        Me.mskCompetIni.Size = New System.Drawing.Size(67, 20)
        Me.mskCompetIni.TabIndex = 0
        Me.mskCompetIni.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'mskCompetFim
        '
        Me.mskCompetFim.AllowPromptAsInput = False
        Me.mskCompetFim.AutoTab = True
        Me.mskCompetFim.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.mskCompetFim.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskCompetFim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskCompetFim.HidePromptOnLeave = True
        Me.mskCompetFim.Location = New System.Drawing.Point(376, 20)
        Me.mskCompetFim.Name = "mskCompetFim"
        Me.mskCompetFim.ResetOnPrompt = False
        Me.mskCompetFim.ResetOnSpace = False
        Me.mskCompetFim.Size = New System.Drawing.Size(67, 20)
        Me.mskCompetFim.TabIndex = 1
        Me.mskCompetFim.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(72, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Competência Inicial"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(272, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Competência Final"
        '
        'CRMATR1
        '
        Me.CRMATR1.AutoRedraw = True
        Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BackTransparent
        Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(4, 152)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR1.Name = "CRMATR1"
        Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.VB6Pixels
        Me.CRMATR1.Size = New System.Drawing.Size(573, 76)
        Me.CRMATR1.TabIndex = 2
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.VB6FixedSingle
        Me.Picture1.Controls.Add(Me.Label8)
        Me.Picture1.Controls.Add(Me.Label3)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(585, 49)
        Me.Picture1.TabIndex = 11
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BackTransparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(12, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(128, 13)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Valorização de Horas"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BackTransparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(36, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(175, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Relatório da valorização das Horas."
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.VB6AlignTop
        Me.CRTBAR1.AutoRedraw = True
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(585, 39)
        Me.CRTBAR1.TabIndex = 10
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
        Me.SSTab.Size = New System.Drawing.Size(573, 260)
        Me.SSTab.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab.Tab = CType(0, Short)
        Me.SSTab.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab.TabIndex = 14
        Me.SSTab.TabMaxWidth = 0.0!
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
        Me.SSTab_TabPage0.Size = New System.Drawing.Size(565, 232)
        Me.SSTab_TabPage0.TabIndex = 0
        Me.SSTab_TabPage0.Text = "Filial."
        '
        'Command4
        '
        Me.Command4.BackColor = System.Drawing.SystemColors.Control
        Me.Command4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command4.Location = New System.Drawing.Point(328, 204)
        Me.Command4.Name = "Command4"
        Me.Command4.Size = New System.Drawing.Size(105, 21)
        Me.Command4.TabIndex = 4
        Me.Command4.Text = "Desmarca Todos"
        Me.Command4.UseVisualStyleBackColor = False
        '
        'Command3
        '
        Me.Command3.BackColor = System.Drawing.SystemColors.Control
        Me.Command3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Location = New System.Drawing.Point(448, 204)
        Me.Command3.Name = "Command3"
        Me.Command3.Size = New System.Drawing.Size(105, 21)
        Me.Command3.TabIndex = 5
        Me.Command3.Text = "Seleciona Todas"
        Me.Command3.UseVisualStyleBackColor = False
        '
        'lstFilial
        '
        Me.lstFilial.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFilial.ItemDataValues = "lstFilial\r0"
        Me.lstFilial.ItemHeight = 14
        Me.lstFilial.Location = New System.Drawing.Point(8, 8)
        Me.lstFilial.Name = "lstFilial"
        Me.lstFilial.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstFilial.Size = New System.Drawing.Size(547, 186)
        Me.lstFilial.TabIndex = 3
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
        Me.SSTab_TabPage1.Size = New System.Drawing.Size(565, 232)
        Me.SSTab_TabPage1.TabIndex = 1
        Me.SSTab_TabPage1.Text = "Lotação"
        '
        'lstLotacao
        '
        Me.lstLotacao.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstLotacao.ItemHeight = 14
        Me.lstLotacao.Location = New System.Drawing.Point(8, 8)
        Me.lstLotacao.Name = "lstLotacao"
        Me.lstLotacao.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstLotacao.Size = New System.Drawing.Size(547, 186)
        Me.lstLotacao.TabIndex = 17
        '
        'chkDesabilitadas
        '
        Me.chkDesabilitadas.BackColor = System.Drawing.SystemColors.Control
        Me.chkDesabilitadas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDesabilitadas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDesabilitadas.Location = New System.Drawing.Point(8, 204)
        Me.chkDesabilitadas.Name = "chkDesabilitadas"
        Me.chkDesabilitadas.Size = New System.Drawing.Size(209, 17)
        Me.chkDesabilitadas.TabIndex = 18
        Me.chkDesabilitadas.Text = "Visualiza Lotações Desabilitadas"
        Me.chkDesabilitadas.UseVisualStyleBackColor = False
        '
        'cmdMarca
        '
        Me.cmdMarca.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMarca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMarca.Location = New System.Drawing.Point(448, 204)
        Me.cmdMarca.Name = "cmdMarca"
        Me.cmdMarca.Size = New System.Drawing.Size(105, 21)
        Me.cmdMarca.TabIndex = 7
        Me.cmdMarca.Text = "Seleciona Todas"
        Me.cmdMarca.UseVisualStyleBackColor = False
        '
        'cmdDesmarca
        '
        Me.cmdDesmarca.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmarca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmarca.Location = New System.Drawing.Point(328, 204)
        Me.cmdDesmarca.Name = "cmdDesmarca"
        Me.cmdDesmarca.Size = New System.Drawing.Size(105, 21)
        Me.cmdDesmarca.TabIndex = 6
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
        Me.SSTab_TabPage2.Size = New System.Drawing.Size(565, 232)
        Me.SSTab_TabPage2.TabIndex = 2
        Me.SSTab_TabPage2.Text = "Cargo"
        '
        'Check1
        '
        Me.Check1.BackColor = System.Drawing.SystemColors.Control
        Me.Check1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check1.Location = New System.Drawing.Point(8, 204)
        Me.Check1.Name = "Check1"
        Me.Check1.Size = New System.Drawing.Size(209, 17)
        Me.Check1.TabIndex = 15
        Me.Check1.Text = "Visualiza Cargos Desabilitados"
        Me.Check1.UseVisualStyleBackColor = False
        '
        'LstCargo
        '
        Me.LstCargo.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstCargo.ItemHeight = 14
        Me.LstCargo.Location = New System.Drawing.Point(8, 8)
        Me.LstCargo.Name = "LstCargo"
        Me.LstCargo.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.LstCargo.Size = New System.Drawing.Size(547, 186)
        Me.LstCargo.TabIndex = 16
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(448, 204)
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
        Me.Command2.Location = New System.Drawing.Point(328, 204)
        Me.Command2.Name = "Command2"
        Me.Command2.Size = New System.Drawing.Size(105, 21)
        Me.Command2.TabIndex = 8
        Me.Command2.Text = "Desmarca Todos"
        Me.Command2.UseVisualStyleBackColor = False
        '
        'F77RelValorizaHoras
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.VB6FixedSingle
        Me.ClientSize = New System.Drawing.Size(585, 505)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.frmCompet)
        Me.Controls.Add(Me.CRMATR1)
        Me.Controls.Add(Me.SSTab)
        Me.HelpContextID = 60400000
        Me.Location = New System.Drawing.Point(0, -3)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "F77RelValorizaHoras"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Relatórios"
        Me.frmCompet.ResumeLayout(False)
        Me.frmCompet.PerformLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SSTab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab.ResumeLayout(False)
        Me.SSTab_TabPage0.ResumeLayout(False)
        Me.SSTab_TabPage1.ResumeLayout(False)
        Me.SSTab_TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents frmCompet As VBLibrary.VB6Frame
    Public WithEvents mskCompetIni As VBLibrary.VB6MaskEdBox
    Public WithEvents mskCompetFim As VBLibrary.VB6MaskEdBox
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents CRMATR1 As CRSelMat80.CRMATR
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents SSTab As VBLibrary.VB6SSTab
    Public WithEvents SSTab_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents Command4 As VBLibrary.VB6CommandButton
    Public WithEvents Command3 As VBLibrary.VB6CommandButton
    Public WithEvents lstFilial As VBLibrary.VB6ListBox
    Public WithEvents SSTab_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents lstLotacao As VBLibrary.VB6ListBox
    Public WithEvents chkDesabilitadas As VBLibrary.VB6CheckBox
    Public WithEvents cmdMarca As VBLibrary.VB6CommandButton
    Public WithEvents cmdDesmarca As VBLibrary.VB6CommandButton
    Public WithEvents SSTab_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents Check1 As VBLibrary.VB6CheckBox
    Public WithEvents LstCargo As VBLibrary.VB6ListBox
    Public WithEvents Command1 As VBLibrary.VB6CommandButton
    Public WithEvents Command2 As VBLibrary.VB6CommandButton
End Class
