<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76HorarioGrupo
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CtrPto.f76HorarioGrupo))
        Me.chkOrdemPrinc = New VBLibrary.VB6CheckBox
        Me.cmdCalendario = New VBLibrary.VB6CommandButton
        Me.cmdVales = New VBLibrary.VB6CommandButton
        Me.frEdicao = New VBLibrary.VB6Frame
        Me.chkDesabilitado = New VBLibrary.VB6CheckBox
        Me.cmdPlist = New VBLibrary.VB6CommandButton
        Me.lblGrupo = New VBLibrary.VB6Label
        Me.chkIndGrpPrincipal = New VBLibrary.VB6CheckBox
        Me.txCodGrupo = New VBLibrary.VB6TextBox
        Me.txDenom = New VBLibrary.VB6TextBox
        Me.txDiasValeTransp = New VBLibrary.VB6TextBox
        Me.txCHDia = New VBLibrary.VB6TextBox
        Me.txCHSemana = New VBLibrary.VB6TextBox
        Me.txCHMes = New VBLibrary.VB6TextBox
        Me.txDiasValeRefeicao = New VBLibrary.VB6TextBox
        Me.PL1 = New CRPLst80.PL
        Me.Label9 = New VBLibrary.VB6Label
        Me.lblNomeGrupo = New VBLibrary.VB6Label
        Me.Label8 = New VBLibrary.VB6Label
        Me.Label6 = New VBLibrary.VB6Label
        Me.Label5 = New VBLibrary.VB6Label
        Me.Label4 = New VBLibrary.VB6Label
        Me.Label3 = New VBLibrary.VB6Label
        Me.Label2 = New VBLibrary.VB6Label
        Me.Label1 = New VBLibrary.VB6Label
        Me.Label7 = New VBLibrary.VB6Label
        Me.grGrade = New VBLibrary.VB6MSFlexGrid
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.lblTitulo = New VBLibrary.VB6Label
        Me.Label10 = New VBLibrary.VB6Label
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.grGradeAux = New VBLibrary.VB6MSFlexGrid
        Me.chkHabilitFiltro = New VBLibrary.VB6CheckBox
        Me.frEdicao.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grGrade, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grGradeAux, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkOrdemPrinc
        '
        Me.chkOrdemPrinc.BackColor = System.Drawing.SystemColors.Control
        Me.chkOrdemPrinc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOrdemPrinc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrdemPrinc.Location = New System.Drawing.Point(549, 87)
        Me.chkOrdemPrinc.Name = "chkOrdemPrinc"
        Me.chkOrdemPrinc.Size = New System.Drawing.Size(275, 16)
        Me.chkOrdemPrinc.TabIndex = 29
        Me.chkOrdemPrinc.Text = "Ordena por Tipo de Grupo (Principal/Não Principal)"
        Me.chkOrdemPrinc.UseVisualStyleBackColor = False
        '
        'cmdCalendario
        '
        Me.cmdCalendario.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCalendario.Enabled = False
        Me.cmdCalendario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCalendario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCalendario.Location = New System.Drawing.Point(736, 388)
        Me.cmdCalendario.Name = "cmdCalendario"
        Me.cmdCalendario.Size = New System.Drawing.Size(87, 22)
        Me.cmdCalendario.TabIndex = 21
        Me.cmdCalendario.Text = "Ca&lendário"
        Me.cmdCalendario.UseVisualStyleBackColor = False
        '
        'cmdVales
        '
        Me.cmdVales.BackColor = System.Drawing.SystemColors.Control
        Me.cmdVales.Enabled = False
        Me.cmdVales.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVales.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdVales.Location = New System.Drawing.Point(648, 388)
        Me.cmdVales.Name = "cmdVales"
        Me.cmdVales.Size = New System.Drawing.Size(83, 22)
        Me.cmdVales.TabIndex = 20
        Me.cmdVales.Text = "&Vales"
        Me.cmdVales.UseVisualStyleBackColor = False
        '
        'frEdicao
        '
        Me.frEdicao.BackColor = System.Drawing.SystemColors.Control
        Me.frEdicao.Controls.Add(Me.chkDesabilitado)
        Me.frEdicao.Controls.Add(Me.cmdPlist)
        Me.frEdicao.Controls.Add(Me.lblGrupo)
        Me.frEdicao.Controls.Add(Me.chkIndGrpPrincipal)
        Me.frEdicao.Controls.Add(Me.txCodGrupo)
        Me.frEdicao.Controls.Add(Me.txDenom)
        Me.frEdicao.Controls.Add(Me.txDiasValeTransp)
        Me.frEdicao.Controls.Add(Me.txCHDia)
        Me.frEdicao.Controls.Add(Me.txCHSemana)
        Me.frEdicao.Controls.Add(Me.txCHMes)
        Me.frEdicao.Controls.Add(Me.txDiasValeRefeicao)
        Me.frEdicao.Controls.Add(Me.PL1)
        Me.frEdicao.Controls.Add(Me.Label9)
        Me.frEdicao.Controls.Add(Me.lblNomeGrupo)
        Me.frEdicao.Controls.Add(Me.Label8)
        Me.frEdicao.Controls.Add(Me.Label6)
        Me.frEdicao.Controls.Add(Me.Label5)
        Me.frEdicao.Controls.Add(Me.Label4)
        Me.frEdicao.Controls.Add(Me.Label3)
        Me.frEdicao.Controls.Add(Me.Label2)
        Me.frEdicao.Controls.Add(Me.Label1)
        Me.frEdicao.Controls.Add(Me.Label7)
        Me.frEdicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frEdicao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEdicao.Location = New System.Drawing.Point(120, 100)
        Me.frEdicao.Name = "frEdicao"
        Me.frEdicao.Size = New System.Drawing.Size(581, 238)
        Me.frEdicao.TabIndex = 12
        Me.frEdicao.TabStop = False
        Me.frEdicao.Text = "<>"
        Me.frEdicao.Visible = False
        '
        'chkDesabilitado
        '
        Me.chkDesabilitado.AutoSize = True
        Me.chkDesabilitado.BackColor = System.Drawing.SystemColors.Control
        Me.chkDesabilitado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDesabilitado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDesabilitado.Location = New System.Drawing.Point(381, 21)
        Me.chkDesabilitado.Name = "chkDesabilitado"
        Me.chkDesabilitado.Size = New System.Drawing.Size(116, 17)
        Me.chkDesabilitado.TabIndex = 42
        Me.chkDesabilitado.Text = "Grupo Desabilitado"
        Me.chkDesabilitado.UseVisualStyleBackColor = False
        '
        'cmdPlist
        '
        Me.cmdPlist.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist.Location = New System.Drawing.Point(304, 151)
        Me.cmdPlist.Name = "cmdPlist"
        Me.cmdPlist.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist.TabIndex = 23
        Me.cmdPlist.Text = "..."
        Me.cmdPlist.UseVisualStyleBackColor = False
        '
        'lblGrupo
        '
        Me.lblGrupo.BackColor = System.Drawing.SystemColors.Control
        Me.lblGrupo.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrupo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGrupo.Location = New System.Drawing.Point(232, 152)
        Me.lblGrupo.Name = "lblGrupo"
        Me.lblGrupo.Size = New System.Drawing.Size(69, 19)
        Me.lblGrupo.TabIndex = 24
        '
        'chkIndGrpPrincipal
        '
        Me.chkIndGrpPrincipal.BackColor = System.Drawing.SystemColors.Control
        Me.chkIndGrpPrincipal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIndGrpPrincipal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIndGrpPrincipal.Location = New System.Drawing.Point(24, 152)
        Me.chkIndGrpPrincipal.Name = "chkIndGrpPrincipal"
        Me.chkIndGrpPrincipal.Size = New System.Drawing.Size(185, 17)
        Me.chkIndGrpPrincipal.TabIndex = 22
        Me.chkIndGrpPrincipal.Text = "Grupo Horário Principal"
        Me.chkIndGrpPrincipal.UseVisualStyleBackColor = False
        '
        'txCodGrupo
        '
        Me.txCodGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodGrupo.Location = New System.Drawing.Point(108, 20)
        Me.txCodGrupo.MaxLength = 8
        Me.txCodGrupo.Name = "txCodGrupo"
        Me.txCodGrupo.Size = New System.Drawing.Size(85, 20)
        Me.txCodGrupo.TabIndex = 0
        '
        'txDenom
        '
        Me.txDenom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenom.Location = New System.Drawing.Point(108, 44)
        Me.txDenom.MaxLength = 30
        Me.txDenom.Name = "txDenom"
        Me.txDenom.Size = New System.Drawing.Size(389, 20)
        Me.txDenom.TabIndex = 1
        '
        'txDiasValeTransp
        '
        Me.txDiasValeTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDiasValeTransp.Location = New System.Drawing.Point(416, 80)
        Me.txDiasValeTransp.MaxLength = 3
        Me.txDiasValeTransp.Multiline = True
        Me.txDiasValeTransp.Name = "txDiasValeTransp"
        Me.txDiasValeTransp.Size = New System.Drawing.Size(81, 19)
        Me.txDiasValeTransp.TabIndex = 5
        Me.txDiasValeTransp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txCHDia
        '
        Me.txCHDia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCHDia.Location = New System.Drawing.Point(132, 128)
        Me.txCHDia.MaxLength = 8
        Me.txCHDia.Multiline = True
        Me.txCHDia.Name = "txCHDia"
        Me.txCHDia.Size = New System.Drawing.Size(81, 19)
        Me.txCHDia.TabIndex = 4
        Me.txCHDia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txCHSemana
        '
        Me.txCHSemana.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCHSemana.Location = New System.Drawing.Point(132, 104)
        Me.txCHSemana.MaxLength = 8
        Me.txCHSemana.Multiline = True
        Me.txCHSemana.Name = "txCHSemana"
        Me.txCHSemana.Size = New System.Drawing.Size(81, 19)
        Me.txCHSemana.TabIndex = 3
        Me.txCHSemana.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txCHMes
        '
        Me.txCHMes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCHMes.Location = New System.Drawing.Point(132, 80)
        Me.txCHMes.MaxLength = 8
        Me.txCHMes.Multiline = True
        Me.txCHMes.Name = "txCHMes"
        Me.txCHMes.Size = New System.Drawing.Size(81, 19)
        Me.txCHMes.TabIndex = 2
        Me.txCHMes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txDiasValeRefeicao
        '
        Me.txDiasValeRefeicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDiasValeRefeicao.Location = New System.Drawing.Point(416, 104)
        Me.txDiasValeRefeicao.MaxLength = 3
        Me.txDiasValeRefeicao.Multiline = True
        Me.txDiasValeRefeicao.Name = "txDiasValeRefeicao"
        Me.txDiasValeRefeicao.Size = New System.Drawing.Size(81, 19)
        Me.txDiasValeRefeicao.TabIndex = 6
        Me.txDiasValeRefeicao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(528, 16)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 24
        '
        'Label9
        '
        Me.Label9.Appearance = VBLibrary.VB6AppearanceConstants.vb2D
        Me.Label9.BackColor = System.Drawing.SystemColors.Window
        Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(12, 180)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(563, 55)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = resources.GetString("Label9.Text")
        '
        'lblNomeGrupo
        '
        Me.lblNomeGrupo.Appearance = VBLibrary.VB6AppearanceConstants.vb2D
        Me.lblNomeGrupo.BackColor = System.Drawing.SystemColors.Window
        Me.lblNomeGrupo.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblNomeGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeGrupo.ForeColor = System.Drawing.Color.Blue
        Me.lblNomeGrupo.Location = New System.Drawing.Point(332, 155)
        Me.lblNomeGrupo.Name = "lblNomeGrupo"
        Me.lblNomeGrupo.Size = New System.Drawing.Size(241, 13)
        Me.lblNomeGrupo.TabIndex = 26
        Me.lblNomeGrupo.Text = "Nome da folha"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(229, 135)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(86, 13)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "Grupo Vinculado"
        '
        'Label6
        '
        Me.Label6.Appearance = VBLibrary.VB6AppearanceConstants.vb2D
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Window
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(18, 23)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 13)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Código do Grupo"
        '
        'Label5
        '
        Me.Label5.Appearance = VBLibrary.VB6AppearanceConstants.vb2D
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Window
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(50, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 13)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Descrição"
        '
        'Label4
        '
        Me.Label4.Appearance = VBLibrary.VB6AppearanceConstants.vb2D
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Window
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(307, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(106, 13)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Dias Vale Transporte"
        '
        'Label3
        '
        Me.Label3.Appearance = VBLibrary.VB6AppearanceConstants.vb2D
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Window
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(27, 131)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Carga Horária Diária"
        '
        'Label2
        '
        Me.Label2.Appearance = VBLibrary.VB6AppearanceConstants.vb2D
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Window
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(13, 107)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Carga Horária Semanal"
        '
        'Label1
        '
        Me.Label1.Appearance = VBLibrary.VB6AppearanceConstants.vb2D
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Window
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(20, 83)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Carga Horária Mensal"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(300, 107)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(113, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Dias de Vale Refeição"
        '
        'grGrade
        '
        Me.grGrade.AllowBigSelection = False
        Me.grGrade.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grGrade.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grGrade.BackColorBkg = System.Drawing.Color.Empty
        Me.grGrade.BackColorFixed = System.Drawing.Color.Empty
        Me.grGrade.BackColorSel = System.Drawing.Color.Empty
        Me.grGrade.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grGrade.FixedCols = 0
        Me.grGrade.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grGrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grGrade.ForeColorFixed = System.Drawing.Color.Empty
        Me.grGrade.ForeColorSel = System.Drawing.Color.Red
        Me.grGrade.FormatString = Nothing
        Me.grGrade.GridColor = System.Drawing.Color.Empty
        Me.grGrade.GridColorFixed = System.Drawing.Color.Empty
        Me.grGrade.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grGrade.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grGrade.GridLineWidth = CType(0, Short)
        Me.grGrade.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grGrade.Location = New System.Drawing.Point(4, 104)
        Me.grGrade.Name = "grGrade"
        Me.grGrade.Redraw = False
        Me.grGrade.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollVertical
        Me.grGrade.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grGrade.Size = New System.Drawing.Size(818, 277)
        Me.grGrade.TabIndex = 11
        '
        'Picture1
        '
        Me.Picture1.AutoSize = True
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.Picture1.Controls.Add(Me.lblTitulo)
        Me.Picture1.Controls.Add(Me.Label10)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(829, 49)
        Me.Picture1.TabIndex = 7
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitulo.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitulo.Location = New System.Drawing.Point(8, 8)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(188, 13)
        Me.lblTitulo.TabIndex = 8
        Me.lblTitulo.Text = "Cadastro de Grupos de Horários"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(20, 28)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(375, 13)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Grupos de horários, turnos ou qualquer forma de reunião de jornadas similares."
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(829, 39)
        Me.CRTBAR1.TabIndex = 10
        '
        'grGradeAux
        '
        Me.grGradeAux.AllowBigSelection = False
        Me.grGradeAux.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grGradeAux.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grGradeAux.BackColorBkg = System.Drawing.Color.Empty
        Me.grGradeAux.BackColorFixed = System.Drawing.Color.Empty
        Me.grGradeAux.BackColorSel = System.Drawing.Color.Empty
        Me.grGradeAux.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grGradeAux.FixedCols = 0
        Me.grGradeAux.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grGradeAux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grGradeAux.ForeColorFixed = System.Drawing.Color.Empty
        Me.grGradeAux.ForeColorSel = System.Drawing.Color.Red
        Me.grGradeAux.FormatString = Nothing
        Me.grGradeAux.GridColor = System.Drawing.Color.Empty
        Me.grGradeAux.GridColorFixed = System.Drawing.Color.Empty
        Me.grGradeAux.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grGradeAux.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grGradeAux.GridLineWidth = CType(0, Short)
        Me.grGradeAux.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grGradeAux.Location = New System.Drawing.Point(4, 104)
        Me.grGradeAux.Name = "grGradeAux"
        Me.grGradeAux.Redraw = False
        Me.grGradeAux.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollVertical
        Me.grGradeAux.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grGradeAux.Size = New System.Drawing.Size(818, 277)
        Me.grGradeAux.TabIndex = 28
        '
        'chkHabilitFiltro
        '
        Me.chkHabilitFiltro.BackColor = System.Drawing.SystemColors.Control
        Me.chkHabilitFiltro.Checked = True
        Me.chkHabilitFiltro.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHabilitFiltro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHabilitFiltro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHabilitFiltro.Location = New System.Drawing.Point(352, 87)
        Me.chkHabilitFiltro.Name = "chkHabilitFiltro"
        Me.chkHabilitFiltro.Size = New System.Drawing.Size(175, 17)
        Me.chkHabilitFiltro.TabIndex = 30
        Me.chkHabilitFiltro.Text = "Somente Horários Habilitados"
        Me.chkHabilitFiltro.UseVisualStyleBackColor = False
        '
        'f76HorarioGrupo
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(829, 418)
        Me.Controls.Add(Me.chkHabilitFiltro)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.chkOrdemPrinc)
        Me.Controls.Add(Me.cmdCalendario)
        Me.Controls.Add(Me.cmdVales)
        Me.Controls.Add(Me.frEdicao)
        Me.Controls.Add(Me.grGrade)
        Me.Controls.Add(Me.grGradeAux)
        Me.HelpContextID = 40103000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76HorarioGrupo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastros"
        Me.frEdicao.ResumeLayout(False)
        Me.frEdicao.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grGrade, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grGradeAux, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents chkOrdemPrinc As VBLibrary.VB6CheckBox
    Public WithEvents cmdCalendario As VBLibrary.VB6CommandButton
    Public WithEvents cmdVales As VBLibrary.VB6CommandButton
    Public WithEvents frEdicao As VBLibrary.VB6Frame
    Public WithEvents cmdPlist As VBLibrary.VB6CommandButton
    Public WithEvents chkIndGrpPrincipal As VBLibrary.VB6CheckBox
    Public WithEvents txCodGrupo As VBLibrary.VB6TextBox
    Public WithEvents txDenom As VBLibrary.VB6TextBox
    Public WithEvents txDiasValeTransp As VBLibrary.VB6TextBox
    Public WithEvents txCHDia As VBLibrary.VB6TextBox
    Public WithEvents txCHSemana As VBLibrary.VB6TextBox
    Public WithEvents txCHMes As VBLibrary.VB6TextBox
    Public WithEvents txDiasValeRefeicao As VBLibrary.VB6TextBox
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents Label9 As VBLibrary.VB6Label
    Public WithEvents lblNomeGrupo As VBLibrary.VB6Label
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents lblGrupo As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents grGrade As VBLibrary.VB6MSFlexGrid
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label10 As VBLibrary.VB6Label
    Public WithEvents lblTitulo As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents grGradeAux As VBLibrary.VB6MSFlexGrid
    Public WithEvents chkHabilitFiltro As VBLibrary.VB6CheckBox
    Public WithEvents chkDesabilitado As VBLibrary.VB6CheckBox
End Class
