Partial Class f77AbonoColetivoNew
    Inherits VBLibrary.VB6Form

#Region "Código gerado pelo Windows Form Designer "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.txCompetencia = New VBLibrary.VB6MaskEdBox()
        Me.txDataFinal = New VBLibrary.VB6MaskEdBox()
        Me.txDataInicial = New VBLibrary.VB6MaskEdBox()
        Me.lblPeriodo = New VBLibrary.VB6Label()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.Frame5 = New VBLibrary.VB6Frame()
        Me.MskHora = New VBLibrary.VB6MaskEdBox()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.SSTab1 = New VBLibrary.VB6SSTab()
        Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.List1 = New VBLibrary.VB6CheckedListBox()
        Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.lstFilial = New VBLibrary.VB6ListBox()
        Me.Command5 = New VBLibrary.VB6CommandButton()
        Me.Command6 = New VBLibrary.VB6CommandButton()
        Me.SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
        Me.cmdDesmarca = New VBLibrary.VB6CommandButton()
        Me.cmdMarca = New VBLibrary.VB6CommandButton()
        Me.chkDesabilitadas = New VBLibrary.VB6CheckBox()
        Me.lstLotacao = New VBLibrary.VB6ListBox()
        Me.SSTab1_TabPage3 = New System.Windows.Forms.TabPage()
        Me.LstCargo = New VBLibrary.VB6ListBox()
        Me.Command1 = New VBLibrary.VB6CommandButton()
        Me.Command2 = New VBLibrary.VB6CommandButton()
        Me.Check1 = New VBLibrary.VB6CheckBox()
        Me.SSTab1_TabPage4 = New System.Windows.Forms.TabPage()
        Me.Frame3 = New VBLibrary.VB6Frame()
        Me.opOrdem_001 = New VBLibrary.VB6OptionButton()
        Me.opOrdem_000 = New VBLibrary.VB6OptionButton()
        Me.ListColab = New VBLibrary.VB6CheckedListBox()
        Me.Command3 = New VBLibrary.VB6CommandButton()
        Me.Command4 = New VBLibrary.VB6CommandButton()
        Me.SSTab1_TabPage5 = New System.Windows.Forms.TabPage()
        Me.lblJustificativa = New VBLibrary.VB6Label()
        Me.lblCodOA = New VBLibrary.VB6Label()
        Me.ListMarcacao = New VBLibrary.VB6ListBox()
        Me.chkSubstitui = New VBLibrary.VB6CheckBox()
        Me.cmdPListOcor = New VBLibrary.VB6CommandButton()
        Me.txValorAbono = New VBLibrary.VB6TextBox()
        Me.cmdJustificativa = New VBLibrary.VB6CommandButton()
        Me.cmdSalva = New VBLibrary.VB6CommandButton()
        Me.cmdSelTodas = New VBLibrary.VB6CommandButton()
        Me.cmdDesmTodas = New VBLibrary.VB6CommandButton()
        Me.lblOAbDescricao = New VBLibrary.VB6Label()
        Me.Label11 = New VBLibrary.VB6Label()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.Label9 = New VBLibrary.VB6Label()
        Me.picTitulo = New VBLibrary.VB6PictureBox()
        Me.Imprita = New VBLibrary.VB6Label()
        Me.lblSubtitulo = New VBLibrary.VB6Label()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.lblNomeUser = New VBLibrary.VB6Label()
        Me.lstTipoPes = New VBLibrary.VB6ListBox()
        Me.lblCarregando = New VBLibrary.VB6Label()
        Me.Frame1.SuspendLayout()
        Me.Frame5.SuspendLayout()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.SSTab1_TabPage0.SuspendLayout()
        Me.SSTab1_TabPage1.SuspendLayout()
        Me.SSTab1_TabPage2.SuspendLayout()
        Me.SSTab1_TabPage3.SuspendLayout()
        Me.SSTab1_TabPage4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.SSTab1_TabPage5.SuspendLayout()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picTitulo.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txCompetencia)
        Me.Frame1.Controls.Add(Me.txDataFinal)
        Me.Frame1.Controls.Add(Me.txDataInicial)
        Me.Frame1.Controls.Add(Me.lblPeriodo)
        Me.Frame1.Controls.Add(Me.Label6)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(16, 88)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(505, 85)
        Me.Frame1.TabIndex = 12
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Competência"
        '
        'txCompetencia
        '
        Me.txCompetencia.ClipMode = CType(1, VBLibrary.MSMask.ClipModeConstants)
        Me.txCompetencia.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txCompetencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCompetencia.HidePromptOnLeave = True
        Me.txCompetencia.Location = New System.Drawing.Point(20, 24)
        Me.txCompetencia.Mask = "####\/##"
        Me.txCompetencia.Name = "txCompetencia"
        Me.txCompetencia.ResetOnPrompt = False
        Me.txCompetencia.ResetOnSpace = False
        Me.txCompetencia.Size = New System.Drawing.Size(61, 20)
        Me.txCompetencia.TabIndex = 0
        Me.txCompetencia.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txDataFinal
        '
        Me.txDataFinal.ClipMode = CType(1, VBLibrary.MSMask.ClipModeConstants)
        Me.txDataFinal.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txDataFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDataFinal.HidePromptOnLeave = True
        Me.txDataFinal.Location = New System.Drawing.Point(382, 52)
        Me.txDataFinal.Mask = "##/##/####"
        Me.txDataFinal.Name = "txDataFinal"
        Me.txDataFinal.ResetOnPrompt = False
        Me.txDataFinal.ResetOnSpace = False
        Me.txDataFinal.Size = New System.Drawing.Size(83, 20)
        Me.txDataFinal.TabIndex = 2
        Me.txDataFinal.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txDataInicial
        '
        Me.txDataInicial.ClipMode = CType(1, VBLibrary.MSMask.ClipModeConstants)
        Me.txDataInicial.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txDataInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDataInicial.HidePromptOnLeave = True
        Me.txDataInicial.Location = New System.Drawing.Point(382, 24)
        Me.txDataInicial.Mask = "##/##/####"
        Me.txDataInicial.Name = "txDataInicial"
        Me.txDataInicial.ResetOnPrompt = False
        Me.txDataInicial.ResetOnSpace = False
        Me.txDataInicial.Size = New System.Drawing.Size(83, 20)
        Me.txDataInicial.TabIndex = 1
        Me.txDataInicial.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'lblPeriodo
        '
        Me.lblPeriodo.BackColor = System.Drawing.SystemColors.Control
        Me.lblPeriodo.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.lblPeriodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriodo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPeriodo.Location = New System.Drawing.Point(94, 24)
        Me.lblPeriodo.Name = "lblPeriodo"
        Me.lblPeriodo.Size = New System.Drawing.Size(193, 21)
        Me.lblPeriodo.TabIndex = 15
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(308, 55)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Data Final"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(308, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Data Inicial"
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.MskHora)
        Me.Frame5.Controls.Add(Me.Label4)
        Me.Frame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(544, 88)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(167, 85)
        Me.Frame5.TabIndex = 10
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Ocorrências menores que"
        '
        'MskHora
        '
        Me.MskHora.AllowPromptAsInput = False
        Me.MskHora.ClipMode = CType(1, VBLibrary.MSMask.ClipModeConstants)
        Me.MskHora.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.MskHora.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskHora.HidePromptOnLeave = True
        Me.MskHora.Location = New System.Drawing.Point(16, 32)
        Me.MskHora.Mask = "##:##"
        Me.MskHora.Name = "MskHora"
        Me.MskHora.ResetOnPrompt = False
        Me.MskHora.ResetOnSpace = False
        Me.MskHora.Size = New System.Drawing.Size(43, 20)
        Me.MskHora.TabIndex = 3
        Me.MskHora.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(67, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 32)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "00:00 Gera todas ocorrências"
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage2)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage3)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage4)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage5)
        Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab1.Location = New System.Drawing.Point(16, 184)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(699, 396)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.Tab = 5
        Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab1.TabIndex = 4
        Me.SSTab1.TabMaxWidth = 0.0!
        '
        'SSTab1_TabPage0
        '
        Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage0.Controls.Add(Me.List1)
        Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
        Me.SSTab1_TabPage0.Size = New System.Drawing.Size(691, 368)
        Me.SSTab1_TabPage0.TabIndex = 0
        Me.SSTab1_TabPage0.Text = "Ocorrências"
        '
        'List1
        '
        Me.List1.CheckOnClick = True
        Me.List1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List1.Location = New System.Drawing.Point(8, 20)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(675, 334)
        Me.List1.TabIndex = 5
        '
        'SSTab1_TabPage1
        '
        Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage1.Controls.Add(Me.lstFilial)
        Me.SSTab1_TabPage1.Controls.Add(Me.Command5)
        Me.SSTab1_TabPage1.Controls.Add(Me.Command6)
        Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
        Me.SSTab1_TabPage1.Size = New System.Drawing.Size(691, 368)
        Me.SSTab1_TabPage1.TabIndex = 1
        Me.SSTab1_TabPage1.Text = "Filial"
        '
        'lstFilial
        '
        Me.lstFilial.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFilial.ItemHeight = 14
        Me.lstFilial.Location = New System.Drawing.Point(8, 20)
        Me.lstFilial.Name = "lstFilial"
        Me.lstFilial.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstFilial.Size = New System.Drawing.Size(675, 312)
        Me.lstFilial.TabIndex = 41
        '
        'Command5
        '
        Me.Command5.BackColor = System.Drawing.SystemColors.Control
        Me.Command5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command5.Location = New System.Drawing.Point(578, 340)
        Me.Command5.Name = "Command5"
        Me.Command5.Size = New System.Drawing.Size(105, 21)
        Me.Command5.TabIndex = 42
        Me.Command5.Text = "Seleciona Todas"
        Me.Command5.UseVisualStyleBackColor = False
        '
        'Command6
        '
        Me.Command6.BackColor = System.Drawing.SystemColors.Control
        Me.Command6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command6.Location = New System.Drawing.Point(456, 340)
        Me.Command6.Name = "Command6"
        Me.Command6.Size = New System.Drawing.Size(105, 21)
        Me.Command6.TabIndex = 43
        Me.Command6.Text = "Desmarca Todos"
        Me.Command6.UseVisualStyleBackColor = False
        '
        'SSTab1_TabPage2
        '
        Me.SSTab1_TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage2.Controls.Add(Me.cmdDesmarca)
        Me.SSTab1_TabPage2.Controls.Add(Me.cmdMarca)
        Me.SSTab1_TabPage2.Controls.Add(Me.chkDesabilitadas)
        Me.SSTab1_TabPage2.Controls.Add(Me.lstLotacao)
        Me.SSTab1_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage2.Name = "SSTab1_TabPage2"
        Me.SSTab1_TabPage2.Size = New System.Drawing.Size(691, 368)
        Me.SSTab1_TabPage2.TabIndex = 2
        Me.SSTab1_TabPage2.Text = "Lotação"
        '
        'cmdDesmarca
        '
        Me.cmdDesmarca.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmarca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmarca.Location = New System.Drawing.Point(456, 340)
        Me.cmdDesmarca.Name = "cmdDesmarca"
        Me.cmdDesmarca.Size = New System.Drawing.Size(105, 21)
        Me.cmdDesmarca.TabIndex = 40
        Me.cmdDesmarca.Text = "Desmarca Todos"
        Me.cmdDesmarca.UseVisualStyleBackColor = False
        '
        'cmdMarca
        '
        Me.cmdMarca.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMarca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMarca.Location = New System.Drawing.Point(578, 340)
        Me.cmdMarca.Name = "cmdMarca"
        Me.cmdMarca.Size = New System.Drawing.Size(105, 21)
        Me.cmdMarca.TabIndex = 39
        Me.cmdMarca.Text = "Seleciona Todas"
        Me.cmdMarca.UseVisualStyleBackColor = False
        '
        'chkDesabilitadas
        '
        Me.chkDesabilitadas.BackColor = System.Drawing.SystemColors.Control
        Me.chkDesabilitadas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDesabilitadas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDesabilitadas.Location = New System.Drawing.Point(8, 340)
        Me.chkDesabilitadas.Name = "chkDesabilitadas"
        Me.chkDesabilitadas.Size = New System.Drawing.Size(209, 17)
        Me.chkDesabilitadas.TabIndex = 38
        Me.chkDesabilitadas.Text = "Visualiza Lotações Desabilitadas"
        Me.chkDesabilitadas.UseVisualStyleBackColor = False
        Me.chkDesabilitadas.Visible = False
        '
        'lstLotacao
        '
        Me.lstLotacao.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstLotacao.ItemHeight = 14
        Me.lstLotacao.Location = New System.Drawing.Point(8, 20)
        Me.lstLotacao.Name = "lstLotacao"
        Me.lstLotacao.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstLotacao.Size = New System.Drawing.Size(675, 312)
        Me.lstLotacao.TabIndex = 37
        '
        'SSTab1_TabPage3
        '
        Me.SSTab1_TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage3.Controls.Add(Me.LstCargo)
        Me.SSTab1_TabPage3.Controls.Add(Me.Command1)
        Me.SSTab1_TabPage3.Controls.Add(Me.Command2)
        Me.SSTab1_TabPage3.Controls.Add(Me.Check1)
        Me.SSTab1_TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage3.Name = "SSTab1_TabPage3"
        Me.SSTab1_TabPage3.Size = New System.Drawing.Size(691, 368)
        Me.SSTab1_TabPage3.TabIndex = 3
        Me.SSTab1_TabPage3.Text = "Cargo"
        '
        'LstCargo
        '
        Me.LstCargo.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstCargo.ItemHeight = 14
        Me.LstCargo.Location = New System.Drawing.Point(8, 20)
        Me.LstCargo.Name = "LstCargo"
        Me.LstCargo.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.LstCargo.Size = New System.Drawing.Size(675, 312)
        Me.LstCargo.TabIndex = 36
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(578, 340)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(105, 21)
        Me.Command1.TabIndex = 35
        Me.Command1.Text = "Seleciona Todas"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(456, 340)
        Me.Command2.Name = "Command2"
        Me.Command2.Size = New System.Drawing.Size(105, 21)
        Me.Command2.TabIndex = 34
        Me.Command2.Text = "Desmarca Todos"
        Me.Command2.UseVisualStyleBackColor = False
        '
        'Check1
        '
        Me.Check1.BackColor = System.Drawing.SystemColors.Control
        Me.Check1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check1.Location = New System.Drawing.Point(8, 340)
        Me.Check1.Name = "Check1"
        Me.Check1.Size = New System.Drawing.Size(209, 17)
        Me.Check1.TabIndex = 33
        Me.Check1.Text = "Visualiza Cargos Desabilitados"
        Me.Check1.UseVisualStyleBackColor = False
        '
        'SSTab1_TabPage4
        '
        Me.SSTab1_TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage4.Controls.Add(Me.Frame3)
        Me.SSTab1_TabPage4.Controls.Add(Me.ListColab)
        Me.SSTab1_TabPage4.Controls.Add(Me.Command3)
        Me.SSTab1_TabPage4.Controls.Add(Me.Command4)
        Me.SSTab1_TabPage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage4.Name = "SSTab1_TabPage4"
        Me.SSTab1_TabPage4.Size = New System.Drawing.Size(691, 368)
        Me.SSTab1_TabPage4.TabIndex = 4
        Me.SSTab1_TabPage4.Text = "Colaboradores"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.opOrdem_001)
        Me.Frame3.Controls.Add(Me.opOrdem_000)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(8, 324)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(217, 41)
        Me.Frame3.TabIndex = 45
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
        Me.opOrdem_000.Location = New System.Drawing.Point(24, 16)
        Me.opOrdem_000.Name = "opOrdem_000"
        Me.opOrdem_000.Size = New System.Drawing.Size(84, 18)
        Me.opOrdem_000.TabIndex = 46
        Me.opOrdem_000.TabStop = True
        Me.opOrdem_000.Text = "Alfabética"
        Me.opOrdem_000.UseVisualStyleBackColor = False
        '
        'ListColab
        '
        Me.ListColab.CheckOnClick = True
        Me.ListColab.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListColab.Location = New System.Drawing.Point(8, 20)
        Me.ListColab.Name = "ListColab"
        Me.ListColab.Size = New System.Drawing.Size(675, 289)
        Me.ListColab.TabIndex = 32
        '
        'Command3
        '
        Me.Command3.BackColor = System.Drawing.SystemColors.Control
        Me.Command3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Location = New System.Drawing.Point(456, 340)
        Me.Command3.Name = "Command3"
        Me.Command3.Size = New System.Drawing.Size(105, 21)
        Me.Command3.TabIndex = 31
        Me.Command3.Text = "Desmarca Todos"
        Me.Command3.UseVisualStyleBackColor = False
        '
        'Command4
        '
        Me.Command4.BackColor = System.Drawing.SystemColors.Control
        Me.Command4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command4.Location = New System.Drawing.Point(578, 340)
        Me.Command4.Name = "Command4"
        Me.Command4.Size = New System.Drawing.Size(105, 21)
        Me.Command4.TabIndex = 30
        Me.Command4.Text = "Seleciona Todas"
        Me.Command4.UseVisualStyleBackColor = False
        '
        'SSTab1_TabPage5
        '
        Me.SSTab1_TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage5.Controls.Add(Me.ListMarcacao)
        Me.SSTab1_TabPage5.Controls.Add(Me.lblCarregando)
        Me.SSTab1_TabPage5.Controls.Add(Me.lblJustificativa)
        Me.SSTab1_TabPage5.Controls.Add(Me.lblCodOA)
        Me.SSTab1_TabPage5.Controls.Add(Me.chkSubstitui)
        Me.SSTab1_TabPage5.Controls.Add(Me.cmdPListOcor)
        Me.SSTab1_TabPage5.Controls.Add(Me.txValorAbono)
        Me.SSTab1_TabPage5.Controls.Add(Me.cmdJustificativa)
        Me.SSTab1_TabPage5.Controls.Add(Me.cmdSalva)
        Me.SSTab1_TabPage5.Controls.Add(Me.cmdSelTodas)
        Me.SSTab1_TabPage5.Controls.Add(Me.cmdDesmTodas)
        Me.SSTab1_TabPage5.Controls.Add(Me.lblOAbDescricao)
        Me.SSTab1_TabPage5.Controls.Add(Me.Label11)
        Me.SSTab1_TabPage5.Controls.Add(Me.Label5)
        Me.SSTab1_TabPage5.Controls.Add(Me.Label9)
        Me.SSTab1_TabPage5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage5.Name = "SSTab1_TabPage5"
        Me.SSTab1_TabPage5.Size = New System.Drawing.Size(691, 368)
        Me.SSTab1_TabPage5.TabIndex = 5
        Me.SSTab1_TabPage5.Text = "Resultados"
        '
        'lblJustificativa
        '
        Me.lblJustificativa.BackColor = System.Drawing.SystemColors.Control
        Me.lblJustificativa.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.lblJustificativa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJustificativa.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblJustificativa.Location = New System.Drawing.Point(8, 344)
        Me.lblJustificativa.Name = "lblJustificativa"
        Me.lblJustificativa.Size = New System.Drawing.Size(409, 19)
        Me.lblJustificativa.TabIndex = 24
        '
        'lblCodOA
        '
        Me.lblCodOA.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodOA.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.lblCodOA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodOA.ForeColor = System.Drawing.Color.Black
        Me.lblCodOA.Location = New System.Drawing.Point(8, 300)
        Me.lblCodOA.Name = "lblCodOA"
        Me.lblCodOA.Size = New System.Drawing.Size(45, 19)
        Me.lblCodOA.TabIndex = 27
        '
        'ListMarcacao
        '
        Me.ListMarcacao.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListMarcacao.ItemHeight = 14
        Me.ListMarcacao.Location = New System.Drawing.Point(8, 20)
        Me.ListMarcacao.Name = "ListMarcacao"
        Me.ListMarcacao.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.ListMarcacao.Size = New System.Drawing.Size(675, 256)
        Me.ListMarcacao.TabIndex = 23
        '
        'chkSubstitui
        '
        Me.chkSubstitui.BackColor = System.Drawing.SystemColors.Control
        Me.chkSubstitui.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSubstitui.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSubstitui.Location = New System.Drawing.Point(482, 304)
        Me.chkSubstitui.Name = "chkSubstitui"
        Me.chkSubstitui.Size = New System.Drawing.Size(73, 16)
        Me.chkSubstitui.TabIndex = 22
        Me.chkSubstitui.Text = "Substitui"
        Me.chkSubstitui.UseVisualStyleBackColor = False
        '
        'cmdPListOcor
        '
        Me.cmdPListOcor.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPListOcor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPListOcor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPListOcor.Location = New System.Drawing.Point(55, 299)
        Me.cmdPListOcor.Name = "cmdPListOcor"
        Me.cmdPListOcor.Size = New System.Drawing.Size(24, 21)
        Me.cmdPListOcor.TabIndex = 21
        Me.cmdPListOcor.Text = "..."
        Me.cmdPListOcor.UseVisualStyleBackColor = False
        '
        'txValorAbono
        '
        Me.txValorAbono.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txValorAbono.Location = New System.Drawing.Point(480, 344)
        Me.txValorAbono.MaxLength = 5
        Me.txValorAbono.Name = "txValorAbono"
        Me.txValorAbono.Size = New System.Drawing.Size(69, 20)
        Me.txValorAbono.TabIndex = 20
        Me.txValorAbono.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdJustificativa
        '
        Me.cmdJustificativa.BackColor = System.Drawing.SystemColors.Control
        Me.cmdJustificativa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdJustificativa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdJustificativa.Location = New System.Drawing.Point(423, 343)
        Me.cmdJustificativa.Name = "cmdJustificativa"
        Me.cmdJustificativa.Size = New System.Drawing.Size(24, 22)
        Me.cmdJustificativa.TabIndex = 19
        Me.cmdJustificativa.Text = "..."
        Me.cmdJustificativa.UseVisualStyleBackColor = False
        '
        'cmdSalva
        '
        Me.cmdSalva.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSalva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSalva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSalva.Location = New System.Drawing.Point(581, 284)
        Me.cmdSalva.Name = "cmdSalva"
        Me.cmdSalva.Size = New System.Drawing.Size(102, 21)
        Me.cmdSalva.TabIndex = 18
        Me.cmdSalva.Text = "Abona"
        Me.cmdSalva.UseVisualStyleBackColor = False
        '
        'cmdSelTodas
        '
        Me.cmdSelTodas.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelTodas.Enabled = False
        Me.cmdSelTodas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelTodas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelTodas.Location = New System.Drawing.Point(581, 316)
        Me.cmdSelTodas.Name = "cmdSelTodas"
        Me.cmdSelTodas.Size = New System.Drawing.Size(102, 21)
        Me.cmdSelTodas.TabIndex = 17
        Me.cmdSelTodas.Text = "Seleciona Todas"
        Me.cmdSelTodas.UseVisualStyleBackColor = False
        '
        'cmdDesmTodas
        '
        Me.cmdDesmTodas.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmTodas.Enabled = False
        Me.cmdDesmTodas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmTodas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmTodas.Location = New System.Drawing.Point(581, 340)
        Me.cmdDesmTodas.Name = "cmdDesmTodas"
        Me.cmdDesmTodas.Size = New System.Drawing.Size(102, 21)
        Me.cmdDesmTodas.TabIndex = 16
        Me.cmdDesmTodas.Text = "Desmarca Todos"
        Me.cmdDesmTodas.UseVisualStyleBackColor = False
        '
        'lblOAbDescricao
        '
        Me.lblOAbDescricao.BackColor = System.Drawing.SystemColors.Control
        Me.lblOAbDescricao.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.lblOAbDescricao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOAbDescricao.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblOAbDescricao.Location = New System.Drawing.Point(81, 300)
        Me.lblOAbDescricao.Name = "lblOAbDescricao"
        Me.lblOAbDescricao.Size = New System.Drawing.Size(369, 19)
        Me.lblOAbDescricao.TabIndex = 29
        Me.lblOAbDescricao.Text = "Descrição"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 284)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(113, 13)
        Me.Label11.TabIndex = 28
        Me.Label11.Text = "Ocorrência abonadora"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 328)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 13)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "Motivo/justificativa"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(479, 328)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(76, 13)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "Valor abonado"
        '
        'picTitulo
        '
        Me.picTitulo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.picTitulo.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.picTitulo.Controls.Add(Me.Imprita)
        Me.picTitulo.Controls.Add(Me.lblSubtitulo)
        Me.picTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.picTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picTitulo.Location = New System.Drawing.Point(0, 0)
        Me.picTitulo.Name = "picTitulo"
        Me.picTitulo.Size = New System.Drawing.Size(718, 49)
        Me.picTitulo.TabIndex = 7
        '
        'Imprita
        '
        Me.Imprita.AutoSize = True
        Me.Imprita.BackColor = System.Drawing.SystemColors.Control
        Me.Imprita.BackStyle = CType(0, VBLibrary.VB6BackStyleConstants)
        Me.Imprita.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Imprita.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Imprita.Location = New System.Drawing.Point(12, 8)
        Me.Imprita.Name = "Imprita"
        Me.Imprita.Size = New System.Drawing.Size(143, 13)
        Me.Imprita.TabIndex = 8
        Me.Imprita.Text = "Apontamentos Coletivos"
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
        Me.lblSubtitulo.Size = New System.Drawing.Size(490, 13)
        Me.lblSubtitulo.TabIndex = 9
        Me.lblSubtitulo.Text = "Permite abonar coletivamente para certas ocorrências por motivos de greves, catás" & _
            "trofes naturais, etc."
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
        Me.CRTBAR1.Size = New System.Drawing.Size(718, 39)
        Me.CRTBAR1.TabIndex = 6
        '
        'lblNomeUser
        '
        Me.lblNomeUser.BackColor = System.Drawing.SystemColors.Control
        Me.lblNomeUser.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.lblNomeUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeUser.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblNomeUser.Location = New System.Drawing.Point(0, 88)
        Me.lblNomeUser.Name = "lblNomeUser"
        Me.lblNomeUser.Size = New System.Drawing.Size(313, 17)
        Me.lblNomeUser.TabIndex = 48
        Me.lblNomeUser.Text = "Descrição"
        Me.lblNomeUser.Visible = False
        '
        'lstTipoPes
        '
        Me.lstTipoPes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstTipoPes.Location = New System.Drawing.Point(512, 152)
        Me.lstTipoPes.Name = "lstTipoPes"
        Me.lstTipoPes.Size = New System.Drawing.Size(89, 17)
        Me.lstTipoPes.TabIndex = 49
        Me.lstTipoPes.Visible = False
        '
        'lblCarregando
        '
        Me.lblCarregando.BackColor = System.Drawing.SystemColors.Control
        Me.lblCarregando.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCarregando.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCarregando.Location = New System.Drawing.Point(272, 111)
        Me.lblCarregando.Name = "lblCarregando"
        Me.lblCarregando.Size = New System.Drawing.Size(145, 33)
        Me.lblCarregando.TabIndex = 85
        Me.lblCarregando.Text = "Carregando..."
        '
        'f77AbonoColetivoNew
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = CType(1, VBLibrary.VBRUN.FormBorderStyleConstants)
        Me.ClientSize = New System.Drawing.Size(718, 586)
        Me.Controls.Add(Me.lstTipoPes)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.picTitulo)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.lblNomeUser)
        Me.Location = New System.Drawing.Point(196, 50)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77AbonoColetivoNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Apontamentos"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me.SSTab1_TabPage0.ResumeLayout(False)
        Me.SSTab1_TabPage1.ResumeLayout(False)
        Me.SSTab1_TabPage2.ResumeLayout(False)
        Me.SSTab1_TabPage3.ResumeLayout(False)
        Me.SSTab1_TabPage4.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.SSTab1_TabPage5.ResumeLayout(False)
        Me.SSTab1_TabPage5.PerformLayout()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picTitulo.ResumeLayout(False)
        Me.picTitulo.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
