<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77HorarioNucleo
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
	Me.Frame1 = New VBLibrary.VB6Frame
	Me.Frame4 = New VBLibrary.VB6Frame
	Me.mskSaidaInicio = New VBLibrary.VB6MaskEdBox
	Me.mskSaidaFim = New VBLibrary.VB6MaskEdBox
	Me.Label10 = New VBLibrary.VB6Label
	Me.Label9 = New VBLibrary.VB6Label
	Me.Frame3 = New VBLibrary.VB6Frame
	Me.mskIntInicio = New VBLibrary.VB6MaskEdBox
	Me.mskIntFim = New VBLibrary.VB6MaskEdBox
	Me.mskIntMin = New VBLibrary.VB6MaskEdBox
	Me.mskIntMax = New VBLibrary.VB6MaskEdBox
	Me.Label11 = New VBLibrary.VB6Label
	Me.Label8 = New VBLibrary.VB6Label
	Me.Label6 = New VBLibrary.VB6Label
	Me.Label5 = New VBLibrary.VB6Label
	Me.Frame2 = New VBLibrary.VB6Frame
	Me.mskEntInicio = New VBLibrary.VB6MaskEdBox
	Me.mskEntFim = New VBLibrary.VB6MaskEdBox
	Me.Label2 = New VBLibrary.VB6Label
	Me.Label1 = New VBLibrary.VB6Label
	Me.frJornada = New VBLibrary.VB6Frame
	Me.txNT1E = New VBLibrary.VB6MaskEdBox
	Me.txNT1S = New VBLibrary.VB6MaskEdBox
	Me.txNT2E = New VBLibrary.VB6MaskEdBox
	Me.txNT2S = New VBLibrary.VB6MaskEdBox
	Me.Label3 = New VBLibrary.VB6Label
	Me.Label4 = New VBLibrary.VB6Label
	Me.Label7 = New VBLibrary.VB6Label
	Me.lblHorario = New VBLibrary.VB6Label
	Me.Line1 = New VBLibrary.VB6Line
	Me.picTitulo = New VBLibrary.VB6PictureBox
	Me.lblTitulo = New VBLibrary.VB6Label
	Me.lblSubtitulo = New VBLibrary.VB6Label
	Me.CRTBAR1 = New CRToolBar80.CRTBAR
	Me.Frame1.SuspendLayout
	Me.Frame4.SuspendLayout
	Me.Frame3.SuspendLayout
	Me.Frame2.SuspendLayout
	Me.frJornada.SuspendLayout
	CType(Me.Line1,System.ComponentModel.ISupportInitialize).BeginInit
	CType(Me.picTitulo,System.ComponentModel.ISupportInitialize).BeginInit
	Me.picTitulo.SuspendLayout
	CType(Me.CRTBAR1,System.ComponentModel.ISupportInitialize).BeginInit
	Me.SuspendLayout
	'
	'Frame1
	'
	Me.Frame1.BackColor = System.Drawing.SystemColors.Control
	Me.Frame1.Controls.Add(Me.Frame4)
	Me.Frame1.Controls.Add(Me.Frame3)
	Me.Frame1.Controls.Add(Me.Frame2)
	Me.Frame1.Controls.Add(Me.frJornada)
	Me.Frame1.Controls.Add(Me.lblHorario)
	Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
	Me.Frame1.Location = New System.Drawing.Point(10, 96)
	Me.Frame1.Name = "Frame1"
	Me.Frame1.Size = New System.Drawing.Size(433, 265)
	Me.Frame1.TabIndex = 12
	Me.Frame1.TabStop = false
	Me.Frame1.Text = "Horário"
	'
	'Frame4
	'
	Me.Frame4.BackColor = System.Drawing.SystemColors.Control
	Me.Frame4.Controls.Add(Me.mskSaidaInicio)
	Me.Frame4.Controls.Add(Me.mskSaidaFim)
	Me.Frame4.Controls.Add(Me.Label10)
	Me.Frame4.Controls.Add(Me.Label9)
	Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
	Me.Frame4.Location = New System.Drawing.Point(288, 104)
	Me.Frame4.Name = "Frame4"
	Me.Frame4.Size = New System.Drawing.Size(121, 81)
	Me.Frame4.TabIndex = 23
	Me.Frame4.TabStop = false
	Me.Frame4.Text = "Saída"
	'
	'mskSaidaInicio
	'
	Me.mskSaidaInicio.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
	Me.mskSaidaInicio.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
	Me.mskSaidaInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.mskSaidaInicio.HidePromptOnLeave = true
	Me.mskSaidaInicio.Location = New System.Drawing.Point(56, 24)
	Me.mskSaidaInicio.Mask = "##:##"
	Me.mskSaidaInicio.Name = "mskSaidaInicio"
	Me.mskSaidaInicio.ResetOnPrompt = false
	Me.mskSaidaInicio.ResetOnSpace = false
	Me.mskSaidaInicio.Size = New System.Drawing.Size(41, 20)
	Me.mskSaidaInicio.TabIndex = 6
	Me.mskSaidaInicio.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
	'
	'mskSaidaFim
	'
	Me.mskSaidaFim.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
	Me.mskSaidaFim.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
	Me.mskSaidaFim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.mskSaidaFim.HidePromptOnLeave = true
	Me.mskSaidaFim.Location = New System.Drawing.Point(56, 48)
	Me.mskSaidaFim.Mask = "##:##"
	Me.mskSaidaFim.Name = "mskSaidaFim"
	Me.mskSaidaFim.ResetOnPrompt = false
	Me.mskSaidaFim.ResetOnSpace = false
	Me.mskSaidaFim.Size = New System.Drawing.Size(41, 20)
	Me.mskSaidaFim.TabIndex = 7
	Me.mskSaidaFim.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
	'
	'Label10
	'
	Me.Label10.BackColor = System.Drawing.SystemColors.Control
	Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
	Me.Label10.Location = New System.Drawing.Point(16, 48)
	Me.Label10.Name = "Label10"
	Me.Label10.Size = New System.Drawing.Size(34, 17)
	Me.Label10.TabIndex = 29
	Me.Label10.Text = "Fim"
	'
	'Label9
	'
	Me.Label9.BackColor = System.Drawing.SystemColors.Control
	Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
	Me.Label9.Location = New System.Drawing.Point(16, 24)
	Me.Label9.Name = "Label9"
	Me.Label9.Size = New System.Drawing.Size(38, 17)
	Me.Label9.TabIndex = 28
	Me.Label9.Text = "Início"
	'
	'Frame3
	'
	Me.Frame3.BackColor = System.Drawing.SystemColors.Control
	Me.Frame3.Controls.Add(Me.mskIntInicio)
	Me.Frame3.Controls.Add(Me.mskIntFim)
	Me.Frame3.Controls.Add(Me.mskIntMin)
	Me.Frame3.Controls.Add(Me.mskIntMax)
	Me.Frame3.Controls.Add(Me.Label11)
	Me.Frame3.Controls.Add(Me.Label8)
	Me.Frame3.Controls.Add(Me.Label6)
	Me.Frame3.Controls.Add(Me.Label5)
	Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
	Me.Frame3.Location = New System.Drawing.Point(152, 104)
	Me.Frame3.Name = "Frame3"
	Me.Frame3.Size = New System.Drawing.Size(121, 145)
	Me.Frame3.TabIndex = 22
	Me.Frame3.TabStop = false
	Me.Frame3.Text = "Intervalo"
	'
	'mskIntInicio
	'
	Me.mskIntInicio.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
	Me.mskIntInicio.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
	Me.mskIntInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.mskIntInicio.HidePromptOnLeave = true
	Me.mskIntInicio.Location = New System.Drawing.Point(56, 24)
	Me.mskIntInicio.Mask = "##:##"
	Me.mskIntInicio.Name = "mskIntInicio"
	Me.mskIntInicio.ResetOnPrompt = false
	Me.mskIntInicio.ResetOnSpace = false
	Me.mskIntInicio.Size = New System.Drawing.Size(41, 20)
	Me.mskIntInicio.TabIndex = 2
	Me.mskIntInicio.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
	'
	'mskIntFim
	'
	Me.mskIntFim.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
	Me.mskIntFim.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
	Me.mskIntFim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.mskIntFim.HidePromptOnLeave = true
	Me.mskIntFim.Location = New System.Drawing.Point(56, 48)
	Me.mskIntFim.Mask = "##:##"
	Me.mskIntFim.Name = "mskIntFim"
	Me.mskIntFim.ResetOnPrompt = false
	Me.mskIntFim.ResetOnSpace = false
	Me.mskIntFim.Size = New System.Drawing.Size(41, 20)
	Me.mskIntFim.TabIndex = 3
	Me.mskIntFim.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
	'
	'mskIntMin
	'
	Me.mskIntMin.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
	Me.mskIntMin.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
	Me.mskIntMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.mskIntMin.HidePromptOnLeave = true
	Me.mskIntMin.Location = New System.Drawing.Point(56, 88)
	Me.mskIntMin.Mask = "##:##"
	Me.mskIntMin.Name = "mskIntMin"
	Me.mskIntMin.ResetOnPrompt = false
	Me.mskIntMin.ResetOnSpace = false
	Me.mskIntMin.Size = New System.Drawing.Size(41, 20)
	Me.mskIntMin.TabIndex = 4
	Me.mskIntMin.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
	'
	'mskIntMax
	'
	Me.mskIntMax.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
	Me.mskIntMax.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
	Me.mskIntMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.mskIntMax.HidePromptOnLeave = true
	Me.mskIntMax.Location = New System.Drawing.Point(56, 112)
	Me.mskIntMax.Mask = "##:##"
	Me.mskIntMax.Name = "mskIntMax"
	Me.mskIntMax.ResetOnPrompt = false
	Me.mskIntMax.ResetOnSpace = false
	Me.mskIntMax.Size = New System.Drawing.Size(41, 20)
	Me.mskIntMax.TabIndex = 5
	Me.mskIntMax.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
	'
	'Label11
	'
	Me.Label11.BackColor = System.Drawing.SystemColors.Control
	Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
	Me.Label11.Location = New System.Drawing.Point(16, 112)
	Me.Label11.Name = "Label11"
	Me.Label11.Size = New System.Drawing.Size(34, 17)
	Me.Label11.TabIndex = 31
	Me.Label11.Text = "Máx."
	'
	'Label8
	'
	Me.Label8.BackColor = System.Drawing.SystemColors.Control
	Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
	Me.Label8.Location = New System.Drawing.Point(16, 88)
	Me.Label8.Name = "Label8"
	Me.Label8.Size = New System.Drawing.Size(36, 17)
	Me.Label8.TabIndex = 30
	Me.Label8.Text = "Min."
	'
	'Label6
	'
	Me.Label6.BackColor = System.Drawing.SystemColors.Control
	Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
	Me.Label6.Location = New System.Drawing.Point(16, 48)
	Me.Label6.Name = "Label6"
	Me.Label6.Size = New System.Drawing.Size(29, 17)
	Me.Label6.TabIndex = 27
	Me.Label6.Text = "Fim"
	'
	'Label5
	'
	Me.Label5.BackColor = System.Drawing.SystemColors.Control
	Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
	Me.Label5.Location = New System.Drawing.Point(16, 24)
	Me.Label5.Name = "Label5"
	Me.Label5.Size = New System.Drawing.Size(37, 17)
	Me.Label5.TabIndex = 26
	Me.Label5.Text = "Início"
	'
	'Frame2
	'
	Me.Frame2.BackColor = System.Drawing.SystemColors.Control
	Me.Frame2.Controls.Add(Me.mskEntInicio)
	Me.Frame2.Controls.Add(Me.mskEntFim)
	Me.Frame2.Controls.Add(Me.Label2)
	Me.Frame2.Controls.Add(Me.Label1)
	Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
	Me.Frame2.Location = New System.Drawing.Point(16, 104)
	Me.Frame2.Name = "Frame2"
	Me.Frame2.Size = New System.Drawing.Size(121, 81)
	Me.Frame2.TabIndex = 21
	Me.Frame2.TabStop = false
	Me.Frame2.Text = "Entrada"
	'
	'mskEntInicio
	'
	Me.mskEntInicio.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
	Me.mskEntInicio.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
	Me.mskEntInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.mskEntInicio.HidePromptOnLeave = true
	Me.mskEntInicio.Location = New System.Drawing.Point(56, 24)
	Me.mskEntInicio.Mask = "##:##"
	Me.mskEntInicio.Name = "mskEntInicio"
	Me.mskEntInicio.ResetOnPrompt = false
	Me.mskEntInicio.ResetOnSpace = false
	Me.mskEntInicio.Size = New System.Drawing.Size(41, 20)
	Me.mskEntInicio.TabIndex = 0
	Me.mskEntInicio.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
	'
	'mskEntFim
	'
	Me.mskEntFim.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
	Me.mskEntFim.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
	Me.mskEntFim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.mskEntFim.HidePromptOnLeave = true
	Me.mskEntFim.Location = New System.Drawing.Point(56, 48)
	Me.mskEntFim.Mask = "##:##"
	Me.mskEntFim.Name = "mskEntFim"
	Me.mskEntFim.ResetOnPrompt = false
	Me.mskEntFim.ResetOnSpace = false
	Me.mskEntFim.Size = New System.Drawing.Size(41, 20)
	Me.mskEntFim.TabIndex = 1
	Me.mskEntFim.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
	'
	'Label2
	'
	Me.Label2.BackColor = System.Drawing.SystemColors.Control
	Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
	Me.Label2.Location = New System.Drawing.Point(16, 49)
	Me.Label2.Name = "Label2"
	Me.Label2.Size = New System.Drawing.Size(29, 17)
	Me.Label2.TabIndex = 25
	Me.Label2.Text = "Fim"
	'
	'Label1
	'
	Me.Label1.BackColor = System.Drawing.SystemColors.Control
	Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
	Me.Label1.Location = New System.Drawing.Point(16, 25)
	Me.Label1.Name = "Label1"
	Me.Label1.Size = New System.Drawing.Size(37, 17)
	Me.Label1.TabIndex = 24
	Me.Label1.Text = "Início"
	'
	'frJornada
	'
	Me.frJornada.BackColor = System.Drawing.SystemColors.Control
	Me.frJornada.Controls.Add(Me.txNT1E)
	Me.frJornada.Controls.Add(Me.txNT1S)
	Me.frJornada.Controls.Add(Me.txNT2E)
	Me.frJornada.Controls.Add(Me.txNT2S)
	Me.frJornada.Controls.Add(Me.Label3)
	Me.frJornada.Controls.Add(Me.Label4)
	Me.frJornada.Controls.Add(Me.Label7)
	Me.frJornada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.frJornada.ForeColor = System.Drawing.SystemColors.ControlText
	Me.frJornada.Location = New System.Drawing.Point(16, 48)
	Me.frJornada.Name = "frJornada"
	Me.frJornada.Size = New System.Drawing.Size(393, 45)
	Me.frJornada.TabIndex = 13
	Me.frJornada.TabStop = false
	Me.frJornada.Text = "Jornada"
	'
	'txNT1E
	'
	Me.txNT1E.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
	Me.txNT1E.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
	Me.txNT1E.Enabled = false
	Me.txNT1E.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.txNT1E.HidePromptOnLeave = true
	Me.txNT1E.Location = New System.Drawing.Point(84, 16)
	Me.txNT1E.Mask = "##:##"
	Me.txNT1E.Name = "txNT1E"
	Me.txNT1E.ResetOnPrompt = false
	Me.txNT1E.ResetOnSpace = false
	Me.txNT1E.Size = New System.Drawing.Size(41, 20)
	Me.txNT1E.TabIndex = 14
	Me.txNT1E.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
	'
	'txNT1S
	'
	Me.txNT1S.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
	Me.txNT1S.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
	Me.txNT1S.Enabled = false
	Me.txNT1S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.txNT1S.HidePromptOnLeave = true
	Me.txNT1S.Location = New System.Drawing.Point(148, 16)
	Me.txNT1S.Mask = "##:##"
	Me.txNT1S.Name = "txNT1S"
	Me.txNT1S.ResetOnPrompt = false
	Me.txNT1S.ResetOnSpace = false
	Me.txNT1S.Size = New System.Drawing.Size(41, 20)
	Me.txNT1S.TabIndex = 15
	Me.txNT1S.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
	'
	'txNT2E
	'
	Me.txNT2E.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
	Me.txNT2E.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
	Me.txNT2E.Enabled = false
	Me.txNT2E.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.txNT2E.HidePromptOnLeave = true
	Me.txNT2E.Location = New System.Drawing.Point(220, 16)
	Me.txNT2E.Mask = "##:##"
	Me.txNT2E.Name = "txNT2E"
	Me.txNT2E.ResetOnPrompt = false
	Me.txNT2E.ResetOnSpace = false
	Me.txNT2E.Size = New System.Drawing.Size(41, 20)
	Me.txNT2E.TabIndex = 16
	Me.txNT2E.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
	'
	'txNT2S
	'
	Me.txNT2S.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
	Me.txNT2S.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
	Me.txNT2S.Enabled = false
	Me.txNT2S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.txNT2S.HidePromptOnLeave = true
	Me.txNT2S.Location = New System.Drawing.Point(284, 16)
	Me.txNT2S.Mask = "##:##"
	Me.txNT2S.Name = "txNT2S"
	Me.txNT2S.ResetOnPrompt = false
	Me.txNT2S.ResetOnSpace = false
	Me.txNT2S.Size = New System.Drawing.Size(41, 20)
	Me.txNT2S.TabIndex = 17
	Me.txNT2S.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
	'
	'Label3
	'
	Me.Label3.AutoSize = true
	Me.Label3.BackColor = System.Drawing.SystemColors.Control
	Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
	Me.Label3.Location = New System.Drawing.Point(128, 20)
	Me.Label3.Name = "Label3"
	Me.Label3.Size = New System.Drawing.Size(18, 13)
	Me.Label3.TabIndex = 20
	Me.Label3.Text = "às"
	'
	'Label4
	'
	Me.Label4.AutoSize = true
	Me.Label4.BackColor = System.Drawing.SystemColors.Control
	Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
	Me.Label4.Location = New System.Drawing.Point(264, 20)
	Me.Label4.Name = "Label4"
	Me.Label4.Size = New System.Drawing.Size(18, 13)
	Me.Label4.TabIndex = 19
	Me.Label4.Text = "às"
	'
	'Label7
	'
	Me.Label7.AutoSize = true
	Me.Label7.BackColor = System.Drawing.SystemColors.Control
	Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
	Me.Label7.Location = New System.Drawing.Point(200, 20)
	Me.Label7.Name = "Label7"
	Me.Label7.Size = New System.Drawing.Size(12, 13)
	Me.Label7.TabIndex = 18
	Me.Label7.Text = "/"
	'
	'lblHorario
	'
	Me.lblHorario.BackColor = System.Drawing.SystemColors.Control
	Me.lblHorario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.lblHorario.ForeColor = System.Drawing.Color.Blue
	Me.lblHorario.Location = New System.Drawing.Point(16, 24)
	Me.lblHorario.Name = "lblHorario"
	Me.lblHorario.Size = New System.Drawing.Size(393, 17)
	Me.lblHorario.TabIndex = 32
	Me.lblHorario.Text = "Label12"
	'
	'Line1
	'
	Me.Line1.Container = Me.Frame3
	Me.Line1.Name = "Line1"
	Me.Line1.Name6 = "Line1"
	Me.Line1.ParentForm = Me
	Me.Line1.X1 = 240!
	Me.Line1.X2 = 1680!
	Me.Line1.Y1 = 1140!
	Me.Line1.Y2 = 1140!
	'
	'picTitulo
	'
	Me.picTitulo.BackColor = System.Drawing.SystemColors.HighlightText
	Me.picTitulo.BorderStyle = VBLibrary.VB6BorderStyleConstants.VB6bsFixedSingle
	Me.picTitulo.Controls.Add(Me.lblTitulo)
	Me.picTitulo.Controls.Add(Me.lblSubtitulo)
	Me.picTitulo.Dock = System.Windows.Forms.DockStyle.Top
	Me.picTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.picTitulo.ForeColor = System.Drawing.SystemColors.ControlText
	Me.picTitulo.Location = New System.Drawing.Point(0, 0)
	Me.picTitulo.Name = "picTitulo"
	Me.picTitulo.Size = New System.Drawing.Size(454, 49)
	Me.picTitulo.TabIndex = 9
	'
	'lblTitulo
	'
	Me.lblTitulo.AutoSize = true
	Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
	Me.lblTitulo.BackStyle = VBLibrary.VB6BackStyleConstants.VB6TransparentBackStyle
	Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlText
	Me.lblTitulo.Location = New System.Drawing.Point(12, 8)
	Me.lblTitulo.Name = "lblTitulo"
	Me.lblTitulo.Size = New System.Drawing.Size(136, 13)
	Me.lblTitulo.TabIndex = 11
	Me.lblTitulo.Text = "Tolerâncias do Horário"
	'
	'lblSubtitulo
	'
	Me.lblSubtitulo.AutoSize = true
	Me.lblSubtitulo.BackColor = System.Drawing.SystemColors.Control
	Me.lblSubtitulo.BackStyle = VBLibrary.VB6BackStyleConstants.VB6TransparentBackStyle
	Me.lblSubtitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.lblSubtitulo.ForeColor = System.Drawing.SystemColors.ControlText
	Me.lblSubtitulo.Location = New System.Drawing.Point(28, 28)
	Me.lblSubtitulo.Name = "lblSubtitulo"
	Me.lblSubtitulo.Size = New System.Drawing.Size(302, 13)
	Me.lblSubtitulo.TabIndex = 10
	Me.lblSubtitulo.Text = "Tolerâncias do Horário selecionado (Somente Horário Núcleo)."
	'
	'CRTBAR1
	'
	Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
	Me.CRTBAR1.AutoRedraw = true
	Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
	Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
	Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
	Me.CRTBAR1.Name = "CRTBAR1"
	Me.CRTBAR1.Size = New System.Drawing.Size(454, 39)
	Me.CRTBAR1.TabIndex = 8
	'
	'f77HorarioNucleo
	'
	Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
	Me.AutoSize = true
	Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
	Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
	Me.ClientSize = New System.Drawing.Size(454, 373)
	Me.Controls.Add(Me.CRTBAR1)
	Me.Controls.Add(Me.picTitulo)
	Me.Controls.Add(Me.Frame1)
	Me.Location = New System.Drawing.Point(0, 4)
	Me.MaxButton = false
	Me.MDIChild = true
	Me.MinButton = false
	Me.MinimizeBox = false
	Me.Name = "f77HorarioNucleo"
	Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
	Me.Text = "Horário"
	Me.Frame1.ResumeLayout(false)
	Me.Frame4.ResumeLayout(false)
	Me.Frame4.PerformLayout
	Me.Frame3.ResumeLayout(false)
	Me.Frame3.PerformLayout
	Me.Frame2.ResumeLayout(false)
	Me.Frame2.PerformLayout
	Me.frJornada.ResumeLayout(false)
	Me.frJornada.PerformLayout
	CType(Me.Line1,System.ComponentModel.ISupportInitialize).EndInit
	CType(Me.picTitulo,System.ComponentModel.ISupportInitialize).EndInit
	Me.picTitulo.ResumeLayout(false)
	Me.picTitulo.PerformLayout
	CType(Me.CRTBAR1,System.ComponentModel.ISupportInitialize).EndInit
	Me.ResumeLayout(false)

End Sub
	Public WithEvents Frame1 As VBLibrary.VB6Frame
	Public WithEvents Frame4 As VBLibrary.VB6Frame
	Public WithEvents mskSaidaInicio As VBLibrary.VB6MaskEdBox
	Public WithEvents mskSaidaFim As VBLibrary.VB6MaskEdBox
	Public WithEvents Label10 As VBLibrary.VB6Label
	Public WithEvents Label9 As VBLibrary.VB6Label
	Public WithEvents Frame3 As VBLibrary.VB6Frame
	Public WithEvents mskIntInicio As VBLibrary.VB6MaskEdBox
	Public WithEvents mskIntFim As VBLibrary.VB6MaskEdBox
	Public WithEvents mskIntMin As VBLibrary.VB6MaskEdBox
	Public WithEvents mskIntMax As VBLibrary.VB6MaskEdBox
	Public WithEvents Label11 As VBLibrary.VB6Label
	Public WithEvents Label8 As VBLibrary.VB6Label
	Public WithEvents Line1 As VBLibrary.VB6Line
	Public WithEvents Label6 As VBLibrary.VB6Label
	Public WithEvents Label5 As VBLibrary.VB6Label
	Public WithEvents Frame2 As VBLibrary.VB6Frame
	Public WithEvents mskEntInicio As VBLibrary.VB6MaskEdBox
	Public WithEvents mskEntFim As VBLibrary.VB6MaskEdBox
	Public WithEvents Label2 As VBLibrary.VB6Label
	Public WithEvents Label1 As VBLibrary.VB6Label
	Public WithEvents frJornada As VBLibrary.VB6Frame
	Public WithEvents txNT1E As VBLibrary.VB6MaskEdBox
	Public WithEvents txNT1S As VBLibrary.VB6MaskEdBox
	Public WithEvents txNT2E As VBLibrary.VB6MaskEdBox
	Public WithEvents txNT2S As VBLibrary.VB6MaskEdBox
	Public WithEvents Label3 As VBLibrary.VB6Label
	Public WithEvents Label4 As VBLibrary.VB6Label
	Public WithEvents Label7 As VBLibrary.VB6Label
	Public WithEvents lblHorario As VBLibrary.VB6Label
	Public WithEvents picTitulo As VBLibrary.VB6PictureBox
	Public WithEvents lblTitulo As VBLibrary.VB6Label
	Public WithEvents lblSubtitulo As VBLibrary.VB6Label
	Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
End Class
