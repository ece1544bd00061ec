<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77HorarioJornadasNew
    Inherits VBLibrary.VB6Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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
        Me.cmdAtualizaHor = New VBLibrary.VB6CommandButton()
        Me.cmdTolerancia = New VBLibrary.VB6CommandButton()
        Me.List1 = New VBLibrary.VB6ListBox()
        Me.frEdicao = New VBLibrary.VB6Frame()
        Me.lblAviso = New VBLibrary.VB6Label()
        Me.FrameDescontoInt = New VBLibrary.VB6Frame()
        Me.TxIntervalo = New VBLibrary.VB6TextBox()
        Me.txHorasTrab = New VBLibrary.VB6TextBox()
        Me.Label11 = New VBLibrary.VB6Label()
        Me.Label10 = New VBLibrary.VB6Label()
        Me.FrameInt2 = New VBLibrary.VB6Frame()
        Me.txIntervVariavelDurAdc2 = New VBLibrary.VB6TextBox()
        Me.opTpIntervaloAdc2_001 = New VBLibrary.VB6OptionButton()
        Me.opTpIntervaloAdc2_000 = New VBLibrary.VB6OptionButton()
        Me.txFixoIni2 = New VBLibrary.VB6MaskEdBox()
        Me.txFixoFim2 = New VBLibrary.VB6MaskEdBox()
        Me.Label14 = New VBLibrary.VB6Label()
        Me.Label15 = New VBLibrary.VB6Label()
        Me.Label16 = New VBLibrary.VB6Label()
        Me.FrameInt1 = New VBLibrary.VB6Frame()
        Me.opTpIntervaloAdc1_000 = New VBLibrary.VB6OptionButton()
        Me.opTpIntervaloAdc1_001 = New VBLibrary.VB6OptionButton()
        Me.txIntervVariavelDurAdc1 = New VBLibrary.VB6TextBox()
        Me.txFixoIni1 = New VBLibrary.VB6MaskEdBox()
        Me.txFixoFim1 = New VBLibrary.VB6MaskEdBox()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Label13 = New VBLibrary.VB6Label()
        Me.Label12 = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.chkCompensado = New VBLibrary.VB6CheckBox()
        Me.chkDispensaCalendario = New VBLibrary.VB6CheckBox()
        Me.chkRepete = New VBLibrary.VB6CheckBox()
        Me.chkNUtil = New VBLibrary.VB6CheckBox()
        Me.frJornada = New VBLibrary.VB6Frame()
        Me.txNT1E = New VBLibrary.VB6MaskEdBox()
        Me.txNT1S = New VBLibrary.VB6MaskEdBox()
        Me.txNT2E = New VBLibrary.VB6MaskEdBox()
        Me.txNT2S = New VBLibrary.VB6MaskEdBox()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.txCHDia = New VBLibrary.VB6MaskEdBox()
        Me.lblCicloN = New VBLibrary.VB6Label()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.lblDiaSemana = New VBLibrary.VB6Label()
        Me.Label9 = New VBLibrary.VB6Label()
        Me.picTitulo = New VBLibrary.VB6PictureBox()
        Me.lblTitulo = New VBLibrary.VB6Label()
        Me.lblSubtitulo = New VBLibrary.VB6Label()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.frEdicao.SuspendLayout()
        Me.FrameDescontoInt.SuspendLayout()
        Me.FrameInt2.SuspendLayout()
        Me.FrameInt1.SuspendLayout()
        Me.frJornada.SuspendLayout()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picTitulo.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdAtualizaHor
        '
        Me.cmdAtualizaHor.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAtualizaHor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAtualizaHor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAtualizaHor.Location = New System.Drawing.Point(256, 554)
        Me.cmdAtualizaHor.Name = "cmdAtualizaHor"
        Me.cmdAtualizaHor.Size = New System.Drawing.Size(173, 21)
        Me.cmdAtualizaHor.TabIndex = 45
        Me.cmdAtualizaHor.Text = "Atualiza Cadastro Horário"
        Me.ToolTip1.SetToolTip(Me.cmdAtualizaHor, "Atualiza Intervalos Adicionais do Cadastro de Horário")
        Me.cmdAtualizaHor.UseVisualStyleBackColor = False
        '
        'cmdTolerancia
        '
        Me.cmdTolerancia.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTolerancia.Enabled = False
        Me.cmdTolerancia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTolerancia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTolerancia.Location = New System.Drawing.Point(131, 554)
        Me.cmdTolerancia.Name = "cmdTolerancia"
        Me.cmdTolerancia.Size = New System.Drawing.Size(119, 21)
        Me.cmdTolerancia.TabIndex = 25
        Me.cmdTolerancia.Text = "&Tolerâncias"
        Me.cmdTolerancia.UseVisualStyleBackColor = False
        '
        'List1
        '
        Me.List1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List1.ItemHeight = 14
        Me.List1.Location = New System.Drawing.Point(4, 92)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(425, 200)
        Me.List1.TabIndex = 22
        '
        'frEdicao
        '
        Me.frEdicao.BackColor = System.Drawing.SystemColors.Control
        Me.frEdicao.Controls.Add(Me.lblAviso)
        Me.frEdicao.Controls.Add(Me.FrameDescontoInt)
        Me.frEdicao.Controls.Add(Me.FrameInt2)
        Me.frEdicao.Controls.Add(Me.FrameInt1)
        Me.frEdicao.Controls.Add(Me.chkCompensado)
        Me.frEdicao.Controls.Add(Me.chkDispensaCalendario)
        Me.frEdicao.Controls.Add(Me.chkRepete)
        Me.frEdicao.Controls.Add(Me.chkNUtil)
        Me.frEdicao.Controls.Add(Me.frJornada)
        Me.frEdicao.Controls.Add(Me.txCHDia)
        Me.frEdicao.Controls.Add(Me.lblCicloN)
        Me.frEdicao.Controls.Add(Me.Label5)
        Me.frEdicao.Controls.Add(Me.Label6)
        Me.frEdicao.Controls.Add(Me.lblDiaSemana)
        Me.frEdicao.Controls.Add(Me.Label9)
        Me.frEdicao.Enabled = False
        Me.frEdicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frEdicao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEdicao.Location = New System.Drawing.Point(4, 298)
        Me.frEdicao.Name = "frEdicao"
        Me.frEdicao.Size = New System.Drawing.Size(425, 251)
        Me.frEdicao.TabIndex = 10
        Me.frEdicao.TabStop = False
        Me.frEdicao.Text = "<...>"
        '
        'lblAviso
        '
        Me.lblAviso.AutoSize = True
        Me.lblAviso.BackColor = System.Drawing.SystemColors.Control
        Me.lblAviso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAviso.ForeColor = System.Drawing.Color.Blue
        Me.lblAviso.Location = New System.Drawing.Point(5, 230)
        Me.lblAviso.Name = "lblAviso"
        Me.lblAviso.Size = New System.Drawing.Size(414, 13)
        Me.lblAviso.TabIndex = 52
        Me.lblAviso.Text = "Para o horário flexível o intervalo adicional deve ser cadastrado como horário va" & _
    "riável."
        '
        'FrameDescontoInt
        '
        Me.FrameDescontoInt.BackColor = System.Drawing.SystemColors.Control
        Me.FrameDescontoInt.Controls.Add(Me.TxIntervalo)
        Me.FrameDescontoInt.Controls.Add(Me.txHorasTrab)
        Me.FrameDescontoInt.Controls.Add(Me.Label11)
        Me.FrameDescontoInt.Controls.Add(Me.Label10)
        Me.FrameDescontoInt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameDescontoInt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameDescontoInt.Location = New System.Drawing.Point(304, 112)
        Me.FrameDescontoInt.Name = "FrameDescontoInt"
        Me.FrameDescontoInt.Size = New System.Drawing.Size(113, 113)
        Me.FrameDescontoInt.TabIndex = 46
        Me.FrameDescontoInt.TabStop = False
        Me.FrameDescontoInt.Text = "Desconto Intervalo"
        '
        'TxIntervalo
        '
        Me.TxIntervalo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxIntervalo.Location = New System.Drawing.Point(16, 88)
        Me.TxIntervalo.MaxLength = 3
        Me.TxIntervalo.Name = "TxIntervalo"
        Me.TxIntervalo.Size = New System.Drawing.Size(57, 20)
        Me.TxIntervalo.TabIndex = 50
        Me.ToolTip1.SetToolTip(Me.TxIntervalo, "Informe o valor em minutos")
        '
        'txHorasTrab
        '
        Me.txHorasTrab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHorasTrab.Location = New System.Drawing.Point(16, 34)
        Me.txHorasTrab.MaxLength = 3
        Me.txHorasTrab.Name = "txHorasTrab"
        Me.txHorasTrab.Size = New System.Drawing.Size(57, 20)
        Me.txHorasTrab.TabIndex = 49
        Me.ToolTip1.SetToolTip(Me.txHorasTrab, "Informe o valor em minutos")
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 58)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(102, 28)
        Me.Label11.TabIndex = 48
        Me.Label11.Text = "Intervalo a ser descontado"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(6, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(101, 14)
        Me.Label10.TabIndex = 47
        Me.Label10.Text = "Horas Trabalhadas"
        '
        'FrameInt2
        '
        Me.FrameInt2.BackColor = System.Drawing.SystemColors.Control
        Me.FrameInt2.Controls.Add(Me.txIntervVariavelDurAdc2)
        Me.FrameInt2.Controls.Add(Me.opTpIntervaloAdc2_001)
        Me.FrameInt2.Controls.Add(Me.opTpIntervaloAdc2_000)
        Me.FrameInt2.Controls.Add(Me.txFixoIni2)
        Me.FrameInt2.Controls.Add(Me.txFixoFim2)
        Me.FrameInt2.Controls.Add(Me.Label14)
        Me.FrameInt2.Controls.Add(Me.Label15)
        Me.FrameInt2.Controls.Add(Me.Label16)
        Me.FrameInt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameInt2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameInt2.Location = New System.Drawing.Point(157, 112)
        Me.FrameInt2.Name = "FrameInt2"
        Me.FrameInt2.Size = New System.Drawing.Size(141, 113)
        Me.FrameInt2.TabIndex = 34
        Me.FrameInt2.TabStop = False
        Me.FrameInt2.Text = "Interv.Adc. 2"
        '
        'txIntervVariavelDurAdc2
        '
        Me.txIntervVariavelDurAdc2.Enabled = False
        Me.txIntervVariavelDurAdc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txIntervVariavelDurAdc2.Location = New System.Drawing.Point(79, 88)
        Me.txIntervVariavelDurAdc2.MaxLength = 3
        Me.txIntervVariavelDurAdc2.Multiline = True
        Me.txIntervVariavelDurAdc2.Name = "txIntervVariavelDurAdc2"
        Me.txIntervVariavelDurAdc2.Size = New System.Drawing.Size(57, 19)
        Me.txIntervVariavelDurAdc2.TabIndex = 37
        Me.txIntervVariavelDurAdc2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'opTpIntervaloAdc2_001
        '
        Me.opTpIntervaloAdc2_001.BackColor = System.Drawing.SystemColors.Control
        Me.opTpIntervaloAdc2_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpIntervaloAdc2_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpIntervaloAdc2_001.Location = New System.Drawing.Point(6, 69)
        Me.opTpIntervaloAdc2_001.Name = "opTpIntervaloAdc2_001"
        Me.opTpIntervaloAdc2_001.Size = New System.Drawing.Size(133, 16)
        Me.opTpIntervaloAdc2_001.TabIndex = 36
        Me.opTpIntervaloAdc2_001.TabStop = True
        Me.opTpIntervaloAdc2_001.Text = " Hor.Variável - Minutos"
        Me.opTpIntervaloAdc2_001.UseVisualStyleBackColor = False
        '
        'opTpIntervaloAdc2_000
        '
        Me.opTpIntervaloAdc2_000.BackColor = System.Drawing.SystemColors.Control
        Me.opTpIntervaloAdc2_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpIntervaloAdc2_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpIntervaloAdc2_000.Location = New System.Drawing.Point(6, 16)
        Me.opTpIntervaloAdc2_000.Name = "opTpIntervaloAdc2_000"
        Me.opTpIntervaloAdc2_000.Size = New System.Drawing.Size(76, 16)
        Me.opTpIntervaloAdc2_000.TabIndex = 35
        Me.opTpIntervaloAdc2_000.TabStop = True
        Me.opTpIntervaloAdc2_000.Text = "Hor. Fixo"
        Me.opTpIntervaloAdc2_000.UseVisualStyleBackColor = False
        '
        'txFixoIni2
        '
        Me.txFixoIni2.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txFixoIni2.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txFixoIni2.Enabled = False
        Me.txFixoIni2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txFixoIni2.HidePromptOnLeave = True
        Me.txFixoIni2.Location = New System.Drawing.Point(31, 48)
        Me.txFixoIni2.Mask = "##:##"
        Me.txFixoIni2.Name = "txFixoIni2"
        Me.txFixoIni2.ResetOnPrompt = False
        Me.txFixoIni2.ResetOnSpace = False
        Me.txFixoIni2.Size = New System.Drawing.Size(41, 20)
        Me.txFixoIni2.TabIndex = 43
        Me.txFixoIni2.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txFixoFim2
        '
        Me.txFixoFim2.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txFixoFim2.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txFixoFim2.Enabled = False
        Me.txFixoFim2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txFixoFim2.HidePromptOnLeave = True
        Me.txFixoFim2.Location = New System.Drawing.Point(84, 48)
        Me.txFixoFim2.Mask = "##:##"
        Me.txFixoFim2.Name = "txFixoFim2"
        Me.txFixoFim2.ResetOnPrompt = False
        Me.txFixoFim2.ResetOnSpace = False
        Me.txFixoFim2.Size = New System.Drawing.Size(41, 20)
        Me.txFixoFim2.TabIndex = 44
        Me.txFixoFim2.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label14
        '
        Me.Label14.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Window
        Me.Label14.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(24, 91)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(51, 13)
        Me.Label14.TabIndex = 40
        Me.Label14.Text = " Duração"
        '
        'Label15
        '
        Me.Label15.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Window
        Me.Label15.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(31, 32)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(34, 13)
        Me.Label15.TabIndex = 39
        Me.Label15.Text = "Início"
        '
        'Label16
        '
        Me.Label16.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Window
        Me.Label16.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label16.Location = New System.Drawing.Point(87, 32)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(29, 13)
        Me.Label16.TabIndex = 38
        Me.Label16.Text = "Final"
        '
        'FrameInt1
        '
        Me.FrameInt1.BackColor = System.Drawing.SystemColors.Control
        Me.FrameInt1.Controls.Add(Me.opTpIntervaloAdc1_000)
        Me.FrameInt1.Controls.Add(Me.opTpIntervaloAdc1_001)
        Me.FrameInt1.Controls.Add(Me.txIntervVariavelDurAdc1)
        Me.FrameInt1.Controls.Add(Me.txFixoIni1)
        Me.FrameInt1.Controls.Add(Me.txFixoFim1)
        Me.FrameInt1.Controls.Add(Me.Label2)
        Me.FrameInt1.Controls.Add(Me.Label13)
        Me.FrameInt1.Controls.Add(Me.Label12)
        Me.FrameInt1.Controls.Add(Me.Label1)
        Me.FrameInt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameInt1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameInt1.Location = New System.Drawing.Point(6, 112)
        Me.FrameInt1.Name = "FrameInt1"
        Me.FrameInt1.Size = New System.Drawing.Size(147, 113)
        Me.FrameInt1.TabIndex = 26
        Me.FrameInt1.TabStop = False
        Me.FrameInt1.Text = "Interv.Adc. 1"
        '
        'opTpIntervaloAdc1_000
        '
        Me.opTpIntervaloAdc1_000.BackColor = System.Drawing.SystemColors.Control
        Me.opTpIntervaloAdc1_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpIntervaloAdc1_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpIntervaloAdc1_000.Location = New System.Drawing.Point(9, 16)
        Me.opTpIntervaloAdc1_000.Name = "opTpIntervaloAdc1_000"
        Me.opTpIntervaloAdc1_000.Size = New System.Drawing.Size(76, 16)
        Me.opTpIntervaloAdc1_000.TabIndex = 29
        Me.opTpIntervaloAdc1_000.TabStop = True
        Me.opTpIntervaloAdc1_000.Text = "Hor. Fixo"
        Me.opTpIntervaloAdc1_000.UseVisualStyleBackColor = False
        '
        'opTpIntervaloAdc1_001
        '
        Me.opTpIntervaloAdc1_001.BackColor = System.Drawing.SystemColors.Control
        Me.opTpIntervaloAdc1_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpIntervaloAdc1_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpIntervaloAdc1_001.Location = New System.Drawing.Point(9, 69)
        Me.opTpIntervaloAdc1_001.Name = "opTpIntervaloAdc1_001"
        Me.opTpIntervaloAdc1_001.Size = New System.Drawing.Size(136, 16)
        Me.opTpIntervaloAdc1_001.TabIndex = 28
        Me.opTpIntervaloAdc1_001.TabStop = True
        Me.opTpIntervaloAdc1_001.Text = " Hor.Variável - Minutos"
        Me.opTpIntervaloAdc1_001.UseVisualStyleBackColor = False
        '
        'txIntervVariavelDurAdc1
        '
        Me.txIntervVariavelDurAdc1.Enabled = False
        Me.txIntervVariavelDurAdc1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txIntervVariavelDurAdc1.Location = New System.Drawing.Point(82, 88)
        Me.txIntervVariavelDurAdc1.MaxLength = 3
        Me.txIntervVariavelDurAdc1.Multiline = True
        Me.txIntervVariavelDurAdc1.Name = "txIntervVariavelDurAdc1"
        Me.txIntervVariavelDurAdc1.Size = New System.Drawing.Size(57, 19)
        Me.txIntervVariavelDurAdc1.TabIndex = 27
        Me.txIntervVariavelDurAdc1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txFixoIni1
        '
        Me.txFixoIni1.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txFixoIni1.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txFixoIni1.Enabled = False
        Me.txFixoIni1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txFixoIni1.HidePromptOnLeave = True
        Me.txFixoIni1.Location = New System.Drawing.Point(34, 48)
        Me.txFixoIni1.Mask = "##:##"
        Me.txFixoIni1.Name = "txFixoIni1"
        Me.txFixoIni1.ResetOnPrompt = False
        Me.txFixoIni1.ResetOnSpace = False
        Me.txFixoIni1.Size = New System.Drawing.Size(41, 20)
        Me.txFixoIni1.TabIndex = 41
        Me.txFixoIni1.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txFixoFim1
        '
        Me.txFixoFim1.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txFixoFim1.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txFixoFim1.Enabled = False
        Me.txFixoFim1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txFixoFim1.HidePromptOnLeave = True
        Me.txFixoFim1.Location = New System.Drawing.Point(94, 48)
        Me.txFixoFim1.Mask = "##:##"
        Me.txFixoFim1.Name = "txFixoFim1"
        Me.txFixoFim1.ResetOnPrompt = False
        Me.txFixoFim1.ResetOnSpace = False
        Me.txFixoFim1.Size = New System.Drawing.Size(41, 20)
        Me.txFixoFim1.TabIndex = 42
        Me.txFixoFim1.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label2
        '
        Me.Label2.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Window
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(96, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 13)
        Me.Label2.TabIndex = 33
        '
        'Label13
        '
        Me.Label13.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Window
        Me.Label13.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(34, 32)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(34, 13)
        Me.Label13.TabIndex = 32
        Me.Label13.Text = "Início"
        '
        'Label12
        '
        Me.Label12.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Window
        Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(94, 32)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 13)
        Me.Label12.TabIndex = 31
        Me.Label12.Text = "Final"
        '
        'Label1
        '
        Me.Label1.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Window
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(27, 91)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = " Duração"
        '
        'chkCompensado
        '
        Me.chkCompensado.BackColor = System.Drawing.SystemColors.Control
        Me.chkCompensado.Enabled = False
        Me.chkCompensado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCompensado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCompensado.Location = New System.Drawing.Point(121, 40)
        Me.chkCompensado.Name = "chkCompensado"
        Me.chkCompensado.Size = New System.Drawing.Size(126, 17)
        Me.chkCompensado.TabIndex = 24
        Me.chkCompensado.Text = "Compensado"
        Me.chkCompensado.UseVisualStyleBackColor = False
        '
        'chkDispensaCalendario
        '
        Me.chkDispensaCalendario.BackColor = System.Drawing.SystemColors.Control
        Me.chkDispensaCalendario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDispensaCalendario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDispensaCalendario.Location = New System.Drawing.Point(252, 40)
        Me.chkDispensaCalendario.Name = "chkDispensaCalendario"
        Me.chkDispensaCalendario.Size = New System.Drawing.Size(140, 17)
        Me.chkDispensaCalendario.TabIndex = 23
        Me.chkDispensaCalendario.Text = "Dispensa calendário"
        Me.chkDispensaCalendario.UseVisualStyleBackColor = False
        '
        'chkRepete
        '
        Me.chkRepete.BackColor = System.Drawing.SystemColors.Control
        Me.chkRepete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRepete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRepete.Location = New System.Drawing.Point(360, 72)
        Me.chkRepete.Name = "chkRepete"
        Me.chkRepete.Size = New System.Drawing.Size(58, 21)
        Me.chkRepete.TabIndex = 5
        Me.chkRepete.Text = "Todos"
        Me.chkRepete.UseVisualStyleBackColor = False
        '
        'chkNUtil
        '
        Me.chkNUtil.BackColor = System.Drawing.SystemColors.Control
        Me.chkNUtil.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNUtil.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNUtil.Location = New System.Drawing.Point(48, 40)
        Me.chkNUtil.Name = "chkNUtil"
        Me.chkNUtil.Size = New System.Drawing.Size(68, 17)
        Me.chkNUtil.TabIndex = 4
        Me.chkNUtil.Text = "Não útil"
        Me.chkNUtil.UseVisualStyleBackColor = False
        '
        'frJornada
        '
        Me.frJornada.BackColor = System.Drawing.SystemColors.Control
        Me.frJornada.Controls.Add(Me.txNT1E)
        Me.frJornada.Controls.Add(Me.txNT1S)
        Me.frJornada.Controls.Add(Me.txNT2E)
        Me.frJornada.Controls.Add(Me.txNT2S)
        Me.frJornada.Controls.Add(Me.Label8)
        Me.frJornada.Controls.Add(Me.Label7)
        Me.frJornada.Controls.Add(Me.Label4)
        Me.frJornada.Controls.Add(Me.Label3)
        Me.frJornada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frJornada.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frJornada.Location = New System.Drawing.Point(44, 60)
        Me.frJornada.Name = "frJornada"
        Me.frJornada.Size = New System.Drawing.Size(309, 45)
        Me.frJornada.TabIndex = 12
        Me.frJornada.TabStop = False
        '
        'txNT1E
        '
        Me.txNT1E.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txNT1E.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txNT1E.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNT1E.HidePromptOnLeave = True
        Me.txNT1E.Location = New System.Drawing.Point(52, 16)
        Me.txNT1E.Mask = "##:##"
        Me.txNT1E.Name = "txNT1E"
        Me.txNT1E.ResetOnPrompt = False
        Me.txNT1E.ResetOnSpace = False
        Me.txNT1E.Size = New System.Drawing.Size(41, 20)
        Me.txNT1E.TabIndex = 0
        Me.txNT1E.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txNT1S
        '
        Me.txNT1S.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txNT1S.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txNT1S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNT1S.HidePromptOnLeave = True
        Me.txNT1S.Location = New System.Drawing.Point(116, 16)
        Me.txNT1S.Mask = "##:##"
        Me.txNT1S.Name = "txNT1S"
        Me.txNT1S.ResetOnPrompt = False
        Me.txNT1S.ResetOnSpace = False
        Me.txNT1S.Size = New System.Drawing.Size(41, 20)
        Me.txNT1S.TabIndex = 1
        Me.txNT1S.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txNT2E
        '
        Me.txNT2E.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txNT2E.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txNT2E.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNT2E.HidePromptOnLeave = True
        Me.txNT2E.Location = New System.Drawing.Point(188, 16)
        Me.txNT2E.Mask = "##:##"
        Me.txNT2E.Name = "txNT2E"
        Me.txNT2E.ResetOnPrompt = False
        Me.txNT2E.ResetOnSpace = False
        Me.txNT2E.Size = New System.Drawing.Size(41, 20)
        Me.txNT2E.TabIndex = 2
        Me.txNT2E.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txNT2S
        '
        Me.txNT2S.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txNT2S.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txNT2S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNT2S.HidePromptOnLeave = True
        Me.txNT2S.Location = New System.Drawing.Point(252, 16)
        Me.txNT2S.Mask = "##:##"
        Me.txNT2S.Name = "txNT2S"
        Me.txNT2S.ResetOnPrompt = False
        Me.txNT2S.ResetOnSpace = False
        Me.txNT2S.Size = New System.Drawing.Size(41, 20)
        Me.txNT2S.TabIndex = 3
        Me.txNT2S.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(4, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Jornada"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(167, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(12, 13)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "/"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(231, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(18, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "às"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(95, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(18, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "às"
        '
        'txCHDia
        '
        Me.txCHDia.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txCHDia.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txCHDia.Enabled = False
        Me.txCHDia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCHDia.HidePromptOnLeave = True
        Me.txCHDia.Location = New System.Drawing.Point(337, 16)
        Me.txCHDia.Mask = "##:##"
        Me.txCHDia.Name = "txCHDia"
        Me.txCHDia.ResetOnPrompt = False
        Me.txCHDia.ResetOnSpace = False
        Me.txCHDia.Size = New System.Drawing.Size(41, 20)
        Me.txCHDia.TabIndex = 11
        Me.txCHDia.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'lblCicloN
        '
        Me.lblCicloN.BackColor = System.Drawing.SystemColors.Control
        Me.lblCicloN.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblCicloN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCicloN.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCicloN.Location = New System.Drawing.Point(84, 16)
        Me.lblCicloN.Name = "lblCicloN"
        Me.lblCicloN.Size = New System.Drawing.Size(37, 17)
        Me.lblCicloN.TabIndex = 21
        Me.lblCicloN.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Fase do Ciclo"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(124, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 13)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Dia da semana"
        '
        'lblDiaSemana
        '
        Me.lblDiaSemana.BackColor = System.Drawing.SystemColors.Control
        Me.lblDiaSemana.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblDiaSemana.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemana.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDiaSemana.Location = New System.Drawing.Point(208, 16)
        Me.lblDiaSemana.Name = "lblDiaSemana"
        Me.lblDiaSemana.Size = New System.Drawing.Size(81, 17)
        Me.lblDiaSemana.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(295, 19)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(39, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "CH dia"
        '
        'picTitulo
        '
        Me.picTitulo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.picTitulo.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.picTitulo.Controls.Add(Me.lblTitulo)
        Me.picTitulo.Controls.Add(Me.lblSubtitulo)
        Me.picTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.picTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picTitulo.Location = New System.Drawing.Point(0, 0)
        Me.picTitulo.Name = "picTitulo"
        Me.picTitulo.Size = New System.Drawing.Size(435, 49)
        Me.picTitulo.TabIndex = 6
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitulo.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitulo.Location = New System.Drawing.Point(12, 8)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(121, 13)
        Me.lblTitulo.TabIndex = 8
        Me.lblTitulo.Text = "Jornadas do Horário"
        '
        'lblSubtitulo
        '
        Me.lblSubtitulo.AutoSize = True
        Me.lblSubtitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblSubtitulo.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblSubtitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubtitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSubtitulo.Location = New System.Drawing.Point(28, 28)
        Me.lblSubtitulo.Name = "lblSubtitulo"
        Me.lblSubtitulo.Size = New System.Drawing.Size(219, 13)
        Me.lblSubtitulo.TabIndex = 7
        Me.lblSubtitulo.Text = "Jornadas do Horário selecionado (por ciclos)."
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
        Me.CRTBAR1.Size = New System.Drawing.Size(435, 39)
        Me.CRTBAR1.TabIndex = 46
        '
        'f77HorarioJornadasNew
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(435, 582)
        Me.Controls.Add(Me.cmdAtualizaHor)
        Me.Controls.Add(Me.cmdTolerancia)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.frEdicao)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.picTitulo)
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77HorarioJornadasNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Horário"
        Me.frEdicao.ResumeLayout(False)
        Me.frEdicao.PerformLayout()
        Me.FrameDescontoInt.ResumeLayout(False)
        Me.FrameDescontoInt.PerformLayout()
        Me.FrameInt2.ResumeLayout(False)
        Me.FrameInt2.PerformLayout()
        Me.FrameInt1.ResumeLayout(False)
        Me.FrameInt1.PerformLayout()
        Me.frJornada.ResumeLayout(False)
        Me.frJornada.PerformLayout()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picTitulo.ResumeLayout(False)
        Me.picTitulo.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public opTpIntervaloAdc2 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opTpIntervaloAdc1 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public WithEvents cmdAtualizaHor As VBLibrary.VB6CommandButton
    Public WithEvents cmdTolerancia As VBLibrary.VB6CommandButton
    Public WithEvents List1 As VBLibrary.VB6ListBox
    Public WithEvents frEdicao As VBLibrary.VB6Frame
    Public WithEvents FrameDescontoInt As VBLibrary.VB6Frame
    Public WithEvents TxIntervalo As VBLibrary.VB6TextBox
    Public WithEvents txHorasTrab As VBLibrary.VB6TextBox
    Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents Label10 As VBLibrary.VB6Label
    Public WithEvents FrameInt2 As VBLibrary.VB6Frame
    Public WithEvents txIntervVariavelDurAdc2 As VBLibrary.VB6TextBox
    Public WithEvents opTpIntervaloAdc2_001 As VBLibrary.VB6OptionButton
    Public WithEvents opTpIntervaloAdc2_000 As VBLibrary.VB6OptionButton
    Public WithEvents txFixoIni2 As VBLibrary.VB6MaskEdBox
    Public WithEvents txFixoFim2 As VBLibrary.VB6MaskEdBox
    Public WithEvents Label14 As VBLibrary.VB6Label
    Public WithEvents Label15 As VBLibrary.VB6Label
    Public WithEvents Label16 As VBLibrary.VB6Label
    Public WithEvents FrameInt1 As VBLibrary.VB6Frame
    Public WithEvents opTpIntervaloAdc1_000 As VBLibrary.VB6OptionButton
    Public WithEvents opTpIntervaloAdc1_001 As VBLibrary.VB6OptionButton
    Public WithEvents txIntervVariavelDurAdc1 As VBLibrary.VB6TextBox
    Public WithEvents txFixoIni1 As VBLibrary.VB6MaskEdBox
    Public WithEvents txFixoFim1 As VBLibrary.VB6MaskEdBox
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label13 As VBLibrary.VB6Label
    Public WithEvents Label12 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents chkCompensado As VBLibrary.VB6CheckBox
    Public WithEvents chkDispensaCalendario As VBLibrary.VB6CheckBox
    Public WithEvents chkRepete As VBLibrary.VB6CheckBox
    Public WithEvents chkNUtil As VBLibrary.VB6CheckBox
    Public WithEvents frJornada As VBLibrary.VB6Frame
    Public WithEvents txNT1E As VBLibrary.VB6MaskEdBox
    Public WithEvents txNT1S As VBLibrary.VB6MaskEdBox
    Public WithEvents txNT2E As VBLibrary.VB6MaskEdBox
    Public WithEvents txNT2S As VBLibrary.VB6MaskEdBox
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents txCHDia As VBLibrary.VB6MaskEdBox
    Public WithEvents lblCicloN As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents lblDiaSemana As VBLibrary.VB6Label
    Public WithEvents Label9 As VBLibrary.VB6Label
    Public WithEvents picTitulo As VBLibrary.VB6PictureBox
    Public WithEvents lblTitulo As VBLibrary.VB6Label
    Public WithEvents lblSubtitulo As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents lblAviso As VBLibrary.VB6Label
End Class
