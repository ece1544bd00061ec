<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77CadPessoa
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

    Public optHorario As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optTipo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.PL1 = New CRPLst80.PL
        Me.cmdBuscaPIS = New VBLibrary.VB6CommandButton
        Me.txNroPIS = New VBLibrary.VB6TextBox
        Me.cmdBuscaCracha = New VBLibrary.VB6CommandButton
        Me.txCracha = New VBLibrary.VB6TextBox
        Me.frEdicao = New VBLibrary.VB6Frame
        Me.chkGeolocalizacao = New VBLibrary.VB6CheckBox
        Me.chkMarcaIntervalo = New VBLibrary.VB6CheckBox
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.Frame2 = New VBLibrary.VB6Frame
        Me.chkTurnoUnico = New VBLibrary.VB6CheckBox
        Me.chkCompensatoria = New VBLibrary.VB6CheckBox
        Me.chkIntervPreAssinalado = New VBLibrary.VB6CheckBox
        Me.cmdAlteraHorario = New VBLibrary.VB6CommandButton
        Me.txCodHorario = New VBLibrary.VB6TextBox
        Me.lblDescGrupo = New VBLibrary.VB6Label
        Me.lblGrupo = New VBLibrary.VB6Label
        Me.Label9 = New VBLibrary.VB6Label
        Me.lblCHDia = New VBLibrary.VB6Label
        Me.Label4 = New VBLibrary.VB6Label
        Me.lblTipoCiclo = New VBLibrary.VB6Label
        Me.Label12 = New VBLibrary.VB6Label
        Me.txCHSemanal = New VBLibrary.VB6Label
        Me.Label46 = New VBLibrary.VB6Label
        Me.txCHMensal = New VBLibrary.VB6Label
        Me.Label47 = New VBLibrary.VB6Label
        Me.lblHorar = New VBLibrary.VB6Label
        Me.Label19 = New VBLibrary.VB6Label
        Me.frHorario = New VBLibrary.VB6Frame
        Me.cmdBuscaEscalas = New VBLibrary.VB6CommandButton
        Me.txCodEscala = New VBLibrary.VB6TextBox
        Me.optHorario_000 = New VBLibrary.VB6OptionButton
        Me.optHorario_001 = New VBLibrary.VB6OptionButton
        Me.frTipoPonto = New VBLibrary.VB6Frame
        Me.optTipo_002 = New VBLibrary.VB6OptionButton
        Me.optTipo_000 = New VBLibrary.VB6OptionButton
        Me.optTipo_001 = New VBLibrary.VB6OptionButton
        Me.chkVIP = New VBLibrary.VB6CheckBox
        Me.cmdCracha = New VBLibrary.VB6CommandButton
        Me.Label11 = New VBLibrary.VB6Label
        Me.lblSindicato = New VBLibrary.VB6Label
        Me.lblCargo = New VBLibrary.VB6Label
        Me.Label2 = New VBLibrary.VB6Label
        Me.lblSituacao = New VBLibrary.VB6Label
        Me.Label8 = New VBLibrary.VB6Label
        Me.lblLotacao = New VBLibrary.VB6Label
        Me.Label5 = New VBLibrary.VB6Label
        Me.lblNroPIS = New VBLibrary.VB6Label
        Me.Label3 = New VBLibrary.VB6Label
        Me.Label1 = New VBLibrary.VB6Label
        Me.lblCracha = New VBLibrary.VB6Label
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.picTitulo = New VBLibrary.VB6PictureBox
        Me.lblTitulo = New VBLibrary.VB6Label
        Me.lblSubtitulo = New VBLibrary.VB6Label
        Me.CRMATR1 = New CRSelMat80.CRMATR
        Me.Label7 = New VBLibrary.VB6Label
        Me.Label6 = New VBLibrary.VB6Label
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frEdicao.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.frHorario.SuspendLayout()
        Me.frTipoPonto.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picTitulo.SuspendLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PL1
        '
        Me.PL1.AutoRedraw = True
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(264, 88)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 0
        '
        'cmdBuscaPIS
        '
        Me.cmdBuscaPIS.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBuscaPIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBuscaPIS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBuscaPIS.Location = New System.Drawing.Point(477, 88)
        Me.cmdBuscaPIS.Name = "cmdBuscaPIS"
        Me.cmdBuscaPIS.Size = New System.Drawing.Size(24, 22)
        Me.cmdBuscaPIS.TabIndex = 35
        Me.cmdBuscaPIS.Text = "..."
        Me.cmdBuscaPIS.UseVisualStyleBackColor = False
        '
        'txNroPIS
        '
        Me.txNroPIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNroPIS.Location = New System.Drawing.Point(388, 89)
        Me.txNroPIS.MaxLength = 12
        Me.txNroPIS.Name = "txNroPIS"
        Me.txNroPIS.Size = New System.Drawing.Size(85, 20)
        Me.txNroPIS.TabIndex = 34
        '
        'cmdBuscaCracha
        '
        Me.cmdBuscaCracha.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBuscaCracha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBuscaCracha.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBuscaCracha.Location = New System.Drawing.Point(240, 89)
        Me.cmdBuscaCracha.Name = "cmdBuscaCracha"
        Me.cmdBuscaCracha.Size = New System.Drawing.Size(24, 22)
        Me.cmdBuscaCracha.TabIndex = 1
        Me.cmdBuscaCracha.Text = "..."
        Me.cmdBuscaCracha.UseVisualStyleBackColor = False
        '
        'txCracha
        '
        Me.txCracha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCracha.Location = New System.Drawing.Point(108, 89)
        Me.txCracha.Name = "txCracha"
        Me.txCracha.Size = New System.Drawing.Size(129, 20)
        Me.txCracha.TabIndex = 0
        '
        'frEdicao
        '
        Me.frEdicao.BackColor = System.Drawing.SystemColors.Control
        Me.frEdicao.Controls.Add(Me.chkGeolocalizacao)
        Me.frEdicao.Controls.Add(Me.chkMarcaIntervalo)
        Me.frEdicao.Controls.Add(Me.Frame1)
        Me.frEdicao.Controls.Add(Me.frHorario)
        Me.frEdicao.Controls.Add(Me.frTipoPonto)
        Me.frEdicao.Controls.Add(Me.chkVIP)
        Me.frEdicao.Controls.Add(Me.cmdCracha)
        Me.frEdicao.Controls.Add(Me.Label11)
        Me.frEdicao.Controls.Add(Me.lblSindicato)
        Me.frEdicao.Controls.Add(Me.lblCargo)
        Me.frEdicao.Controls.Add(Me.Label2)
        Me.frEdicao.Controls.Add(Me.lblSituacao)
        Me.frEdicao.Controls.Add(Me.Label8)
        Me.frEdicao.Controls.Add(Me.lblLotacao)
        Me.frEdicao.Controls.Add(Me.Label5)
        Me.frEdicao.Controls.Add(Me.lblNroPIS)
        Me.frEdicao.Controls.Add(Me.Label3)
        Me.frEdicao.Controls.Add(Me.Label1)
        Me.frEdicao.Controls.Add(Me.lblCracha)
        Me.frEdicao.Enabled = False
        Me.frEdicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frEdicao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEdicao.Location = New System.Drawing.Point(5, 188)
        Me.frEdicao.Name = "frEdicao"
        Me.frEdicao.Size = New System.Drawing.Size(497, 381)
        Me.frEdicao.TabIndex = 12
        Me.frEdicao.TabStop = False
        '
        'chkGeolocalizacao
        '
        Me.chkGeolocalizacao.BackColor = System.Drawing.SystemColors.Control
        Me.chkGeolocalizacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGeolocalizacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGeolocalizacao.Location = New System.Drawing.Point(73, 48)
        Me.chkGeolocalizacao.Name = "chkGeolocalizacao"
        Me.chkGeolocalizacao.Size = New System.Drawing.Size(148, 17)
        Me.chkGeolocalizacao.TabIndex = 57
        Me.chkGeolocalizacao.Text = "Dispensa Geolocalização"
        Me.chkGeolocalizacao.UseVisualStyleBackColor = False
        '
        'chkMarcaIntervalo
        '
        Me.chkMarcaIntervalo.BackColor = System.Drawing.SystemColors.Control
        Me.chkMarcaIntervalo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMarcaIntervalo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMarcaIntervalo.Location = New System.Drawing.Point(12, 72)
        Me.chkMarcaIntervalo.Name = "chkMarcaIntervalo"
        Me.chkMarcaIntervalo.Size = New System.Drawing.Size(160, 16)
        Me.chkMarcaIntervalo.TabIndex = 26
        Me.chkMarcaIntervalo.Text = "Compensa Extras x Atrasos"
        Me.ToolTip1.SetToolTip(Me.chkMarcaIntervalo, "Apura como se a marcação fosse Flexível")
        Me.chkMarcaIntervalo.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.Frame2)
        Me.Frame1.Controls.Add(Me.cmdAlteraHorario)
        Me.Frame1.Controls.Add(Me.txCodHorario)
        Me.Frame1.Controls.Add(Me.lblDescGrupo)
        Me.Frame1.Controls.Add(Me.lblGrupo)
        Me.Frame1.Controls.Add(Me.Label9)
        Me.Frame1.Controls.Add(Me.lblCHDia)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.lblTipoCiclo)
        Me.Frame1.Controls.Add(Me.Label12)
        Me.Frame1.Controls.Add(Me.txCHSemanal)
        Me.Frame1.Controls.Add(Me.Label46)
        Me.Frame1.Controls.Add(Me.txCHMensal)
        Me.Frame1.Controls.Add(Me.Label47)
        Me.Frame1.Controls.Add(Me.lblHorar)
        Me.Frame1.Controls.Add(Me.Label19)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 216)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(481, 153)
        Me.Frame1.TabIndex = 18
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Horário cadastrado"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.chkTurnoUnico)
        Me.Frame2.Controls.Add(Me.chkCompensatoria)
        Me.Frame2.Controls.Add(Me.chkIntervPreAssinalado)
        Me.Frame2.Enabled = False
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 64)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(169, 81)
        Me.Frame2.TabIndex = 45
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Caracteristicas do Horário"
        '
        'chkTurnoUnico
        '
        Me.chkTurnoUnico.BackColor = System.Drawing.SystemColors.Control
        Me.chkTurnoUnico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTurnoUnico.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTurnoUnico.Location = New System.Drawing.Point(11, 20)
        Me.chkTurnoUnico.Name = "chkTurnoUnico"
        Me.chkTurnoUnico.Size = New System.Drawing.Size(151, 16)
        Me.chkTurnoUnico.TabIndex = 48
        Me.chkTurnoUnico.Text = "Turno Único"
        Me.chkTurnoUnico.UseVisualStyleBackColor = False
        '
        'chkCompensatoria
        '
        Me.chkCompensatoria.BackColor = System.Drawing.SystemColors.Control
        Me.chkCompensatoria.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCompensatoria.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCompensatoria.Location = New System.Drawing.Point(11, 38)
        Me.chkCompensatoria.Name = "chkCompensatoria"
        Me.chkCompensatoria.Size = New System.Drawing.Size(155, 16)
        Me.chkCompensatoria.TabIndex = 47
        Me.chkCompensatoria.Text = "Jornada Compensatória"
        Me.chkCompensatoria.UseVisualStyleBackColor = False
        '
        'chkIntervPreAssinalado
        '
        Me.chkIntervPreAssinalado.BackColor = System.Drawing.SystemColors.Control
        Me.chkIntervPreAssinalado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIntervPreAssinalado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIntervPreAssinalado.Location = New System.Drawing.Point(11, 56)
        Me.chkIntervPreAssinalado.Name = "chkIntervPreAssinalado"
        Me.chkIntervPreAssinalado.Size = New System.Drawing.Size(153, 16)
        Me.chkIntervPreAssinalado.TabIndex = 46
        Me.chkIntervPreAssinalado.Text = "Intervalo pré-assinalado"
        Me.chkIntervPreAssinalado.UseVisualStyleBackColor = False
        '
        'cmdAlteraHorario
        '
        Me.cmdAlteraHorario.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAlteraHorario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAlteraHorario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAlteraHorario.Location = New System.Drawing.Point(192, 64)
        Me.cmdAlteraHorario.Name = "cmdAlteraHorario"
        Me.cmdAlteraHorario.Size = New System.Drawing.Size(76, 21)
        Me.cmdAlteraHorario.TabIndex = 32
        Me.cmdAlteraHorario.Text = "&Altera"
        Me.cmdAlteraHorario.UseVisualStyleBackColor = False
        '
        'txCodHorario
        '
        Me.txCodHorario.Enabled = False
        Me.txCodHorario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodHorario.Location = New System.Drawing.Point(48, 20)
        Me.txCodHorario.MaxLength = 8
        Me.txCodHorario.Name = "txCodHorario"
        Me.txCodHorario.Size = New System.Drawing.Size(80, 20)
        Me.txCodHorario.TabIndex = 19
        '
        'lblDescGrupo
        '
        Me.lblDescGrupo.BackColor = System.Drawing.SystemColors.Control
        Me.lblDescGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescGrupo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDescGrupo.Location = New System.Drawing.Point(136, 45)
        Me.lblDescGrupo.Name = "lblDescGrupo"
        Me.lblDescGrupo.Size = New System.Drawing.Size(329, 14)
        Me.lblDescGrupo.TabIndex = 44
        Me.lblDescGrupo.Text = "grupo"
        '
        'lblGrupo
        '
        Me.lblGrupo.BackColor = System.Drawing.SystemColors.Control
        Me.lblGrupo.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.lblGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrupo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblGrupo.Location = New System.Drawing.Point(48, 44)
        Me.lblGrupo.Name = "lblGrupo"
        Me.lblGrupo.Size = New System.Drawing.Size(80, 17)
        Me.lblGrupo.TabIndex = 43
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(8, 46)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(36, 13)
        Me.Label9.TabIndex = 42
        Me.Label9.Text = "Grupo"
        '
        'lblCHDia
        '
        Me.lblCHDia.BackColor = System.Drawing.SystemColors.Control
        Me.lblCHDia.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.lblCHDia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCHDia.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCHDia.Location = New System.Drawing.Point(264, 124)
        Me.lblCHDia.Name = "lblCHDia"
        Me.lblCHDia.Size = New System.Drawing.Size(61, 17)
        Me.lblCHDia.TabIndex = 41
        Me.lblCHDia.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(192, 125)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 13)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "Horas diárias"
        '
        'lblTipoCiclo
        '
        Me.lblTipoCiclo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTipoCiclo.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.lblTipoCiclo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoCiclo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblTipoCiclo.Location = New System.Drawing.Point(264, 100)
        Me.lblTipoCiclo.Name = "lblTipoCiclo"
        Me.lblTipoCiclo.Size = New System.Drawing.Size(61, 17)
        Me.lblTipoCiclo.TabIndex = 39
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(191, 100)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(69, 13)
        Me.Label12.TabIndex = 38
        Me.Label12.Text = "Tipo de Ciclo"
        '
        'txCHSemanal
        '
        Me.txCHSemanal.BackColor = System.Drawing.SystemColors.Control
        Me.txCHSemanal.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.txCHSemanal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCHSemanal.ForeColor = System.Drawing.Color.Blue
        Me.txCHSemanal.Location = New System.Drawing.Point(416, 124)
        Me.txCHSemanal.Name = "txCHSemanal"
        Me.txCHSemanal.Size = New System.Drawing.Size(55, 17)
        Me.txCHSemanal.TabIndex = 25
        Me.txCHSemanal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label46
        '
        Me.Label46.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.SystemColors.Window
        Me.Label46.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label46.Location = New System.Drawing.Point(328, 124)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(84, 13)
        Me.Label46.TabIndex = 24
        Me.Label46.Text = "Horas Semanais"
        '
        'txCHMensal
        '
        Me.txCHMensal.BackColor = System.Drawing.SystemColors.Control
        Me.txCHMensal.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.txCHMensal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCHMensal.ForeColor = System.Drawing.Color.Blue
        Me.txCHMensal.Location = New System.Drawing.Point(416, 100)
        Me.txCHMensal.Name = "txCHMensal"
        Me.txCHMensal.Size = New System.Drawing.Size(55, 17)
        Me.txCHMensal.TabIndex = 23
        Me.txCHMensal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label47
        '
        Me.Label47.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.SystemColors.Window
        Me.Label47.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label47.Location = New System.Drawing.Point(334, 100)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(77, 13)
        Me.Label47.TabIndex = 22
        Me.Label47.Text = "Horas Mensais"
        '
        'lblHorar
        '
        Me.lblHorar.AutoSize = True
        Me.lblHorar.BackColor = System.Drawing.SystemColors.Control
        Me.lblHorar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorar.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblHorar.Location = New System.Drawing.Point(134, 24)
        Me.lblHorar.Name = "lblHorar"
        Me.lblHorar.Size = New System.Drawing.Size(41, 13)
        Me.lblHorar.TabIndex = 21
        Me.lblHorar.Text = "Horario"
        '
        'Label19
        '
        Me.Label19.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Window
        Me.Label19.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label19.Location = New System.Drawing.Point(5, 23)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(40, 13)
        Me.Label19.TabIndex = 20
        Me.Label19.Text = "Código"
        '
        'frHorario
        '
        Me.frHorario.BackColor = System.Drawing.SystemColors.Control
        Me.frHorario.Controls.Add(Me.cmdBuscaEscalas)
        Me.frHorario.Controls.Add(Me.txCodEscala)
        Me.frHorario.Controls.Add(Me.optHorario_000)
        Me.frHorario.Controls.Add(Me.optHorario_001)
        Me.frHorario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frHorario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frHorario.Location = New System.Drawing.Point(288, 72)
        Me.frHorario.Name = "frHorario"
        Me.frHorario.Size = New System.Drawing.Size(193, 67)
        Me.frHorario.TabIndex = 17
        Me.frHorario.TabStop = False
        Me.frHorario.Text = "Horário"
        '
        'cmdBuscaEscalas
        '
        Me.cmdBuscaEscalas.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBuscaEscalas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBuscaEscalas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBuscaEscalas.Location = New System.Drawing.Point(160, 39)
        Me.cmdBuscaEscalas.Name = "cmdBuscaEscalas"
        Me.cmdBuscaEscalas.Size = New System.Drawing.Size(24, 22)
        Me.cmdBuscaEscalas.TabIndex = 54
        Me.cmdBuscaEscalas.Text = "..."
        Me.cmdBuscaEscalas.UseVisualStyleBackColor = False
        '
        'txCodEscala
        '
        Me.txCodEscala.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodEscala.Location = New System.Drawing.Point(24, 40)
        Me.txCodEscala.Name = "txCodEscala"
        Me.txCodEscala.Size = New System.Drawing.Size(129, 20)
        Me.txCodEscala.TabIndex = 53
        '
        'optHorario_000
        '
        Me.optHorario_000.BackColor = System.Drawing.SystemColors.Control
        Me.optHorario_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHorario_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optHorario_000.Location = New System.Drawing.Point(21, 20)
        Me.optHorario_000.Name = "optHorario_000"
        Me.optHorario_000.Size = New System.Drawing.Size(73, 17)
        Me.optHorario_000.TabIndex = 6
        Me.optHorario_000.TabStop = True
        Me.optHorario_000.Text = "Cadastro"
        Me.optHorario_000.UseVisualStyleBackColor = False
        '
        'optHorario_001
        '
        Me.optHorario_001.BackColor = System.Drawing.SystemColors.Control
        Me.optHorario_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHorario_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optHorario_001.Location = New System.Drawing.Point(104, 20)
        Me.optHorario_001.Name = "optHorario_001"
        Me.optHorario_001.Size = New System.Drawing.Size(63, 17)
        Me.optHorario_001.TabIndex = 7
        Me.optHorario_001.TabStop = True
        Me.optHorario_001.Text = "Escala"
        Me.optHorario_001.UseVisualStyleBackColor = False
        '
        'frTipoPonto
        '
        Me.frTipoPonto.BackColor = System.Drawing.SystemColors.Control
        Me.frTipoPonto.Controls.Add(Me.optTipo_002)
        Me.frTipoPonto.Controls.Add(Me.optTipo_000)
        Me.frTipoPonto.Controls.Add(Me.optTipo_001)
        Me.frTipoPonto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frTipoPonto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frTipoPonto.Location = New System.Drawing.Point(240, 16)
        Me.frTipoPonto.Name = "frTipoPonto"
        Me.frTipoPonto.Size = New System.Drawing.Size(241, 49)
        Me.frTipoPonto.TabIndex = 16
        Me.frTipoPonto.TabStop = False
        Me.frTipoPonto.Text = "Marcação"
        '
        'optTipo_002
        '
        Me.optTipo_002.BackColor = System.Drawing.SystemColors.Control
        Me.optTipo_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTipo_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optTipo_002.Location = New System.Drawing.Point(163, 24)
        Me.optTipo_002.Name = "optTipo_002"
        Me.optTipo_002.Size = New System.Drawing.Size(65, 17)
        Me.optTipo_002.TabIndex = 55
        Me.optTipo_002.TabStop = True
        Me.optTipo_002.Text = "Núcleo"
        Me.optTipo_002.UseVisualStyleBackColor = False
        Me.optTipo_002.Visible = False
        '
        'optTipo_000
        '
        Me.optTipo_000.BackColor = System.Drawing.SystemColors.Control
        Me.optTipo_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTipo_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optTipo_000.Location = New System.Drawing.Point(8, 24)
        Me.optTipo_000.Name = "optTipo_000"
        Me.optTipo_000.Size = New System.Drawing.Size(58, 17)
        Me.optTipo_000.TabIndex = 4
        Me.optTipo_000.TabStop = True
        Me.optTipo_000.Text = "Fixo"
        Me.optTipo_000.UseVisualStyleBackColor = False
        '
        'optTipo_001
        '
        Me.optTipo_001.BackColor = System.Drawing.SystemColors.Control
        Me.optTipo_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTipo_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optTipo_001.Location = New System.Drawing.Point(73, 24)
        Me.optTipo_001.Name = "optTipo_001"
        Me.optTipo_001.Size = New System.Drawing.Size(68, 17)
        Me.optTipo_001.TabIndex = 5
        Me.optTipo_001.TabStop = True
        Me.optTipo_001.Text = "Flexível"
        Me.optTipo_001.UseVisualStyleBackColor = False
        '
        'chkVIP
        '
        Me.chkVIP.BackColor = System.Drawing.SystemColors.Control
        Me.chkVIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVIP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVIP.Location = New System.Drawing.Point(12, 48)
        Me.chkVIP.Name = "chkVIP"
        Me.chkVIP.Size = New System.Drawing.Size(52, 16)
        Me.chkVIP.TabIndex = 13
        Me.chkVIP.Text = "VIP"
        Me.chkVIP.UseVisualStyleBackColor = False
        '
        'cmdCracha
        '
        Me.cmdCracha.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCracha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCracha.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCracha.Location = New System.Drawing.Point(197, 18)
        Me.cmdCracha.Name = "cmdCracha"
        Me.cmdCracha.Size = New System.Drawing.Size(24, 22)
        Me.cmdCracha.TabIndex = 3
        Me.cmdCracha.Text = "..."
        Me.cmdCracha.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(12, 194)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(51, 13)
        Me.Label11.TabIndex = 52
        Me.Label11.Text = "Sindicato"
        '
        'lblSindicato
        '
        Me.lblSindicato.BackColor = System.Drawing.SystemColors.Control
        Me.lblSindicato.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.lblSindicato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSindicato.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblSindicato.Location = New System.Drawing.Point(92, 192)
        Me.lblSindicato.Name = "lblSindicato"
        Me.lblSindicato.Size = New System.Drawing.Size(389, 17)
        Me.lblSindicato.TabIndex = 51
        '
        'lblCargo
        '
        Me.lblCargo.BackColor = System.Drawing.SystemColors.Control
        Me.lblCargo.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.lblCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCargo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCargo.Location = New System.Drawing.Point(92, 168)
        Me.lblCargo.Name = "lblCargo"
        Me.lblCargo.Size = New System.Drawing.Size(389, 17)
        Me.lblCargo.TabIndex = 50
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(12, 170)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 49
        Me.Label2.Text = "Cargo"
        '
        'lblSituacao
        '
        Me.lblSituacao.BackColor = System.Drawing.SystemColors.Control
        Me.lblSituacao.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.lblSituacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSituacao.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblSituacao.Location = New System.Drawing.Point(92, 120)
        Me.lblSituacao.Name = "lblSituacao"
        Me.lblSituacao.Size = New System.Drawing.Size(153, 17)
        Me.lblSituacao.TabIndex = 37
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(12, 122)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 13)
        Me.Label8.TabIndex = 36
        Me.Label8.Text = "Situação"
        '
        'lblLotacao
        '
        Me.lblLotacao.BackColor = System.Drawing.SystemColors.Control
        Me.lblLotacao.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.lblLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLotacao.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblLotacao.Location = New System.Drawing.Point(92, 144)
        Me.lblLotacao.Name = "lblLotacao"
        Me.lblLotacao.Size = New System.Drawing.Size(389, 17)
        Me.lblLotacao.TabIndex = 30
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(12, 146)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 13)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "Lotação"
        '
        'lblNroPIS
        '
        Me.lblNroPIS.BackColor = System.Drawing.SystemColors.Control
        Me.lblNroPIS.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.lblNroPIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNroPIS.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblNroPIS.Location = New System.Drawing.Point(92, 96)
        Me.lblNroPIS.Name = "lblNroPIS"
        Me.lblNroPIS.Size = New System.Drawing.Size(153, 17)
        Me.lblNroPIS.TabIndex = 28
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(9, 97)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 13)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Número do PIS"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(7, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Crachá"
        '
        'lblCracha
        '
        Me.lblCracha.BackColor = System.Drawing.SystemColors.Control
        Me.lblCracha.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.lblCracha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCracha.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCracha.Location = New System.Drawing.Point(52, 19)
        Me.lblCracha.Name = "lblCracha"
        Me.lblCracha.Size = New System.Drawing.Size(141, 20)
        Me.lblCracha.TabIndex = 14
        Me.lblCracha.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me.CRTBAR1.Size = New System.Drawing.Size(508, 39)
        Me.CRTBAR1.TabIndex = 11
        '
        'picTitulo
        '
        Me.picTitulo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.picTitulo.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.picTitulo.Controls.Add(Me.lblTitulo)
        Me.picTitulo.Controls.Add(Me.lblSubtitulo)
        Me.picTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.picTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picTitulo.Location = New System.Drawing.Point(0, 0)
        Me.picTitulo.Name = "picTitulo"
        Me.picTitulo.Size = New System.Drawing.Size(508, 49)
        Me.picTitulo.TabIndex = 8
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
        Me.lblTitulo.Size = New System.Drawing.Size(123, 13)
        Me.lblTitulo.TabIndex = 10
        Me.lblTitulo.Text = "Cadastro de Pessoal"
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
        Me.lblSubtitulo.Size = New System.Drawing.Size(279, 13)
        Me.lblSubtitulo.TabIndex = 9
        Me.lblSubtitulo.Text = "Extensão do Cadastro de Pessoal para controle de ponto."
        '
        'CRMATR1
        '
        Me.CRMATR1.AutoRedraw = True
        Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(0, 112)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR1.Name = "CRMATR1"
        Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR1.Size = New System.Drawing.Size(503, 76)
        Me.CRMATR1.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(300, 92)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 13)
        Me.Label7.TabIndex = 33
        Me.Label7.Text = "Busca pelo PIS"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 92)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(97, 13)
        Me.Label6.TabIndex = 31
        Me.Label6.Text = "Busca pelo Crachá"
        '
        'f77CadPessoa
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(508, 579)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.picTitulo)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.cmdBuscaPIS)
        Me.Controls.Add(Me.txNroPIS)
        Me.Controls.Add(Me.cmdBuscaCracha)
        Me.Controls.Add(Me.txCracha)
        Me.Controls.Add(Me.frEdicao)
        Me.Controls.Add(Me.CRMATR1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.HelpContextID = 200101000
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77CadPessoa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastros"
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frEdicao.ResumeLayout(False)
        Me.frEdicao.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.frHorario.ResumeLayout(False)
        Me.frHorario.PerformLayout()
        Me.frTipoPonto.ResumeLayout(False)
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picTitulo.ResumeLayout(False)
        Me.picTitulo.PerformLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents cmdBuscaPIS As VBLibrary.VB6CommandButton
    Public WithEvents txNroPIS As VBLibrary.VB6TextBox
    Public WithEvents cmdBuscaCracha As VBLibrary.VB6CommandButton
    Public WithEvents txCracha As VBLibrary.VB6TextBox
    Public WithEvents frEdicao As VBLibrary.VB6Frame
    Public WithEvents chkMarcaIntervalo As VBLibrary.VB6CheckBox
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents chkTurnoUnico As VBLibrary.VB6CheckBox
    Public WithEvents chkCompensatoria As VBLibrary.VB6CheckBox
    Public WithEvents chkIntervPreAssinalado As VBLibrary.VB6CheckBox
    Public WithEvents cmdAlteraHorario As VBLibrary.VB6CommandButton
    Public WithEvents txCodHorario As VBLibrary.VB6TextBox
    Public WithEvents lblDescGrupo As VBLibrary.VB6Label
    Public WithEvents lblGrupo As VBLibrary.VB6Label
    Public WithEvents Label9 As VBLibrary.VB6Label
    Public WithEvents lblCHDia As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents lblTipoCiclo As VBLibrary.VB6Label
    Public WithEvents Label12 As VBLibrary.VB6Label
    Public WithEvents txCHSemanal As VBLibrary.VB6Label
    Public WithEvents Label46 As VBLibrary.VB6Label
    Public WithEvents txCHMensal As VBLibrary.VB6Label
    Public WithEvents Label47 As VBLibrary.VB6Label
    Public WithEvents lblHorar As VBLibrary.VB6Label
    Public WithEvents Label19 As VBLibrary.VB6Label
    Public WithEvents frHorario As VBLibrary.VB6Frame
    Public WithEvents cmdBuscaEscalas As VBLibrary.VB6CommandButton
    Public WithEvents txCodEscala As VBLibrary.VB6TextBox
    Public WithEvents optHorario_000 As VBLibrary.VB6OptionButton
    Public WithEvents optHorario_001 As VBLibrary.VB6OptionButton
    Public WithEvents frTipoPonto As VBLibrary.VB6Frame
    Public WithEvents optTipo_002 As VBLibrary.VB6OptionButton
    Public WithEvents optTipo_000 As VBLibrary.VB6OptionButton
    Public WithEvents optTipo_001 As VBLibrary.VB6OptionButton
    Public WithEvents chkVIP As VBLibrary.VB6CheckBox
    Public WithEvents cmdCracha As VBLibrary.VB6CommandButton
    Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents lblSindicato As VBLibrary.VB6Label
    Public WithEvents lblCargo As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents lblSituacao As VBLibrary.VB6Label
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents lblLotacao As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents lblNroPIS As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents lblCracha As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents picTitulo As VBLibrary.VB6PictureBox
    Public WithEvents lblTitulo As VBLibrary.VB6Label
    Public WithEvents lblSubtitulo As VBLibrary.VB6Label
    Public WithEvents CRMATR1 As CRSelMat80.CRMATR
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents chkGeolocalizacao As VBLibrary.VB6CheckBox
End Class
