<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77CadHorario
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
        Me.cmdHorarios = New VBLibrary.VB6CommandButton
        Me.Frame2 = New VBLibrary.VB6Frame
        Me.cbFiltroCiclos = New VBLibrary.VB6ComboBox
        Me.SSTab1 = New VBLibrary.VB6SSTab
        Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage
        Me.grGrid = New VBLibrary.VB6MSFlexGrid
        Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me.chkHorCargaReduzida = New System.Windows.Forms.CheckBox
        Me.chkMudaFlexFixo = New VBLibrary.VB6CheckBox
        Me.chkDescontaIntervaloTunico = New VBLibrary.VB6CheckBox
        Me.Label6 = New VBLibrary.VB6Label
        Me.Label11 = New VBLibrary.VB6Label
        Me.Label12 = New VBLibrary.VB6Label
        Me.Label16 = New VBLibrary.VB6Label
        Me.lblCodCJEF = New VBLibrary.VB6Label
        Me.Label14 = New VBLibrary.VB6Label
        Me.Label17 = New VBLibrary.VB6Label
        Me.Label2 = New VBLibrary.VB6Label
        Me.PL1 = New CRPLst80.PL
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.cmdCodHorario = New VBLibrary.VB6CommandButton
        Me.txCodHorario = New VBLibrary.VB6TextBox
        Me.lblGrupo = New VBLibrary.VB6Label
        Me.Label1 = New VBLibrary.VB6Label
        Me.Label7 = New VBLibrary.VB6Label
        Me.lblHNormal = New VBLibrary.VB6Label
        Me.chkTurnoUnico = New VBLibrary.VB6CheckBox
        Me.txDRSemanal = New VBLibrary.VB6TextBox
        Me.cbTipoCiclo = New VBLibrary.VB6ComboBox
        Me.chkCompensatoria = New VBLibrary.VB6CheckBox
        Me.cmdGeraCJEF = New VBLibrary.VB6CommandButton
        Me.chkIntervPreAssinalado = New VBLibrary.VB6CheckBox
        Me.txCHDia = New VBLibrary.VB6TextBox
        Me.cmdJornadas = New VBLibrary.VB6CommandButton
        Me.cbDiaSemana = New VBLibrary.VB6ComboBox
        Me.txInterJornada = New VBLibrary.VB6TextBox
        Me.cmdCiclos = New VBLibrary.VB6CommandButton
        Me.txValorDSR = New VBLibrary.VB6TextBox
        Me.chkIntervaloAdicional = New VBLibrary.VB6CheckBox
        Me.picTitulo = New VBLibrary.VB6PictureBox
        Me.lblTitulo = New VBLibrary.VB6Label
        Me.lblSubtitulo = New VBLibrary.VB6Label
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.Frame2.SuspendLayout()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.SSTab1_TabPage0.SuspendLayout()
        CType(Me.grGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1_TabPage1.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picTitulo.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdHorarios
        '
        Me.cmdHorarios.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHorarios.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHorarios.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHorarios.Location = New System.Drawing.Point(275, 104)
        Me.cmdHorarios.Name = "cmdHorarios"
        Me.cmdHorarios.Size = New System.Drawing.Size(169, 25)
        Me.cmdHorarios.TabIndex = 36
        Me.cmdHorarios.Text = "Verifica cadastro dos horários"
        Me.cmdHorarios.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.cbFiltroCiclos)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(4, 88)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(141, 57)
        Me.Frame2.TabIndex = 32
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Tipos de Ciclos"
        '
        'cbFiltroCiclos
        '
        Me.cbFiltroCiclos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFiltroCiclos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFiltroCiclos.Location = New System.Drawing.Point(13, 24)
        Me.cbFiltroCiclos.Name = "cbFiltroCiclos"
        Me.cbFiltroCiclos.Size = New System.Drawing.Size(113, 21)
        Me.cbFiltroCiclos.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropDownList
        Me.cbFiltroCiclos.TabIndex = 33
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
        Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab1.Location = New System.Drawing.Point(4, 160)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(446, 345)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.Tab = 0
        Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab1.TabIndex = 17
        Me.SSTab1.TabMaxWidth = 0
        '
        'SSTab1_TabPage0
        '
        Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage0.Controls.Add(Me.grGrid)
        Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
        Me.SSTab1_TabPage0.Size = New System.Drawing.Size(438, 317)
        Me.SSTab1_TabPage0.TabIndex = 0
        Me.SSTab1_TabPage0.Text = "Cadastro"
        '
        'grGrid
        '
        Me.grGrid.AllowBigSelection = False
        Me.grGrid.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grGrid.BackColorBkg = System.Drawing.Color.Empty
        Me.grGrid.BackColorFixed = System.Drawing.Color.Empty
        Me.grGrid.BackColorSel = System.Drawing.Color.Empty
        Me.grGrid.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grGrid.Cols = 4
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
        Me.grGrid.GridLineWidth = 0
        Me.grGrid.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grGrid.Location = New System.Drawing.Point(4, 8)
        Me.grGrid.Name = "grGrid"
        Me.grGrid.Redraw = False
        Me.grGrid.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
        Me.grGrid.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grGrid.Size = New System.Drawing.Size(429, 301)
        Me.grGrid.TabIndex = 18
        '
        'SSTab1_TabPage1
        '
        Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage1.Controls.Add(Me.chkHorCargaReduzida)
        Me.SSTab1_TabPage1.Controls.Add(Me.chkMudaFlexFixo)
        Me.SSTab1_TabPage1.Controls.Add(Me.chkDescontaIntervaloTunico)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label6)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label11)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label12)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label16)
        Me.SSTab1_TabPage1.Controls.Add(Me.lblCodCJEF)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label14)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label17)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label2)
        Me.SSTab1_TabPage1.Controls.Add(Me.PL1)
        Me.SSTab1_TabPage1.Controls.Add(Me.Frame1)
        Me.SSTab1_TabPage1.Controls.Add(Me.chkTurnoUnico)
        Me.SSTab1_TabPage1.Controls.Add(Me.txDRSemanal)
        Me.SSTab1_TabPage1.Controls.Add(Me.cbTipoCiclo)
        Me.SSTab1_TabPage1.Controls.Add(Me.chkCompensatoria)
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdGeraCJEF)
        Me.SSTab1_TabPage1.Controls.Add(Me.chkIntervPreAssinalado)
        Me.SSTab1_TabPage1.Controls.Add(Me.txCHDia)
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdJornadas)
        Me.SSTab1_TabPage1.Controls.Add(Me.cbDiaSemana)
        Me.SSTab1_TabPage1.Controls.Add(Me.txInterJornada)
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdCiclos)
        Me.SSTab1_TabPage1.Controls.Add(Me.txValorDSR)
        Me.SSTab1_TabPage1.Controls.Add(Me.chkIntervaloAdicional)
        Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
        Me.SSTab1_TabPage1.Size = New System.Drawing.Size(438, 317)
        Me.SSTab1_TabPage1.TabIndex = 1
        Me.SSTab1_TabPage1.Text = "..."
        '
        'chkHorCargaReduzida
        '
        Me.chkHorCargaReduzida.AutoSize = True
        Me.chkHorCargaReduzida.Location = New System.Drawing.Point(240, 223)
        Me.chkHorCargaReduzida.Name = "chkHorCargaReduzida"
        Me.chkHorCargaReduzida.Size = New System.Drawing.Size(162, 17)
        Me.chkHorCargaReduzida.TabIndex = 40
        Me.chkHorCargaReduzida.Text = "Horário com Carga Reduzida"
        Me.ToolTip1.SetToolTip(Me.chkHorCargaReduzida, "Não gera a ocorrência 21")
        Me.chkHorCargaReduzida.UseVisualStyleBackColor = True
        '
        'chkMudaFlexFixo
        '
        Me.chkMudaFlexFixo.BackColor = System.Drawing.SystemColors.Control
        Me.chkMudaFlexFixo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMudaFlexFixo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMudaFlexFixo.Location = New System.Drawing.Point(285, 246)
        Me.chkMudaFlexFixo.Name = "chkMudaFlexFixo"
        Me.chkMudaFlexFixo.Size = New System.Drawing.Size(152, 19)
        Me.chkMudaFlexFixo.TabIndex = 39
        Me.chkMudaFlexFixo.Text = "Altera de flexível para fixo"
        Me.chkMudaFlexFixo.UseVisualStyleBackColor = False
        Me.chkMudaFlexFixo.Visible = False
        '
        'chkDescontaIntervaloTunico
        '
        Me.chkDescontaIntervaloTunico.BackColor = System.Drawing.SystemColors.Control
        Me.chkDescontaIntervaloTunico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDescontaIntervaloTunico.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDescontaIntervaloTunico.Location = New System.Drawing.Point(240, 202)
        Me.chkDescontaIntervaloTunico.Name = "chkDescontaIntervaloTunico"
        Me.chkDescontaIntervaloTunico.Size = New System.Drawing.Size(185, 17)
        Me.chkDescontaIntervaloTunico.TabIndex = 38
        Me.chkDescontaIntervaloTunico.Text = "Desconta Intervalo Turno Único"
        Me.ToolTip1.SetToolTip(Me.chkDescontaIntervaloTunico, "Caso a jornada trabalhada (Dia ùtil) ultrapasse o informado, desconta o intervalo " & _
                "cadastrado.")
        Me.chkDescontaIntervaloTunico.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(35, 147)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 13)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Carga Horária diária"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(43, 122)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(92, 13)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "Repouso semanal"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(66, 222)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(69, 13)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "Tipo de Ciclo"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(11, 283)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(68, 13)
        Me.Label16.TabIndex = 26
        Me.Label16.Text = "Código CJEF"
        '
        'lblCodCJEF
        '
        Me.lblCodCJEF.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodCJEF.BorderStyle = VBLibrary.VB6BorderStyleConstants.VB6BS_FixedSingle
        Me.lblCodCJEF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodCJEF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodCJEF.Location = New System.Drawing.Point(84, 280)
        Me.lblCodCJEF.Name = "lblCodCJEF"
        Me.lblCodCJEF.Size = New System.Drawing.Size(45, 19)
        Me.lblCodCJEF.TabIndex = 27
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(28, 251)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(107, 13)
        Me.Label14.TabIndex = 28
        Me.Label14.Text = "Dia de início do ciclo"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(17, 171)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(118, 13)
        Me.Label17.TabIndex = 29
        Me.Label17.Text = "Intervalo entre jornadas"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(16, 197)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 13)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Valor DSR Proporcional"
        '
        'PL1
        '
        Me.PL1.AutoRedraw = True
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(408, 100)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 35
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cmdCodHorario)
        Me.Frame1.Controls.Add(Me.txCodHorario)
        Me.Frame1.Controls.Add(Me.lblGrupo)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Controls.Add(Me.lblHNormal)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 24)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(421, 77)
        Me.Frame1.TabIndex = 19
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Horário padrão associado"
        '
        'cmdCodHorario
        '
        Me.cmdCodHorario.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCodHorario.Enabled = False
        Me.cmdCodHorario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCodHorario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCodHorario.Location = New System.Drawing.Point(120, 19)
        Me.cmdCodHorario.Name = "cmdCodHorario"
        Me.cmdCodHorario.Size = New System.Drawing.Size(24, 22)
        Me.cmdCodHorario.TabIndex = 0
        Me.cmdCodHorario.Text = "..."
        Me.cmdCodHorario.UseVisualStyleBackColor = False
        '
        'txCodHorario
        '
        Me.txCodHorario.Enabled = False
        Me.txCodHorario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodHorario.Location = New System.Drawing.Point(48, 20)
        Me.txCodHorario.MaxLength = 8
        Me.txCodHorario.Name = "txCodHorario"
        Me.txCodHorario.Size = New System.Drawing.Size(68, 20)
        Me.txCodHorario.TabIndex = 20
        Me.txCodHorario.TabStop = False
        '
        'lblGrupo
        '
        Me.lblGrupo.BackColor = System.Drawing.SystemColors.Control
        Me.lblGrupo.BorderStyle = VBLibrary.VB6BorderStyleConstants.VB6BS_FixedSingle
        Me.lblGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrupo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblGrupo.Location = New System.Drawing.Point(48, 48)
        Me.lblGrupo.Name = "lblGrupo"
        Me.lblGrupo.Size = New System.Drawing.Size(357, 19)
        Me.lblGrupo.TabIndex = 31
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 13)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Grupo"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BS_Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(3, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 13)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "Horario"
        '
        'lblHNormal
        '
        Me.lblHNormal.AutoSize = True
        Me.lblHNormal.BackColor = System.Drawing.SystemColors.Control
        Me.lblHNormal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHNormal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblHNormal.Location = New System.Drawing.Point(148, 24)
        Me.lblHNormal.Name = "lblHNormal"
        Me.lblHNormal.Size = New System.Drawing.Size(75, 13)
        Me.lblHNormal.TabIndex = 21
        Me.lblHNormal.Text = "Horario normal"
        '
        'chkTurnoUnico
        '
        Me.chkTurnoUnico.BackColor = System.Drawing.SystemColors.Control
        Me.chkTurnoUnico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTurnoUnico.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTurnoUnico.Location = New System.Drawing.Point(240, 121)
        Me.chkTurnoUnico.Name = "chkTurnoUnico"
        Me.chkTurnoUnico.Size = New System.Drawing.Size(104, 16)
        Me.chkTurnoUnico.TabIndex = 1
        Me.chkTurnoUnico.Text = "Turno Único"
        Me.chkTurnoUnico.UseVisualStyleBackColor = False
        '
        'txDRSemanal
        '
        Me.txDRSemanal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDRSemanal.Location = New System.Drawing.Point(144, 120)
        Me.txDRSemanal.MaxLength = 5
        Me.txDRSemanal.Multiline = True
        Me.txDRSemanal.Name = "txDRSemanal"
        Me.txDRSemanal.Size = New System.Drawing.Size(49, 19)
        Me.txDRSemanal.TabIndex = 4
        Me.txDRSemanal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbTipoCiclo
        '
        Me.cbTipoCiclo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTipoCiclo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTipoCiclo.Location = New System.Drawing.Point(144, 219)
        Me.cbTipoCiclo.Name = "cbTipoCiclo"
        Me.cbTipoCiclo.Size = New System.Drawing.Size(73, 21)
        Me.cbTipoCiclo.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropDownList
        Me.cbTipoCiclo.TabIndex = 7
        '
        'chkCompensatoria
        '
        Me.chkCompensatoria.BackColor = System.Drawing.SystemColors.Control
        Me.chkCompensatoria.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCompensatoria.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCompensatoria.Location = New System.Drawing.Point(240, 141)
        Me.chkCompensatoria.Name = "chkCompensatoria"
        Me.chkCompensatoria.Size = New System.Drawing.Size(154, 16)
        Me.chkCompensatoria.TabIndex = 2
        Me.chkCompensatoria.Text = "Jornada Compensatória"
        Me.chkCompensatoria.UseVisualStyleBackColor = False
        '
        'cmdGeraCJEF
        '
        Me.cmdGeraCJEF.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGeraCJEF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGeraCJEF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGeraCJEF.Location = New System.Drawing.Point(144, 283)
        Me.cmdGeraCJEF.Name = "cmdGeraCJEF"
        Me.cmdGeraCJEF.Size = New System.Drawing.Size(56, 21)
        Me.cmdGeraCJEF.TabIndex = 10
        Me.cmdGeraCJEF.Text = "&Gera"
        Me.cmdGeraCJEF.UseVisualStyleBackColor = False
        '
        'chkIntervPreAssinalado
        '
        Me.chkIntervPreAssinalado.BackColor = System.Drawing.SystemColors.Control
        Me.chkIntervPreAssinalado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIntervPreAssinalado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIntervPreAssinalado.Location = New System.Drawing.Point(240, 161)
        Me.chkIntervPreAssinalado.Name = "chkIntervPreAssinalado"
        Me.chkIntervPreAssinalado.Size = New System.Drawing.Size(156, 16)
        Me.chkIntervPreAssinalado.TabIndex = 3
        Me.chkIntervPreAssinalado.Text = "Intervalo pré-assinalado"
        Me.chkIntervPreAssinalado.UseVisualStyleBackColor = False
        '
        'txCHDia
        '
        Me.txCHDia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCHDia.Location = New System.Drawing.Point(144, 144)
        Me.txCHDia.MaxLength = 5
        Me.txCHDia.Multiline = True
        Me.txCHDia.Name = "txCHDia"
        Me.txCHDia.Size = New System.Drawing.Size(49, 19)
        Me.txCHDia.TabIndex = 5
        Me.txCHDia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdJornadas
        '
        Me.cmdJornadas.BackColor = System.Drawing.SystemColors.Control
        Me.cmdJornadas.Enabled = False
        Me.cmdJornadas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdJornadas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdJornadas.Location = New System.Drawing.Point(216, 283)
        Me.cmdJornadas.Name = "cmdJornadas"
        Me.cmdJornadas.Size = New System.Drawing.Size(100, 22)
        Me.cmdJornadas.TabIndex = 11
        Me.cmdJornadas.Text = "Jornadas"
        Me.cmdJornadas.UseVisualStyleBackColor = False
        '
        'cbDiaSemana
        '
        Me.cbDiaSemana.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDiaSemana.Location = New System.Drawing.Point(144, 248)
        Me.cbDiaSemana.Name = "cbDiaSemana"
        Me.cbDiaSemana.Size = New System.Drawing.Size(137, 21)
        Me.cbDiaSemana.TabIndex = 8
        Me.cbDiaSemana.Text = "Combo1"
        '
        'txInterJornada
        '
        Me.txInterJornada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txInterJornada.Location = New System.Drawing.Point(144, 168)
        Me.txInterJornada.Multiline = True
        Me.txInterJornada.Name = "txInterJornada"
        Me.txInterJornada.Size = New System.Drawing.Size(49, 19)
        Me.txInterJornada.TabIndex = 6
        Me.txInterJornada.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdCiclos
        '
        Me.cmdCiclos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCiclos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCiclos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCiclos.Location = New System.Drawing.Point(325, 283)
        Me.cmdCiclos.Name = "cmdCiclos"
        Me.cmdCiclos.Size = New System.Drawing.Size(102, 22)
        Me.cmdCiclos.TabIndex = 12
        Me.cmdCiclos.Text = "Inicializa Ciclos"
        Me.cmdCiclos.UseVisualStyleBackColor = False
        '
        'txValorDSR
        '
        Me.txValorDSR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txValorDSR.Location = New System.Drawing.Point(144, 194)
        Me.txValorDSR.MaxLength = 7
        Me.txValorDSR.Multiline = True
        Me.txValorDSR.Name = "txValorDSR"
        Me.txValorDSR.Size = New System.Drawing.Size(57, 19)
        Me.txValorDSR.TabIndex = 9
        Me.txValorDSR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkIntervaloAdicional
        '
        Me.chkIntervaloAdicional.BackColor = System.Drawing.SystemColors.Control
        Me.chkIntervaloAdicional.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIntervaloAdicional.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIntervaloAdicional.Location = New System.Drawing.Point(240, 181)
        Me.chkIntervaloAdicional.Name = "chkIntervaloAdicional"
        Me.chkIntervaloAdicional.Size = New System.Drawing.Size(158, 17)
        Me.chkIntervaloAdicional.TabIndex = 35
        Me.chkIntervaloAdicional.Text = "Usa Intervalos Adicionais"
        Me.chkIntervaloAdicional.UseVisualStyleBackColor = False
        '
        'picTitulo
        '
        Me.picTitulo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.picTitulo.BorderStyle = VBLibrary.VB6BorderStyleConstants.VB6BS_FixedSingle
        Me.picTitulo.Controls.Add(Me.lblTitulo)
        Me.picTitulo.Controls.Add(Me.lblSubtitulo)
        Me.picTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.picTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picTitulo.Location = New System.Drawing.Point(0, 0)
        Me.picTitulo.Name = "picTitulo"
        Me.picTitulo.Size = New System.Drawing.Size(452, 49)
        Me.picTitulo.TabIndex = 14
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitulo.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BS_Transparent
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitulo.Location = New System.Drawing.Point(12, 8)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(126, 13)
        Me.lblTitulo.TabIndex = 15
        Me.lblTitulo.Text = "Cadastro de Horários"
        '
        'lblSubtitulo
        '
        Me.lblSubtitulo.AutoSize = True
        Me.lblSubtitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblSubtitulo.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BS_Transparent
        Me.lblSubtitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubtitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSubtitulo.Location = New System.Drawing.Point(28, 28)
        Me.lblSubtitulo.Name = "lblSubtitulo"
        Me.lblSubtitulo.Size = New System.Drawing.Size(158, 13)
        Me.lblSubtitulo.TabIndex = 16
        Me.lblSubtitulo.Text = "Cadastro estendido de Horários."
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
        Me.CRTBAR1.TabIndex = 13
        '
        'f77CadHorario
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(452, 514)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.picTitulo)
        Me.Controls.Add(Me.cmdHorarios)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.SSTab1)
        Me.HelpContextID = 200104000
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77CadHorario"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastros"
        Me.Frame2.ResumeLayout(False)
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me.SSTab1_TabPage0.ResumeLayout(False)
        CType(Me.grGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1_TabPage1.ResumeLayout(False)
        Me.SSTab1_TabPage1.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picTitulo.ResumeLayout(False)
        Me.picTitulo.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents cmdHorarios As VBLibrary.VB6CommandButton
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents cbFiltroCiclos As VBLibrary.VB6ComboBox
    Public WithEvents SSTab1 As VBLibrary.VB6SSTab
    Public WithEvents SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents grGrid As VBLibrary.VB6MSFlexGrid
    Public WithEvents SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents Label12 As VBLibrary.VB6Label
    Public WithEvents Label16 As VBLibrary.VB6Label
    Public WithEvents lblCodCJEF As VBLibrary.VB6Label
    Public WithEvents Label14 As VBLibrary.VB6Label
    Public WithEvents Label17 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents cmdCodHorario As VBLibrary.VB6CommandButton
    Public WithEvents txCodHorario As VBLibrary.VB6TextBox
    Public WithEvents lblGrupo As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents lblHNormal As VBLibrary.VB6Label
    Public WithEvents chkTurnoUnico As VBLibrary.VB6CheckBox
    Public WithEvents txDRSemanal As VBLibrary.VB6TextBox
    Public WithEvents cbTipoCiclo As VBLibrary.VB6ComboBox
    Public WithEvents chkCompensatoria As VBLibrary.VB6CheckBox
    Public WithEvents cmdGeraCJEF As VBLibrary.VB6CommandButton
    Public WithEvents chkIntervPreAssinalado As VBLibrary.VB6CheckBox
    Public WithEvents txCHDia As VBLibrary.VB6TextBox
    Public WithEvents cmdJornadas As VBLibrary.VB6CommandButton
    Public WithEvents cbDiaSemana As VBLibrary.VB6ComboBox
    Public WithEvents txInterJornada As VBLibrary.VB6TextBox
    Public WithEvents cmdCiclos As VBLibrary.VB6CommandButton
    Public WithEvents txValorDSR As VBLibrary.VB6TextBox
    Public WithEvents chkIntervaloAdicional As VBLibrary.VB6CheckBox
    Public WithEvents picTitulo As VBLibrary.VB6PictureBox
    Public WithEvents lblSubtitulo As VBLibrary.VB6Label
    Public WithEvents lblTitulo As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents chkDescontaIntervaloTunico As VBLibrary.VB6CheckBox
    Public WithEvents chkMudaFlexFixo As VBLibrary.VB6CheckBox
    Friend WithEvents chkHorCargaReduzida As System.Windows.Forms.CheckBox
End Class
