<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77CadParametroNew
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
        Me.frEdicao = New VBLibrary.VB6Frame()
        Me.frVlrTexto = New VBLibrary.VB6Frame()
        Me.txValor = New VBLibrary.VB6TextBox()
        Me.cmdPLRub = New VBLibrary.VB6CommandButton()
        Me.frVlrData = New VBLibrary.VB6Frame()
        Me.txData = New VBLibrary.VB6MaskEdBox()
        Me.frVlrCheck = New VBLibrary.VB6Frame()
        Me.chkValor = New VBLibrary.VB6CheckBox()
        Me.TxtCaminho = New VBLibrary.VB6TextBox()
        Me.Command1 = New VBLibrary.VB6CommandButton()
        Me.PL1 = New CRPLst80.PL()
        Me.lblNome = New VBLibrary.VB6Label()
        Me.lblNumero = New VBLibrary.VB6Label()
        Me.lblDescricao = New VBLibrary.VB6Label()
        Me.Frame3 = New VBLibrary.VB6Frame()
        Me.optAbrang_001 = New VBLibrary.VB6OptionButton()
        Me.optAbrang_000 = New VBLibrary.VB6OptionButton()
        Me.cmdExclui = New VBLibrary.VB6CommandButton()
        Me.cmdSalva = New VBLibrary.VB6CommandButton()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.GridSind = New VBLibrary.VB6MSFlexGrid()
        Me.cmdSindicato = New VBLibrary.VB6CommandButton()
        Me.grGrid = New VBLibrary.VB6MSFlexGrid()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.picTitulo = New VBLibrary.VB6PictureBox()
        Me.lblTitulo = New VBLibrary.VB6Label()
        Me.lblSubtitulo = New VBLibrary.VB6Label()
        Me.lblDesc = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.Label9 = New VBLibrary.VB6Label()
        Me.Label10 = New VBLibrary.VB6Label()
        Me.Label11 = New VBLibrary.VB6Label()
        Me.txParam_011 = New VBLibrary.VB6TextBox()
        Me.txParam_004 = New VBLibrary.VB6TextBox()
        Me.txParam_010 = New VBLibrary.VB6TextBox()
        Me.txParam_012 = New VBLibrary.VB6TextBox()
        Me.txParam_008 = New VBLibrary.VB6TextBox()
        Me.txParam_023 = New VBLibrary.VB6TextBox()
        Me.txParam_024 = New VBLibrary.VB6TextBox()
        Me.cbDesc = New VBLibrary.VB6ComboBox()
        Me.txParam_032 = New VBLibrary.VB6TextBox()
        Me.txParam_033 = New VBLibrary.VB6TextBox()
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txParam_009 = New VBLibrary.VB6TextBox()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.frEdicao.SuspendLayout()
        Me.frVlrTexto.SuspendLayout()
        Me.frVlrData.SuspendLayout()
        Me.frVlrCheck.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame3.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.GridSind, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picTitulo.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.SuspendLayout()
        '
        'frEdicao
        '
        Me.frEdicao.BackColor = System.Drawing.SystemColors.Control
        Me.frEdicao.Controls.Add(Me.frVlrTexto)
        Me.frEdicao.Controls.Add(Me.frVlrData)
        Me.frEdicao.Controls.Add(Me.frVlrCheck)
        Me.frEdicao.Controls.Add(Me.TxtCaminho)
        Me.frEdicao.Controls.Add(Me.Command1)
        Me.frEdicao.Controls.Add(Me.PL1)
        Me.frEdicao.Controls.Add(Me.lblNome)
        Me.frEdicao.Controls.Add(Me.lblNumero)
        Me.frEdicao.Controls.Add(Me.lblDescricao)
        Me.frEdicao.Enabled = False
        Me.frEdicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frEdicao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEdicao.Location = New System.Drawing.Point(8, 360)
        Me.frEdicao.Name = "frEdicao"
        Me.frEdicao.Size = New System.Drawing.Size(441, 193)
        Me.frEdicao.TabIndex = 37
        Me.frEdicao.TabStop = False
        Me.frEdicao.Text = "<...>"
        '
        'frVlrTexto
        '
        Me.frVlrTexto.BackColor = System.Drawing.SystemColors.Control
        Me.frVlrTexto.Controls.Add(Me.txValor)
        Me.frVlrTexto.Controls.Add(Me.cmdPLRub)
        Me.frVlrTexto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frVlrTexto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frVlrTexto.Location = New System.Drawing.Point(8, 46)
        Me.frVlrTexto.Name = "frVlrTexto"
        Me.frVlrTexto.Size = New System.Drawing.Size(93, 45)
        Me.frVlrTexto.TabIndex = 44
        Me.frVlrTexto.TabStop = False
        Me.frVlrTexto.Text = "Valor"
        '
        'txValor
        '
        Me.txValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txValor.Location = New System.Drawing.Point(12, 16)
        Me.txValor.Name = "txValor"
        Me.txValor.Size = New System.Drawing.Size(45, 20)
        Me.txValor.TabIndex = 46
        '
        'cmdPLRub
        '
        Me.cmdPLRub.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLRub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLRub.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLRub.Location = New System.Drawing.Point(60, 15)
        Me.cmdPLRub.Name = "cmdPLRub"
        Me.cmdPLRub.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLRub.TabIndex = 45
        Me.cmdPLRub.Text = "..."
        Me.cmdPLRub.UseVisualStyleBackColor = False
        Me.cmdPLRub.Visible = False
        '
        'frVlrData
        '
        Me.frVlrData.BackColor = System.Drawing.SystemColors.Control
        Me.frVlrData.Controls.Add(Me.txData)
        Me.frVlrData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frVlrData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frVlrData.Location = New System.Drawing.Point(8, 46)
        Me.frVlrData.Name = "frVlrData"
        Me.frVlrData.Size = New System.Drawing.Size(93, 45)
        Me.frVlrData.TabIndex = 42
        Me.frVlrData.TabStop = False
        Me.frVlrData.Text = "Valor"
        '
        'txData
        '
        Me.txData.AllowPromptAsInput = False
        Me.txData.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txData.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txData.HidePromptOnLeave = True
        Me.txData.Location = New System.Drawing.Point(8, 16)
        Me.txData.Mask = "##/##/####"
        Me.txData.Name = "txData"
        Me.txData.ResetOnPrompt = False
        Me.txData.ResetOnSpace = False
        Me.txData.Size = New System.Drawing.Size(77, 20)
        Me.txData.TabIndex = 43
        Me.txData.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'frVlrCheck
        '
        Me.frVlrCheck.BackColor = System.Drawing.SystemColors.Control
        Me.frVlrCheck.Controls.Add(Me.chkValor)
        Me.frVlrCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frVlrCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frVlrCheck.Location = New System.Drawing.Point(8, 46)
        Me.frVlrCheck.Name = "frVlrCheck"
        Me.frVlrCheck.Size = New System.Drawing.Size(93, 45)
        Me.frVlrCheck.TabIndex = 40
        Me.frVlrCheck.TabStop = False
        Me.frVlrCheck.Text = "Valor"
        '
        'chkValor
        '
        Me.chkValor.BackColor = System.Drawing.SystemColors.Control
        Me.chkValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkValor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkValor.Location = New System.Drawing.Point(16, 16)
        Me.chkValor.Name = "chkValor"
        Me.chkValor.Size = New System.Drawing.Size(66, 17)
        Me.chkValor.TabIndex = 41
        Me.chkValor.Text = "Sim"
        Me.chkValor.UseVisualStyleBackColor = False
        '
        'TxtCaminho
        '
        Me.TxtCaminho.Enabled = False
        Me.TxtCaminho.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCaminho.Location = New System.Drawing.Point(8, 160)
        Me.TxtCaminho.MaxLength = 50
        Me.TxtCaminho.Name = "TxtCaminho"
        Me.TxtCaminho.Size = New System.Drawing.Size(401, 20)
        Me.TxtCaminho.TabIndex = 39
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Enabled = False
        Me.Command1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(413, 159)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(25, 23)
        Me.Command1.TabIndex = 38
        Me.Command1.Text = "..."
        Me.Command1.UseVisualStyleBackColor = False
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(4, 96)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 45
        '
        'lblNome
        '
        Me.lblNome.BackColor = System.Drawing.SystemColors.Control
        Me.lblNome.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNome.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNome.Location = New System.Drawing.Point(36, 20)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.Size = New System.Drawing.Size(397, 17)
        Me.lblNome.TabIndex = 49
        '
        'lblNumero
        '
        Me.lblNumero.BackColor = System.Drawing.SystemColors.Control
        Me.lblNumero.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblNumero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNumero.Location = New System.Drawing.Point(8, 20)
        Me.lblNumero.Name = "lblNumero"
        Me.lblNumero.Size = New System.Drawing.Size(20, 17)
        Me.lblNumero.TabIndex = 48
        '
        'lblDescricao
        '
        Me.lblDescricao.BackColor = System.Drawing.SystemColors.Control
        Me.lblDescricao.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblDescricao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescricao.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDescricao.Location = New System.Drawing.Point(104, 52)
        Me.lblDescricao.Name = "lblDescricao"
        Me.lblDescricao.Size = New System.Drawing.Size(329, 93)
        Me.lblDescricao.TabIndex = 47
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.optAbrang_001)
        Me.Frame3.Controls.Add(Me.optAbrang_000)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(8, 88)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(446, 49)
        Me.Frame3.TabIndex = 34
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Abrangência"
        '
        'optAbrang_001
        '
        Me.optAbrang_001.BackColor = System.Drawing.SystemColors.Control
        Me.optAbrang_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAbrang_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optAbrang_001.Location = New System.Drawing.Point(208, 24)
        Me.optAbrang_001.Name = "optAbrang_001"
        Me.optAbrang_001.Size = New System.Drawing.Size(210, 17)
        Me.optAbrang_001.TabIndex = 36
        Me.optAbrang_001.TabStop = True
        Me.optAbrang_001.Text = "Empresa "
        Me.optAbrang_001.UseVisualStyleBackColor = False
        '
        'optAbrang_000
        '
        Me.optAbrang_000.BackColor = System.Drawing.SystemColors.Control
        Me.optAbrang_000.Checked = True
        Me.optAbrang_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAbrang_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optAbrang_000.Location = New System.Drawing.Point(88, 24)
        Me.optAbrang_000.Name = "optAbrang_000"
        Me.optAbrang_000.Size = New System.Drawing.Size(98, 17)
        Me.optAbrang_000.TabIndex = 35
        Me.optAbrang_000.TabStop = True
        Me.optAbrang_000.Text = "Global"
        Me.optAbrang_000.UseVisualStyleBackColor = False
        '
        'cmdExclui
        '
        Me.cmdExclui.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExclui.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExclui.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExclui.Location = New System.Drawing.Point(839, 544)
        Me.cmdExclui.Name = "cmdExclui"
        Me.cmdExclui.Size = New System.Drawing.Size(66, 21)
        Me.cmdExclui.TabIndex = 25
        Me.cmdExclui.Text = "&Exclui"
        Me.cmdExclui.UseVisualStyleBackColor = False
        '
        'cmdSalva
        '
        Me.cmdSalva.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSalva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSalva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSalva.Location = New System.Drawing.Point(767, 544)
        Me.cmdSalva.Name = "cmdSalva"
        Me.cmdSalva.Size = New System.Drawing.Size(68, 21)
        Me.cmdSalva.TabIndex = 24
        Me.cmdSalva.Text = "&Salva"
        Me.cmdSalva.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.GridSind)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(472, 88)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(433, 145)
        Me.Frame1.TabIndex = 6
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Sindicatos"
        '
        'GridSind
        '
        Me.GridSind.AllowBigSelection = False
        Me.GridSind.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.GridSind.BackColorBkg = System.Drawing.Color.Empty
        Me.GridSind.BackColorFixed = System.Drawing.Color.Empty
        Me.GridSind.BackColorSel = System.Drawing.Color.Empty
        Me.GridSind.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.GridSind.FixedCols = 0
        Me.GridSind.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.GridSind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridSind.ForeColorFixed = System.Drawing.Color.Empty
        Me.GridSind.ForeColorSel = System.Drawing.Color.Empty
        Me.GridSind.FormatString = Nothing
        Me.GridSind.GridColor = System.Drawing.Color.Empty
        Me.GridSind.GridColorFixed = System.Drawing.Color.Empty
        Me.GridSind.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.GridSind.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.GridSind.GridLineWidth = CType(0, Short)
        Me.GridSind.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.GridSind.Location = New System.Drawing.Point(8, 16)
        Me.GridSind.Name = "GridSind"
        Me.GridSind.Redraw = False
        Me.GridSind.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
        Me.GridSind.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.GridSind.Size = New System.Drawing.Size(417, 121)
        Me.GridSind.TabIndex = 7
        '
        'cmdSindicato
        '
        Me.cmdSindicato.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSindicato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSindicato.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSindicato.Location = New System.Drawing.Point(309, 560)
        Me.cmdSindicato.Name = "cmdSindicato"
        Me.cmdSindicato.Size = New System.Drawing.Size(140, 21)
        Me.cmdSindicato.TabIndex = 5
        Me.cmdSindicato.Text = "&Parâmetros Sindicatos"
        Me.cmdSindicato.UseVisualStyleBackColor = False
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
        Me.grGrid.Cols = 3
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
        Me.grGrid.GridLineWidth = CType(0, Short)
        Me.grGrid.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grGrid.Location = New System.Drawing.Point(8, 148)
        Me.grGrid.Name = "grGrid"
        Me.grGrid.Redraw = False
        Me.grGrid.Rows = 10
        Me.grGrid.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
        Me.grGrid.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grGrid.Size = New System.Drawing.Size(445, 209)
        Me.grGrid.TabIndex = 4
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(918, 39)
        Me.CRTBAR1.TabIndex = 38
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
        Me.picTitulo.Size = New System.Drawing.Size(918, 49)
        Me.picTitulo.TabIndex = 0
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
        Me.lblTitulo.Size = New System.Drawing.Size(70, 13)
        Me.lblTitulo.TabIndex = 2
        Me.lblTitulo.Text = "Parâmetros"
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
        Me.lblSubtitulo.Size = New System.Drawing.Size(164, 13)
        Me.lblSubtitulo.TabIndex = 1
        Me.lblSubtitulo.Text = "Cadastro de parâmetros do ponto"
        '
        'lblDesc
        '
        Me.lblDesc.BackColor = System.Drawing.SystemColors.Control
        Me.lblDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDesc.Location = New System.Drawing.Point(472, 536)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Size = New System.Drawing.Size(293, 41)
        Me.lblDesc.TabIndex = 31
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(57, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(251, 17)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Entrada antecipada diária máxima permitida"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(91, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(217, 17)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Atraso diário máximo permitido"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(91, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(217, 17)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Saída antecipada diária máxima permitida"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(46, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(262, 17)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Saída postergada diária máxima permitida"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 139)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(300, 17)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "Limite de compensação de entrada e saída dos intervalos"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(11, 163)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(297, 17)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "DIA SEM JORNADA: Desconta o Intervalo pré-determinado"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(91, 187)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(217, 17)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "DIA SEM JORNADA: Horas trabalhadas"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(43, 211)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(265, 17)
        Me.Label9.TabIndex = 30
        Me.Label9.Text = "DIA SEM JORNADA: Intervalo a ser descontado"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(171, 235)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(137, 17)
        Me.Label10.TabIndex = 32
        Me.Label10.Text = "Horário Noturno - Início"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(171, 259)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(137, 17)
        Me.Label11.TabIndex = 33
        Me.Label11.Text = "Horário Noturno - Fim"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txParam_011
        '
        Me.txParam_011.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txParam_011.Location = New System.Drawing.Point(327, 16)
        Me.txParam_011.MaxLength = 2
        Me.txParam_011.Name = "txParam_011"
        Me.txParam_011.Size = New System.Drawing.Size(57, 20)
        Me.txParam_011.TabIndex = 13
        Me.txParam_011.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txParam_004
        '
        Me.txParam_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txParam_004.Location = New System.Drawing.Point(327, 40)
        Me.txParam_004.MaxLength = 2
        Me.txParam_004.Name = "txParam_004"
        Me.txParam_004.Size = New System.Drawing.Size(57, 20)
        Me.txParam_004.TabIndex = 14
        Me.txParam_004.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txParam_010
        '
        Me.txParam_010.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txParam_010.Location = New System.Drawing.Point(327, 64)
        Me.txParam_010.MaxLength = 2
        Me.txParam_010.Name = "txParam_010"
        Me.txParam_010.Size = New System.Drawing.Size(57, 20)
        Me.txParam_010.TabIndex = 15
        Me.txParam_010.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txParam_012
        '
        Me.txParam_012.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txParam_012.Location = New System.Drawing.Point(327, 88)
        Me.txParam_012.MaxLength = 2
        Me.txParam_012.Name = "txParam_012"
        Me.txParam_012.Size = New System.Drawing.Size(57, 20)
        Me.txParam_012.TabIndex = 16
        Me.txParam_012.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txParam_008
        '
        Me.txParam_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txParam_008.Location = New System.Drawing.Point(327, 139)
        Me.txParam_008.MaxLength = 2
        Me.txParam_008.Name = "txParam_008"
        Me.txParam_008.Size = New System.Drawing.Size(57, 20)
        Me.txParam_008.TabIndex = 18
        Me.txParam_008.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txParam_023
        '
        Me.txParam_023.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txParam_023.Location = New System.Drawing.Point(327, 188)
        Me.txParam_023.MaxLength = 3
        Me.txParam_023.Name = "txParam_023"
        Me.txParam_023.Size = New System.Drawing.Size(57, 20)
        Me.txParam_023.TabIndex = 20
        Me.txParam_023.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txParam_024
        '
        Me.txParam_024.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txParam_024.Location = New System.Drawing.Point(327, 212)
        Me.txParam_024.MaxLength = 3
        Me.txParam_024.Name = "txParam_024"
        Me.txParam_024.Size = New System.Drawing.Size(57, 20)
        Me.txParam_024.TabIndex = 21
        Me.txParam_024.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbDesc
        '
        Me.cbDesc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDesc.Location = New System.Drawing.Point(327, 163)
        Me.cbDesc.Name = "cbDesc"
        Me.cbDesc.Size = New System.Drawing.Size(57, 21)
        Me.cbDesc.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbDesc.TabIndex = 19
        '
        'txParam_032
        '
        Me.txParam_032.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txParam_032.Location = New System.Drawing.Point(327, 236)
        Me.txParam_032.MaxLength = 4
        Me.txParam_032.Name = "txParam_032"
        Me.txParam_032.Size = New System.Drawing.Size(57, 20)
        Me.txParam_032.TabIndex = 22
        Me.txParam_032.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txParam_033
        '
        Me.txParam_033.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txParam_033.Location = New System.Drawing.Point(327, 260)
        Me.txParam_033.MaxLength = 4
        Me.txParam_033.Name = "txParam_033"
        Me.txParam_033.Size = New System.Drawing.Size(57, 20)
        Me.txParam_033.TabIndex = 23
        Me.txParam_033.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.Panel1)
        Me.Frame2.Controls.Add(Me.txParam_033)
        Me.Frame2.Controls.Add(Me.txParam_032)
        Me.Frame2.Controls.Add(Me.cbDesc)
        Me.Frame2.Controls.Add(Me.txParam_024)
        Me.Frame2.Controls.Add(Me.txParam_023)
        Me.Frame2.Controls.Add(Me.txParam_008)
        Me.Frame2.Controls.Add(Me.txParam_009)
        Me.Frame2.Controls.Add(Me.txParam_012)
        Me.Frame2.Controls.Add(Me.txParam_010)
        Me.Frame2.Controls.Add(Me.txParam_004)
        Me.Frame2.Controls.Add(Me.txParam_011)
        Me.Frame2.Controls.Add(Me.Label11)
        Me.Frame2.Controls.Add(Me.Label10)
        Me.Frame2.Controls.Add(Me.Label9)
        Me.Frame2.Controls.Add(Me.Label8)
        Me.Frame2.Controls.Add(Me.Label7)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.Enabled = False
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(472, 240)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(433, 289)
        Me.Frame2.TabIndex = 8
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Edita"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.ForeColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(0, 110)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(432, 1)
        Me.Panel1.TabIndex = 34
        '
        'txParam_009
        '
        Me.txParam_009.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txParam_009.Location = New System.Drawing.Point(327, 115)
        Me.txParam_009.MaxLength = 2
        Me.txParam_009.Name = "txParam_009"
        Me.txParam_009.Size = New System.Drawing.Size(57, 20)
        Me.txParam_009.TabIndex = 17
        Me.txParam_009.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(91, 115)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(217, 17)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "Intervalo entre marcações válidas"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'f77CadParametroNew
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(918, 588)
        Me.Controls.Add(Me.frEdicao)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.cmdExclui)
        Me.Controls.Add(Me.cmdSalva)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdSindicato)
        Me.Controls.Add(Me.grGrid)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.lblDesc)
        Me.Controls.Add(Me.picTitulo)
        Me.HelpContextID = 200301000
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77CadParametroNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastros"
        Me.frEdicao.ResumeLayout(False)
        Me.frEdicao.PerformLayout()
        Me.frVlrTexto.ResumeLayout(False)
        Me.frVlrTexto.PerformLayout()
        Me.frVlrData.ResumeLayout(False)
        Me.frVlrData.PerformLayout()
        Me.frVlrCheck.ResumeLayout(False)
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame3.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        CType(Me.GridSind, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picTitulo.ResumeLayout(False)
        Me.picTitulo.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public optAbrang As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public txParam As VBLibrary.VB6ControlArray(Of VBLibrary.VB6TextBox)
    Public WithEvents frEdicao As VBLibrary.VB6Frame
    Public WithEvents frVlrTexto As VBLibrary.VB6Frame
    Public WithEvents txValor As VBLibrary.VB6TextBox
    Public WithEvents cmdPLRub As VBLibrary.VB6CommandButton
    Public WithEvents frVlrData As VBLibrary.VB6Frame
    Public WithEvents txData As VBLibrary.VB6MaskEdBox
    Public WithEvents frVlrCheck As VBLibrary.VB6Frame
    Public WithEvents chkValor As VBLibrary.VB6CheckBox
    Public WithEvents TxtCaminho As VBLibrary.VB6TextBox
    Public WithEvents Command1 As VBLibrary.VB6CommandButton
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents lblNome As VBLibrary.VB6Label
    Public WithEvents lblNumero As VBLibrary.VB6Label
    Public WithEvents lblDescricao As VBLibrary.VB6Label
    Public WithEvents Frame3 As VBLibrary.VB6Frame
    Public WithEvents optAbrang_001 As VBLibrary.VB6OptionButton
    Public WithEvents optAbrang_000 As VBLibrary.VB6OptionButton
    Public WithEvents cmdExclui As VBLibrary.VB6CommandButton
    Public WithEvents cmdSalva As VBLibrary.VB6CommandButton
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents GridSind As VBLibrary.VB6MSFlexGrid
    Public WithEvents cmdSindicato As VBLibrary.VB6CommandButton
    Public WithEvents grGrid As VBLibrary.VB6MSFlexGrid
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents picTitulo As VBLibrary.VB6PictureBox
    Public WithEvents lblTitulo As VBLibrary.VB6Label
    Public WithEvents lblSubtitulo As VBLibrary.VB6Label
    Public WithEvents lblDesc As VBLibrary.VB6Label
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents txParam_033 As VBLibrary.VB6TextBox
    Public WithEvents txParam_032 As VBLibrary.VB6TextBox
    Public WithEvents cbDesc As VBLibrary.VB6ComboBox
    Public WithEvents txParam_024 As VBLibrary.VB6TextBox
    Public WithEvents txParam_023 As VBLibrary.VB6TextBox
    Public WithEvents txParam_008 As VBLibrary.VB6TextBox
    Public WithEvents txParam_009 As VBLibrary.VB6TextBox
    Public WithEvents txParam_012 As VBLibrary.VB6TextBox
    Public WithEvents txParam_010 As VBLibrary.VB6TextBox
    Public WithEvents txParam_004 As VBLibrary.VB6TextBox
    Public WithEvents txParam_011 As VBLibrary.VB6TextBox
    Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents Label10 As VBLibrary.VB6Label
    Public WithEvents Label9 As VBLibrary.VB6Label
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
