<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76HorarioCadastro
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
    Public cmdPlist As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public opTipoJornada As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optJornada As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76HorarioCadastro))
        Me.chkGrpVinc = New VBLibrary.VB6CheckBox()
        Me.chkHabilitFiltro = New VBLibrary.VB6CheckBox()
        Me.cmdPlist_001 = New VBLibrary.VB6CommandButton()
        Me.cmdJornadas = New VBLibrary.VB6CommandButton()
        Me.frEdicao = New VBLibrary.VB6Frame()
        Me.frESocial = New VBLibrary.VB6Frame()
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.chkHorNoturno = New VBLibrary.VB6CheckBox()
        Me.chkperHorFlexivel = New VBLibrary.VB6CheckBox()
        Me.chkDiaVariavel = New VBLibrary.VB6CheckBox()
        Me.frTipoJornada = New VBLibrary.VB6Frame()
        Me.opTipoJornada_007 = New VBLibrary.VB6OptionButton()
        Me.opTipoJornada_006 = New VBLibrary.VB6OptionButton()
        Me.opTipoJornada_005 = New VBLibrary.VB6OptionButton()
        Me.opTipoJornada_004 = New VBLibrary.VB6OptionButton()
        Me.opTipoJornada_002 = New VBLibrary.VB6OptionButton()
        Me.opTipoJornada_003 = New VBLibrary.VB6OptionButton()
        Me.opTipoJornada_001 = New VBLibrary.VB6OptionButton()
        Me.opTipoJornada_000 = New VBLibrary.VB6OptionButton()
        Me.txObs = New VBLibrary.VB6TextBox()
        Me.chkDesabilitado = New VBLibrary.VB6CheckBox()
        Me.txRegRevezamento = New VBLibrary.VB6TextBox()
        Me.cmdPlist_002 = New VBLibrary.VB6CommandButton()
        Me.txCodHorar = New VBLibrary.VB6TextBox()
        Me.txDenom = New VBLibrary.VB6TextBox()
        Me.Frame8 = New VBLibrary.VB6Frame()
        Me.optJornada_003 = New VBLibrary.VB6OptionButton()
        Me.optJornada_002 = New VBLibrary.VB6OptionButton()
        Me.optJornada_001 = New VBLibrary.VB6OptionButton()
        Me.optJornada_000 = New VBLibrary.VB6OptionButton()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.lblGrupo = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.PL1 = New CRPLst80.PL()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label9 = New VBLibrary.VB6Label()
        Me.Label10 = New VBLibrary.VB6Label()
        Me.cmdVincRubr = New VBLibrary.VB6CommandButton()
        Me.grCot = New VBLibrary.VB6MSFlexGrid()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.grCotAux = New VBLibrary.VB6MSFlexGrid()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.lblGrp = New VBLibrary.VB6Label()
        Me.frEdicao.SuspendLayout()
        Me.frESocial.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.frTipoJornada.SuspendLayout()
        Me.Frame8.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grCotAux, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkGrpVinc
        '
        Me.chkGrpVinc.BackColor = System.Drawing.SystemColors.Control
        Me.chkGrpVinc.Enabled = False
        Me.chkGrpVinc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGrpVinc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGrpVinc.Location = New System.Drawing.Point(219, 91)
        Me.chkGrpVinc.Name = "chkGrpVinc"
        Me.chkGrpVinc.Size = New System.Drawing.Size(304, 16)
        Me.chkGrpVinc.TabIndex = 27
        Me.chkGrpVinc.Text = "Horários de Grupos Vinculados ao Grupo Selecionado"
        Me.chkGrpVinc.UseVisualStyleBackColor = False
        '
        'chkHabilitFiltro
        '
        Me.chkHabilitFiltro.BackColor = System.Drawing.SystemColors.Control
        Me.chkHabilitFiltro.Checked = True
        Me.chkHabilitFiltro.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHabilitFiltro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHabilitFiltro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHabilitFiltro.Location = New System.Drawing.Point(528, 91)
        Me.chkHabilitFiltro.Name = "chkHabilitFiltro"
        Me.chkHabilitFiltro.Size = New System.Drawing.Size(175, 17)
        Me.chkHabilitFiltro.TabIndex = 26
        Me.chkHabilitFiltro.Text = "Somente Horários Habilitados"
        Me.chkHabilitFiltro.UseVisualStyleBackColor = False
        '
        'cmdPlist_001
        '
        Me.cmdPlist_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_001.Location = New System.Drawing.Point(191, 87)
        Me.cmdPlist_001.Name = "cmdPlist_001"
        Me.cmdPlist_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_001.TabIndex = 23
        Me.cmdPlist_001.Text = "..."
        Me.cmdPlist_001.UseVisualStyleBackColor = False
        '
        'cmdJornadas
        '
        Me.cmdJornadas.BackColor = System.Drawing.SystemColors.Control
        Me.cmdJornadas.Enabled = False
        Me.cmdJornadas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdJornadas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdJornadas.Location = New System.Drawing.Point(429, 544)
        Me.cmdJornadas.Name = "cmdJornadas"
        Me.cmdJornadas.Size = New System.Drawing.Size(133, 22)
        Me.cmdJornadas.TabIndex = 8
        Me.cmdJornadas.Text = "&Jornadas"
        Me.cmdJornadas.UseVisualStyleBackColor = False
        '
        'frEdicao
        '
        Me.frEdicao.BackColor = System.Drawing.SystemColors.Control
        Me.frEdicao.Controls.Add(Me.frESocial)
        Me.frEdicao.Controls.Add(Me.txObs)
        Me.frEdicao.Controls.Add(Me.chkDesabilitado)
        Me.frEdicao.Controls.Add(Me.txRegRevezamento)
        Me.frEdicao.Controls.Add(Me.cmdPlist_002)
        Me.frEdicao.Controls.Add(Me.txCodHorar)
        Me.frEdicao.Controls.Add(Me.txDenom)
        Me.frEdicao.Controls.Add(Me.Frame8)
        Me.frEdicao.Controls.Add(Me.Label2)
        Me.frEdicao.Controls.Add(Me.Label8)
        Me.frEdicao.Controls.Add(Me.lblGrupo)
        Me.frEdicao.Controls.Add(Me.Label1)
        Me.frEdicao.Controls.Add(Me.Label6)
        Me.frEdicao.Controls.Add(Me.Label5)
        Me.frEdicao.Controls.Add(Me.PL1)
        Me.frEdicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frEdicao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEdicao.Location = New System.Drawing.Point(92, 128)
        Me.frEdicao.Name = "frEdicao"
        Me.frEdicao.Size = New System.Drawing.Size(541, 439)
        Me.frEdicao.TabIndex = 14
        Me.frEdicao.TabStop = False
        Me.frEdicao.Text = "<>"
        Me.frEdicao.Visible = False
        '
        'frESocial
        '
        Me.frESocial.BackColor = System.Drawing.SystemColors.Control
        Me.frESocial.Controls.Add(Me.Frame2)
        Me.frESocial.Controls.Add(Me.frTipoJornada)
        Me.frESocial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frESocial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frESocial.Location = New System.Drawing.Point(12, 114)
        Me.frESocial.Name = "frESocial"
        Me.frESocial.Size = New System.Drawing.Size(517, 204)
        Me.frESocial.TabIndex = 43
        Me.frESocial.TabStop = False
        Me.frESocial.Text = "eSocial"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.chkHorNoturno)
        Me.Frame2.Controls.Add(Me.chkperHorFlexivel)
        Me.Frame2.Controls.Add(Me.chkDiaVariavel)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 166)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(501, 32)
        Me.Frame2.TabIndex = 33
        Me.Frame2.TabStop = False
        '
        'chkHorNoturno
        '
        Me.chkHorNoturno.BackColor = System.Drawing.SystemColors.Control
        Me.chkHorNoturno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHorNoturno.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHorNoturno.Location = New System.Drawing.Point(391, 12)
        Me.chkHorNoturno.Name = "chkHorNoturno"
        Me.chkHorNoturno.Size = New System.Drawing.Size(104, 17)
        Me.chkHorNoturno.TabIndex = 36
        Me.chkHorNoturno.Text = "Horário Noturno"
        ToolTip1.SetToolTip(Me.chkHorNoturno, "Indica se a jornada semanal possui horario noturno (em todo ou em parte).")
        Me.chkHorNoturno.UseVisualStyleBackColor = False
        '
        'chkperHorFlexivel
        '
        Me.chkperHorFlexivel.BackColor = System.Drawing.SystemColors.Control
        Me.chkperHorFlexivel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkperHorFlexivel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkperHorFlexivel.Location = New System.Drawing.Point(225, 12)
        Me.chkperHorFlexivel.Name = "chkperHorFlexivel"
        Me.chkperHorFlexivel.Size = New System.Drawing.Size(162, 17)
        Me.chkperHorFlexivel.TabIndex = 35
        Me.chkperHorFlexivel.Text = "Jornada Permite Flexibilidade"
        Me.chkperHorFlexivel.UseVisualStyleBackColor = False
        '
        'chkDiaVariavel
        '
        Me.chkDiaVariavel.BackColor = System.Drawing.SystemColors.Control
        Me.chkDiaVariavel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDiaVariavel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDiaVariavel.Location = New System.Drawing.Point(12, 12)
        Me.chkDiaVariavel.Name = "chkDiaVariavel"
        Me.chkDiaVariavel.Size = New System.Drawing.Size(206, 17)
        Me.chkDiaVariavel.TabIndex = 34
        Me.chkDiaVariavel.Text = "Dia Variável  (Sem Jornada Semanal)"
        ToolTip1.SetToolTip(Me.chkDiaVariavel, "Não se enquadra em definição de jornada semanal.")
        Me.chkDiaVariavel.UseVisualStyleBackColor = False
        '
        'frTipoJornada
        '
        Me.frTipoJornada.BackColor = System.Drawing.SystemColors.Control
        Me.frTipoJornada.Controls.Add(Me.opTipoJornada_007)
        Me.frTipoJornada.Controls.Add(Me.opTipoJornada_006)
        Me.frTipoJornada.Controls.Add(Me.opTipoJornada_005)
        Me.frTipoJornada.Controls.Add(Me.opTipoJornada_004)
        Me.frTipoJornada.Controls.Add(Me.opTipoJornada_002)
        Me.frTipoJornada.Controls.Add(Me.opTipoJornada_003)
        Me.frTipoJornada.Controls.Add(Me.opTipoJornada_001)
        Me.frTipoJornada.Controls.Add(Me.opTipoJornada_000)
        Me.frTipoJornada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frTipoJornada.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frTipoJornada.Location = New System.Drawing.Point(8, 18)
        Me.frTipoJornada.Name = "frTipoJornada"
        Me.frTipoJornada.Size = New System.Drawing.Size(501, 146)
        Me.frTipoJornada.TabIndex = 30
        Me.frTipoJornada.TabStop = False
        Me.frTipoJornada.Text = "Tipo de Jornada"
        '
        'opTipoJornada_007
        '
        Me.opTipoJornada_007.BackColor = System.Drawing.SystemColors.Control
        Me.opTipoJornada_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTipoJornada_007.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTipoJornada_007.Location = New System.Drawing.Point(12, 109)
        Me.opTipoJornada_007.Name = "opTipoJornada_007"
        Me.opTipoJornada_007.Size = New System.Drawing.Size(442, 17)
        Me.opTipoJornada_007.TabIndex = 42
        Me.opTipoJornada_007.TabStop = True
        Me.opTipoJornada_007.Text = "7-Turno ininterrupto de revezamento - esocial S-1.0"
        Me.opTipoJornada_007.UseVisualStyleBackColor = False
        '
        'opTipoJornada_006
        '
        Me.opTipoJornada_006.BackColor = System.Drawing.SystemColors.Control
        Me.opTipoJornada_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTipoJornada_006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTipoJornada_006.Location = New System.Drawing.Point(12, 92)
        Me.opTipoJornada_006.Name = "opTipoJornada_006"
        Me.opTipoJornada_006.Size = New System.Drawing.Size(442, 17)
        Me.opTipoJornada_006.TabIndex = 41
        Me.opTipoJornada_006.TabStop = True
        Me.opTipoJornada_006.Text = "6-Jornada com horário diário fixo e folga fixa (em outro dia da semana - esocial " & _
    "S-1.0"
        Me.opTipoJornada_006.UseVisualStyleBackColor = False
        '
        'opTipoJornada_005
        '
        Me.opTipoJornada_005.BackColor = System.Drawing.SystemColors.Control
        Me.opTipoJornada_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTipoJornada_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTipoJornada_005.Location = New System.Drawing.Point(12, 77)
        Me.opTipoJornada_005.Name = "opTipoJornada_005"
        Me.opTipoJornada_005.Size = New System.Drawing.Size(427, 17)
        Me.opTipoJornada_005.TabIndex = 40
        Me.opTipoJornada_005.TabStop = True
        Me.opTipoJornada_005.Text = "5-Jornada com horário diário fixo e folga fixa (exceto no domingo - esocial S-1.0"
        Me.opTipoJornada_005.UseVisualStyleBackColor = False
        '
        'opTipoJornada_004
        '
        Me.opTipoJornada_004.BackColor = System.Drawing.SystemColors.Control
        Me.opTipoJornada_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTipoJornada_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTipoJornada_004.Location = New System.Drawing.Point(12, 61)
        Me.opTipoJornada_004.Name = "opTipoJornada_004"
        Me.opTipoJornada_004.Size = New System.Drawing.Size(417, 17)
        Me.opTipoJornada_004.TabIndex = 39
        Me.opTipoJornada_004.TabStop = True
        Me.opTipoJornada_004.Text = "4-Jornada com horário diário fixo e folga fixa (no domingo - esocial S-1.0"
        Me.opTipoJornada_004.UseVisualStyleBackColor = False
        '
        'opTipoJornada_002
        '
        Me.opTipoJornada_002.BackColor = System.Drawing.SystemColors.Control
        Me.opTipoJornada_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTipoJornada_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTipoJornada_002.Location = New System.Drawing.Point(12, 45)
        Me.opTipoJornada_002.Name = "opTipoJornada_002"
        Me.opTipoJornada_002.Size = New System.Drawing.Size(270, 17)
        Me.opTipoJornada_002.TabIndex = 37
        Me.opTipoJornada_002.TabStop = True
        Me.opTipoJornada_002.Text = "3-Jornada com horário diário fixo e folga variável"
        Me.opTipoJornada_002.UseVisualStyleBackColor = False
        '
        'opTipoJornada_003
        '
        Me.opTipoJornada_003.BackColor = System.Drawing.SystemColors.Control
        Me.opTipoJornada_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTipoJornada_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTipoJornada_003.Location = New System.Drawing.Point(12, 125)
        Me.opTipoJornada_003.Name = "opTipoJornada_003"
        Me.opTipoJornada_003.Size = New System.Drawing.Size(480, 17)
        Me.opTipoJornada_003.TabIndex = 36
        Me.opTipoJornada_003.TabStop = True
        Me.opTipoJornada_003.Text = "9-Demais tipos de jornada"
        Me.opTipoJornada_003.UseVisualStyleBackColor = False
        '
        'opTipoJornada_001
        '
        Me.opTipoJornada_001.BackColor = System.Drawing.SystemColors.Control
        Me.opTipoJornada_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTipoJornada_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTipoJornada_001.Location = New System.Drawing.Point(12, 29)
        Me.opTipoJornada_001.Name = "opTipoJornada_001"
        Me.opTipoJornada_001.Size = New System.Drawing.Size(479, 17)
        Me.opTipoJornada_001.TabIndex = 32
        Me.opTipoJornada_001.TabStop = True
        Me.opTipoJornada_001.Text = "2-Jornada 12 x 36 (12 horas de trab. seguidas de 36 horas ininterruptas de descans" & _
    "o)"
        Me.opTipoJornada_001.UseVisualStyleBackColor = False
        '
        'opTipoJornada_000
        '
        Me.opTipoJornada_000.BackColor = System.Drawing.SystemColors.Control
        Me.opTipoJornada_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTipoJornada_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTipoJornada_000.Location = New System.Drawing.Point(12, 13)
        Me.opTipoJornada_000.Name = "opTipoJornada_000"
        Me.opTipoJornada_000.Size = New System.Drawing.Size(488, 17)
        Me.opTipoJornada_000.TabIndex = 31
        Me.opTipoJornada_000.TabStop = True
        Me.opTipoJornada_000.Text = "1-Jornada com horário diário e folga fixos - eSocial 2.5"
        Me.opTipoJornada_000.UseVisualStyleBackColor = False
        '
        'txObs
        '
        Me.txObs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txObs.Location = New System.Drawing.Point(12, 335)
        Me.txObs.MaxLength = 1450
        Me.txObs.Multiline = True
        Me.txObs.Name = "txObs"
        Me.txObs.ScrollBars = VBLibrary.VBRUN.ScrollBarConstants.vbVertical
        Me.txObs.Size = New System.Drawing.Size(517, 93)
        Me.txObs.TabIndex = 34
        '
        'chkDesabilitado
        '
        Me.chkDesabilitado.BackColor = System.Drawing.SystemColors.Control
        Me.chkDesabilitado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDesabilitado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDesabilitado.Location = New System.Drawing.Point(272, 20)
        Me.chkDesabilitado.Name = "chkDesabilitado"
        Me.chkDesabilitado.Size = New System.Drawing.Size(125, 17)
        Me.chkDesabilitado.TabIndex = 41
        Me.chkDesabilitado.Text = "Horário Desabilitado"
        Me.chkDesabilitado.UseVisualStyleBackColor = False
        '
        'txRegRevezamento
        '
        Me.txRegRevezamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txRegRevezamento.Location = New System.Drawing.Point(108, 90)
        Me.txRegRevezamento.MaxLength = 100
        Me.txRegRevezamento.Name = "txRegRevezamento"
        Me.txRegRevezamento.Size = New System.Drawing.Size(285, 20)
        Me.txRegRevezamento.TabIndex = 33
        '
        'cmdPlist_002
        '
        Me.cmdPlist_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_002.Location = New System.Drawing.Point(181, 65)
        Me.cmdPlist_002.Name = "cmdPlist_002"
        Me.cmdPlist_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_002.TabIndex = 32
        Me.cmdPlist_002.Text = "..."
        Me.cmdPlist_002.UseVisualStyleBackColor = False
        '
        'txCodHorar
        '
        Me.txCodHorar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodHorar.Location = New System.Drawing.Point(108, 18)
        Me.txCodHorar.MaxLength = 8
        Me.txCodHorar.Name = "txCodHorar"
        Me.txCodHorar.Size = New System.Drawing.Size(81, 20)
        Me.txCodHorar.TabIndex = 30
        '
        'txDenom
        '
        Me.txDenom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenom.Location = New System.Drawing.Point(108, 42)
        Me.txDenom.MaxLength = 70
        Me.txDenom.Name = "txDenom"
        Me.txDenom.Size = New System.Drawing.Size(285, 20)
        Me.txDenom.TabIndex = 31
        '
        'Frame8
        '
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.Controls.Add(Me.optJornada_003)
        Me.Frame8.Controls.Add(Me.optJornada_002)
        Me.Frame8.Controls.Add(Me.optJornada_001)
        Me.Frame8.Controls.Add(Me.optJornada_000)
        Me.Frame8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame8.Location = New System.Drawing.Point(400, 14)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.Size = New System.Drawing.Size(129, 97)
        Me.Frame8.TabIndex = 35
        Me.Frame8.TabStop = False
        Me.Frame8.Text = "Jornada de Trabalho"
        '
        'optJornada_003
        '
        Me.optJornada_003.BackColor = System.Drawing.SystemColors.Control
        Me.optJornada_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optJornada_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optJornada_003.Location = New System.Drawing.Point(8, 76)
        Me.optJornada_003.Name = "optJornada_003"
        Me.optJornada_003.Size = New System.Drawing.Size(116, 17)
        Me.optJornada_003.TabIndex = 39
        Me.optJornada_003.TabStop = True
        Me.optJornada_003.Text = "Reduzida 26 Horas"
        Me.optJornada_003.UseVisualStyleBackColor = False
        '
        'optJornada_002
        '
        Me.optJornada_002.BackColor = System.Drawing.SystemColors.Control
        Me.optJornada_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optJornada_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optJornada_002.Location = New System.Drawing.Point(8, 56)
        Me.optJornada_002.Name = "optJornada_002"
        Me.optJornada_002.Size = New System.Drawing.Size(116, 17)
        Me.optJornada_002.TabIndex = 38
        Me.optJornada_002.TabStop = True
        Me.optJornada_002.Text = "Reduzida 30 Horas"
        Me.optJornada_002.UseVisualStyleBackColor = False
        '
        'optJornada_001
        '
        Me.optJornada_001.BackColor = System.Drawing.SystemColors.Control
        Me.optJornada_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optJornada_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optJornada_001.Location = New System.Drawing.Point(8, 36)
        Me.optJornada_001.Name = "optJornada_001"
        Me.optJornada_001.Size = New System.Drawing.Size(116, 17)
        Me.optJornada_001.TabIndex = 5
        Me.optJornada_001.TabStop = True
        Me.optJornada_001.Text = "Reduzida 25 horas"
        Me.optJornada_001.UseVisualStyleBackColor = False
        '
        'optJornada_000
        '
        Me.optJornada_000.BackColor = System.Drawing.SystemColors.Control
        Me.optJornada_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optJornada_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optJornada_000.Location = New System.Drawing.Point(8, 16)
        Me.optJornada_000.Name = "optJornada_000"
        Me.optJornada_000.Size = New System.Drawing.Size(66, 17)
        Me.optJornada_000.TabIndex = 4
        Me.optJornada_000.TabStop = True
        Me.optJornada_000.Text = "Integral"
        Me.optJornada_000.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(9, 319)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "Observação"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(10, 86)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(97, 27)
        Me.Label8.TabIndex = 40
        Me.Label8.Text = "Descrição Regime de Revezamento"
        '
        'lblGrupo
        '
        Me.lblGrupo.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.lblGrupo.BackColor = System.Drawing.Color.White
        Me.lblGrupo.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblGrupo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrupo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGrupo.Location = New System.Drawing.Point(108, 66)
        Me.lblGrupo.Name = "lblGrupo"
        Me.lblGrupo.Size = New System.Drawing.Size(69, 19)
        Me.lblGrupo.TabIndex = 39
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(69, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 13)
        Me.Label1.TabIndex = 38
        Me.Label1.Text = "Grupo"
        '
        'Label6
        '
        Me.Label6.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Window
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(15, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 13)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "Código do horário"
        '
        'Label5
        '
        Me.Label5.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Window
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(50, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 13)
        Me.Label5.TabIndex = 36
        Me.Label5.Text = "Descrição"
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(244, 16)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 44
        '
        'Picture1
        '
        Me.Picture1.AutoSize = True
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.Picture1.Controls.Add(Me.Label9)
        Me.Picture1.Controls.Add(Me.Label10)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(708, 49)
        Me.Picture1.TabIndex = 11
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(8, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(126, 13)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Cadastro de Horários"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(20, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(225, 13)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Cadastro dos Horários praticados na Empresa."
        '
        'cmdVincRubr
        '
        Me.cmdVincRubr.BackColor = System.Drawing.SystemColors.Control
        Me.cmdVincRubr.Enabled = False
        Me.cmdVincRubr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVincRubr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdVincRubr.Location = New System.Drawing.Point(568, 544)
        Me.cmdVincRubr.Name = "cmdVincRubr"
        Me.cmdVincRubr.Size = New System.Drawing.Size(133, 22)
        Me.cmdVincRubr.TabIndex = 9
        Me.cmdVincRubr.Text = "&Distribuição do Horário"
        Me.cmdVincRubr.UseVisualStyleBackColor = False
        '
        'grCot
        '
        Me.grCot.AllowBigSelection = False
        Me.grCot.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grCot.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grCot.BackColor = System.Drawing.Color.White
        Me.grCot.BackColorBkg = System.Drawing.Color.Empty
        Me.grCot.BackColorFixed = System.Drawing.Color.Empty
        Me.grCot.BackColorSel = System.Drawing.Color.Empty
        Me.grCot.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grCot.Cols = 5
        Me.grCot.FixedCols = 0
        Me.grCot.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grCot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grCot.ForeColorFixed = System.Drawing.Color.Empty
        Me.grCot.ForeColorSel = System.Drawing.Color.Red
        Me.grCot.FormatString = Nothing
        Me.grCot.GridColor = System.Drawing.Color.Empty
        Me.grCot.GridColorFixed = System.Drawing.Color.Empty
        Me.grCot.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCot.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCot.GridLineWidth = CType(0, Short)
        Me.grCot.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighLightNever
        Me.grCot.Location = New System.Drawing.Point(8, 112)
        Me.grCot.Name = "grCot"
        Me.grCot.Redraw = False
        Me.grCot.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grCot.Size = New System.Drawing.Size(692, 421)
        Me.grCot.TabIndex = 0
        Me.grCot.TabStop = False
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(708, 39)
        Me.CRTBAR1.TabIndex = 10
        '
        'grCotAux
        '
        Me.grCotAux.AllowBigSelection = False
        Me.grCotAux.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grCotAux.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grCotAux.BackColor = System.Drawing.Color.White
        Me.grCotAux.BackColorBkg = System.Drawing.Color.Empty
        Me.grCotAux.BackColorFixed = System.Drawing.Color.Empty
        Me.grCotAux.BackColorSel = System.Drawing.Color.Empty
        Me.grCotAux.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grCotAux.Cols = 5
        Me.grCotAux.FixedCols = 0
        Me.grCotAux.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grCotAux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grCotAux.ForeColorFixed = System.Drawing.Color.Empty
        Me.grCotAux.ForeColorSel = System.Drawing.Color.Red
        Me.grCotAux.FormatString = Nothing
        Me.grCotAux.GridColor = System.Drawing.Color.Empty
        Me.grCotAux.GridColorFixed = System.Drawing.Color.Empty
        Me.grCotAux.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCotAux.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCotAux.GridLineWidth = CType(0, Short)
        Me.grCotAux.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighLightNever
        Me.grCotAux.Location = New System.Drawing.Point(8, 112)
        Me.grCotAux.Name = "grCotAux"
        Me.grCotAux.Redraw = False
        Me.grCotAux.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grCotAux.Size = New System.Drawing.Size(692, 381)
        Me.grCotAux.TabIndex = 22
        Me.grCotAux.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(7, 91)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 13)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Grupo de Horários"
        '
        'lblGrp
        '
        Me.lblGrp.BackColor = System.Drawing.Color.White
        Me.lblGrp.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblGrp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGrp.Location = New System.Drawing.Point(103, 88)
        Me.lblGrp.Name = "lblGrp"
        Me.lblGrp.Size = New System.Drawing.Size(85, 19)
        Me.lblGrp.TabIndex = 24
        '
        'f76HorarioCadastro
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(708, 576)
        Me.Controls.Add(Me.frEdicao)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.chkGrpVinc)
        Me.Controls.Add(Me.chkHabilitFiltro)
        Me.Controls.Add(Me.cmdPlist_001)
        Me.Controls.Add(Me.cmdJornadas)
        Me.Controls.Add(Me.cmdVincRubr)
        Me.Controls.Add(Me.grCot)
        Me.Controls.Add(Me.grCotAux)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblGrp)
        Me.HelpContextID = 40104000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(43, 72)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.Name = "f76HorarioCadastro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "4103000"
        Me.Text = "Cadastros"
        Me.frEdicao.ResumeLayout(False)
        Me.frEdicao.PerformLayout()
        Me.frESocial.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.frTipoJornada.ResumeLayout(False)
        Me.Frame8.ResumeLayout(False)
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grCotAux, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents chkGrpVinc As VBLibrary.VB6CheckBox
    Public WithEvents chkHabilitFiltro As VBLibrary.VB6CheckBox
    Public WithEvents cmdPlist_001 As VBLibrary.VB6CommandButton
    Public WithEvents cmdJornadas As VBLibrary.VB6CommandButton
    Public WithEvents frEdicao As VBLibrary.VB6Frame
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label9 As VBLibrary.VB6Label
    Public WithEvents Label10 As VBLibrary.VB6Label
    Public WithEvents cmdVincRubr As VBLibrary.VB6CommandButton
    Public WithEvents grCot As VBLibrary.VB6MSFlexGrid
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents grCotAux As VBLibrary.VB6MSFlexGrid
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents lblGrp As VBLibrary.VB6Label
    Public WithEvents frESocial As VBLibrary.VB6Frame
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents chkperHorFlexivel As VBLibrary.VB6CheckBox
    Public WithEvents chkDiaVariavel As VBLibrary.VB6CheckBox
    Public WithEvents frTipoJornada As VBLibrary.VB6Frame
    Public WithEvents opTipoJornada_002 As VBLibrary.VB6OptionButton
    Public WithEvents opTipoJornada_003 As VBLibrary.VB6OptionButton
    Public WithEvents opTipoJornada_001 As VBLibrary.VB6OptionButton
    Public WithEvents opTipoJornada_000 As VBLibrary.VB6OptionButton
    Public WithEvents txObs As VBLibrary.VB6TextBox
    Public WithEvents chkDesabilitado As VBLibrary.VB6CheckBox
    Public WithEvents txRegRevezamento As VBLibrary.VB6TextBox
    Public WithEvents cmdPlist_002 As VBLibrary.VB6CommandButton
    Public WithEvents txCodHorar As VBLibrary.VB6TextBox
    Public WithEvents txDenom As VBLibrary.VB6TextBox
    Public WithEvents Frame8 As VBLibrary.VB6Frame
    Public WithEvents optJornada_003 As VBLibrary.VB6OptionButton
    Public WithEvents optJornada_002 As VBLibrary.VB6OptionButton
    Public WithEvents optJornada_001 As VBLibrary.VB6OptionButton
    Public WithEvents optJornada_000 As VBLibrary.VB6OptionButton
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents lblGrupo As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents opTipoJornada_007 As VBLibrary.VB6OptionButton
    Public WithEvents opTipoJornada_006 As VBLibrary.VB6OptionButton
    Public WithEvents opTipoJornada_005 As VBLibrary.VB6OptionButton
    Public WithEvents opTipoJornada_004 As VBLibrary.VB6OptionButton
    Public WithEvents chkHorNoturno As VBLibrary.VB6CheckBox
End Class
