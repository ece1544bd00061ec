<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F77DiaPonte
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
        Me.components = New System.ComponentModel.Container
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.txValor = New VBLibrary.VB6TextBox
        Me.Frame2 = New VBLibrary.VB6Frame
        Me.txInicio = New VBLibrary.VB6MaskEdBox
        Me.txFim = New VBLibrary.VB6MaskEdBox
        Me.Label1 = New VBLibrary.VB6Label
        Me.Label2 = New VBLibrary.VB6Label
        Me.txDiaPonte = New VBLibrary.VB6MaskEdBox
        Me.Label9 = New VBLibrary.VB6Label
        Me.Label5 = New VBLibrary.VB6Label
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.Label8 = New VBLibrary.VB6Label
        Me.Label3 = New VBLibrary.VB6Label
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.SSTab = New VBLibrary.VB6SSTab
        Me.SSTab_TabPage0 = New System.Windows.Forms.TabPage
        Me.lstFilial = New VBLibrary.VB6ListBox
        Me.Command3 = New VBLibrary.VB6CommandButton
        Me.Command4 = New VBLibrary.VB6CommandButton
        Me.SSTab_TabPage1 = New System.Windows.Forms.TabPage
        Me.lstLotacao = New VBLibrary.VB6ListBox
        Me.chkDesabilitadas = New VBLibrary.VB6CheckBox
        Me.cmdMarca = New VBLibrary.VB6CommandButton
        Me.cmdDesmarca = New VBLibrary.VB6CommandButton
        Me.SSTab_TabPage2 = New System.Windows.Forms.TabPage
        Me.Check1 = New VBLibrary.VB6CheckBox
        Me.LstCargo = New VBLibrary.VB6ListBox
        Me.Command1 = New VBLibrary.VB6CommandButton
        Me.Command2 = New VBLibrary.VB6CommandButton
        Me.SSTab_TabPage3 = New System.Windows.Forms.TabPage
        Me.Command7 = New VBLibrary.VB6CommandButton
        Me.Command8 = New VBLibrary.VB6CommandButton
        Me.Check2 = New VBLibrary.VB6CheckBox
        Me.lstHorario = New VBLibrary.VB6ListBox
        Me.SSTab_TabPage4 = New System.Windows.Forms.TabPage
        Me.lstColab = New VBLibrary.VB6ListBox
        Me.Command6 = New VBLibrary.VB6CommandButton
        Me.Command5 = New VBLibrary.VB6CommandButton
        Me.Frame3 = New VBLibrary.VB6Frame
        Me.opOrdem_001 = New VBLibrary.VB6OptionButton
        Me.opOrdem_000 = New VBLibrary.VB6OptionButton
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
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
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txValor)
        Me.Frame1.Controls.Add(Me.Frame2)
        Me.Frame1.Controls.Add(Me.txDiaPonte)
        Me.Frame1.Controls.Add(Me.Label9)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(12, 400)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(567, 89)
        Me.Frame1.TabIndex = 16
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Dia Ponte"
        '
        'txValor
        '
        Me.txValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txValor.Location = New System.Drawing.Point(120, 56)
        Me.txValor.MaxLength = 3
        Me.txValor.Name = "txValor"
        Me.txValor.Size = New System.Drawing.Size(53, 20)
        Me.txValor.TabIndex = 34
        Me.txValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.txInicio)
        Me.Frame2.Controls.Add(Me.txFim)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(256, 16)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(297, 57)
        Me.Frame2.TabIndex = 29
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Período para Pagamento das Horas"
        '
        'txInicio
        '
        Me.txInicio.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txInicio.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txInicio.HidePromptOnLeave = True
        Me.txInicio.Location = New System.Drawing.Point(62, 24)
        Me.txInicio.Mask = "##/##/####"
        Me.txInicio.Name = "txInicio"
        Me.txInicio.ResetOnPrompt = False
        Me.txInicio.ResetOnSpace = False
        Me.txInicio.Size = New System.Drawing.Size(77, 20)
        Me.txInicio.TabIndex = 30
        Me.txInicio.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txFim
        '
        Me.txFim.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txFim.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txFim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txFim.HidePromptOnLeave = True
        Me.txFim.Location = New System.Drawing.Point(202, 24)
        Me.txFim.Mask = "##/##/####"
        Me.txFim.Name = "txFim"
        Me.txFim.ResetOnPrompt = False
        Me.txFim.ResetOnSpace = False
        Me.txFim.Size = New System.Drawing.Size(77, 20)
        Me.txFim.TabIndex = 31
        Me.txFim.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(174, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(23, 13)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Fim"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(24, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Início"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txDiaPonte
        '
        Me.txDiaPonte.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txDiaPonte.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txDiaPonte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDiaPonte.HidePromptOnLeave = True
        Me.txDiaPonte.Location = New System.Drawing.Point(96, 20)
        Me.txDiaPonte.Mask = "##/##/####"
        Me.txDiaPonte.Name = "txDiaPonte"
        Me.txDiaPonte.ResetOnPrompt = False
        Me.txDiaPonte.ResetOnSpace = False
        Me.txDiaPonte.Size = New System.Drawing.Size(77, 20)
        Me.txDiaPonte.TabIndex = 28
        Me.txDiaPonte.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(16, 52)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 29)
        Me.Label9.TabIndex = 35
        Me.Label9.Text = "Valor em Minutos a ser pago por dia"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(16, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 17)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "Dia Ponte"
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6BSFixedSingle
        Me.Picture1.Controls.Add(Me.Label8)
        Me.Picture1.Controls.Add(Me.Label3)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(590, 49)
        Me.Picture1.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.vb6BSTransparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(12, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(182, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Compensação de Dia de Ponte"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vb6BSTransparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(36, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(285, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Cadastro de Dia de Ponte dos Colaboradores selecionados"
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
        Me.CRTBAR1.Size = New System.Drawing.Size(590, 39)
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
        Me.SSTab.Size = New System.Drawing.Size(570, 305)
        Me.SSTab.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab.Tab = CType(4, Short)
        Me.SSTab.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab.TabIndex = 4
        Me.SSTab.TabMaxWidth = 0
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
        Me.SSTab_TabPage0.Size = New System.Drawing.Size(562, 277)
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
        Me.lstFilial.Size = New System.Drawing.Size(547, 228)
        Me.lstFilial.TabIndex = 1
        '
        'Command3
        '
        Me.Command3.BackColor = System.Drawing.SystemColors.Control
        Me.Command3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Location = New System.Drawing.Point(448, 248)
        Me.Command3.Name = "Command3"
        Me.Command3.Size = New System.Drawing.Size(105, 21)
        Me.Command3.TabIndex = 14
        Me.Command3.Text = "Seleciona Todas"
        Me.Command3.UseVisualStyleBackColor = False
        '
        'Command4
        '
        Me.Command4.BackColor = System.Drawing.SystemColors.Control
        Me.Command4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command4.Location = New System.Drawing.Point(328, 248)
        Me.Command4.Name = "Command4"
        Me.Command4.Size = New System.Drawing.Size(105, 21)
        Me.Command4.TabIndex = 15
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
        Me.SSTab_TabPage1.Size = New System.Drawing.Size(562, 277)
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
        Me.lstLotacao.Size = New System.Drawing.Size(547, 228)
        Me.lstLotacao.TabIndex = 2
        '
        'chkDesabilitadas
        '
        Me.chkDesabilitadas.BackColor = System.Drawing.SystemColors.Control
        Me.chkDesabilitadas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDesabilitadas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDesabilitadas.Location = New System.Drawing.Point(8, 248)
        Me.chkDesabilitadas.Name = "chkDesabilitadas"
        Me.chkDesabilitadas.Size = New System.Drawing.Size(214, 17)
        Me.chkDesabilitadas.TabIndex = 11
        Me.chkDesabilitadas.Text = "Visualiza Lotações Desabilitadas"
        Me.chkDesabilitadas.UseVisualStyleBackColor = False
        '
        'cmdMarca
        '
        Me.cmdMarca.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMarca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMarca.Location = New System.Drawing.Point(448, 248)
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
        Me.cmdDesmarca.Location = New System.Drawing.Point(328, 248)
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
        Me.SSTab_TabPage2.Size = New System.Drawing.Size(562, 277)
        Me.SSTab_TabPage2.TabIndex = 2
        Me.SSTab_TabPage2.Text = "Cargo"
        '
        'Check1
        '
        Me.Check1.BackColor = System.Drawing.SystemColors.Control
        Me.Check1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check1.Location = New System.Drawing.Point(8, 248)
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
        Me.LstCargo.Size = New System.Drawing.Size(547, 228)
        Me.LstCargo.TabIndex = 8
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(448, 248)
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
        Me.Command2.Location = New System.Drawing.Point(328, 248)
        Me.Command2.Name = "Command2"
        Me.Command2.Size = New System.Drawing.Size(105, 21)
        Me.Command2.TabIndex = 10
        Me.Command2.Text = "Desmarca Todos"
        Me.Command2.UseVisualStyleBackColor = False
        '
        'SSTab_TabPage3
        '
        Me.SSTab_TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage3.Controls.Add(Me.Command7)
        Me.SSTab_TabPage3.Controls.Add(Me.Command8)
        Me.SSTab_TabPage3.Controls.Add(Me.Check2)
        Me.SSTab_TabPage3.Controls.Add(Me.lstHorario)
        Me.SSTab_TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab_TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage3.Name = "SSTab_TabPage3"
        Me.SSTab_TabPage3.Size = New System.Drawing.Size(562, 277)
        Me.SSTab_TabPage3.TabIndex = 3
        Me.SSTab_TabPage3.Text = "Horários"
        '
        'Command7
        '
        Me.Command7.BackColor = System.Drawing.SystemColors.Control
        Me.Command7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command7.Location = New System.Drawing.Point(328, 248)
        Me.Command7.Name = "Command7"
        Me.Command7.Size = New System.Drawing.Size(105, 21)
        Me.Command7.TabIndex = 23
        Me.Command7.Text = "Desmarca Todos"
        Me.Command7.UseVisualStyleBackColor = False
        '
        'Command8
        '
        Me.Command8.BackColor = System.Drawing.SystemColors.Control
        Me.Command8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command8.Location = New System.Drawing.Point(448, 248)
        Me.Command8.Name = "Command8"
        Me.Command8.Size = New System.Drawing.Size(105, 21)
        Me.Command8.TabIndex = 24
        Me.Command8.Text = "Seleciona Todas"
        Me.Command8.UseVisualStyleBackColor = False
        '
        'Check2
        '
        Me.Check2.BackColor = System.Drawing.SystemColors.Control
        Me.Check2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check2.Location = New System.Drawing.Point(8, 248)
        Me.Check2.Name = "Check2"
        Me.Check2.Size = New System.Drawing.Size(209, 17)
        Me.Check2.TabIndex = 25
        Me.Check2.Text = "Visualiza Horários Desabilitados"
        Me.Check2.UseVisualStyleBackColor = False
        '
        'lstHorario
        '
        Me.lstHorario.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstHorario.ItemDataValues = "lstHorario\r0"
        Me.lstHorario.ItemHeight = 14
        Me.lstHorario.Location = New System.Drawing.Point(8, 12)
        Me.lstHorario.Name = "lstHorario"
        Me.lstHorario.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstHorario.Size = New System.Drawing.Size(547, 228)
        Me.lstHorario.TabIndex = 26
        '
        'SSTab_TabPage4
        '
        Me.SSTab_TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage4.Controls.Add(Me.lstColab)
        Me.SSTab_TabPage4.Controls.Add(Me.Command6)
        Me.SSTab_TabPage4.Controls.Add(Me.Command5)
        Me.SSTab_TabPage4.Controls.Add(Me.Frame3)
        Me.SSTab_TabPage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab_TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage4.Name = "SSTab_TabPage4"
        Me.SSTab_TabPage4.Size = New System.Drawing.Size(562, 277)
        Me.SSTab_TabPage4.TabIndex = 4
        Me.SSTab_TabPage4.Text = "Colaboradores"
        '
        'lstColab
        '
        Me.lstColab.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstColab.ItemHeight = 14
        Me.lstColab.Location = New System.Drawing.Point(8, 12)
        Me.lstColab.Name = "lstColab"
        Me.lstColab.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstColab.Size = New System.Drawing.Size(547, 214)
        Me.lstColab.TabIndex = 22
        '
        'Command6
        '
        Me.Command6.BackColor = System.Drawing.SystemColors.Control
        Me.Command6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command6.Location = New System.Drawing.Point(448, 248)
        Me.Command6.Name = "Command6"
        Me.Command6.Size = New System.Drawing.Size(105, 21)
        Me.Command6.TabIndex = 21
        Me.Command6.Text = "Seleciona Todas"
        Me.Command6.UseVisualStyleBackColor = False
        '
        'Command5
        '
        Me.Command5.BackColor = System.Drawing.SystemColors.Control
        Me.Command5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command5.Location = New System.Drawing.Point(328, 248)
        Me.Command5.Name = "Command5"
        Me.Command5.Size = New System.Drawing.Size(105, 21)
        Me.Command5.TabIndex = 20
        Me.Command5.Text = "Desmarca Todos"
        Me.Command5.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.opOrdem_001)
        Me.Frame3.Controls.Add(Me.opOrdem_000)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(8, 229)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(217, 41)
        Me.Frame3.TabIndex = 17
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
        Me.opOrdem_001.Size = New System.Drawing.Size(81, 17)
        Me.opOrdem_001.TabIndex = 19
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
        Me.opOrdem_000.Size = New System.Drawing.Size(81, 17)
        Me.opOrdem_000.TabIndex = 18
        Me.opOrdem_000.TabStop = True
        Me.opOrdem_000.Text = "Alfabética"
        Me.opOrdem_000.UseVisualStyleBackColor = False
        '
        'F77DiaPonte
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(590, 497)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.SSTab)
        Me.HelpContextID = 60400000
        Me.Location = New System.Drawing.Point(0, -3)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "F77DiaPonte"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Dia Ponte"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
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
    Public opOrdem As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents txValor As VBLibrary.VB6TextBox
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents txInicio As VBLibrary.VB6MaskEdBox
    Public WithEvents txFim As VBLibrary.VB6MaskEdBox
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents txDiaPonte As VBLibrary.VB6MaskEdBox
    Public WithEvents Label9 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents SSTab As VBLibrary.VB6SSTab
    Public WithEvents SSTab_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents lstFilial As VBLibrary.VB6ListBox
    Public WithEvents Command3 As VBLibrary.VB6CommandButton
    Public WithEvents Command4 As VBLibrary.VB6CommandButton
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
    Public WithEvents SSTab_TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents Command7 As VBLibrary.VB6CommandButton
    Public WithEvents Command8 As VBLibrary.VB6CommandButton
    Public WithEvents Check2 As VBLibrary.VB6CheckBox
    Public WithEvents lstHorario As VBLibrary.VB6ListBox
    Public WithEvents SSTab_TabPage4 As System.Windows.Forms.TabPage
    Public WithEvents lstColab As VBLibrary.VB6ListBox
    Public WithEvents Command6 As VBLibrary.VB6CommandButton
    Public WithEvents Command5 As VBLibrary.VB6CommandButton
    Public WithEvents Frame3 As VBLibrary.VB6Frame
    Public WithEvents opOrdem_001 As VBLibrary.VB6OptionButton
    Public WithEvents opOrdem_000 As VBLibrary.VB6OptionButton
End Class
