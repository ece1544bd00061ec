<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F77CalculadoraNew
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
        Me.components = New System.ComponentModel.Container()
        Me.Intervalo_001 = New VBLibrary.VB6Frame()
        Me.cmdSinal_006 = New VBLibrary.VB6CommandButton()
        Me.cmdSinal_005 = New VBLibrary.VB6CommandButton()
        Me.cmdSinal_004 = New VBLibrary.VB6CommandButton()
        Me.cmdSinal_003 = New VBLibrary.VB6CommandButton()
        Me.cmdSinal_002 = New VBLibrary.VB6CommandButton()
        Me.cmdSinal_001 = New VBLibrary.VB6CommandButton()
        Me.prod1_001 = New VBLibrary.VB6MaskEdBox()
        Me.prod2_001 = New VBLibrary.VB6MaskEdBox()
        Me.result_001 = New VBLibrary.VB6MaskEdBox()
        Me.prod1_002 = New VBLibrary.VB6MaskEdBox()
        Me.prod2_002 = New VBLibrary.VB6MaskEdBox()
        Me.result_002 = New VBLibrary.VB6MaskEdBox()
        Me.prod1_003 = New VBLibrary.VB6MaskEdBox()
        Me.prod2_003 = New VBLibrary.VB6MaskEdBox()
        Me.result_003 = New VBLibrary.VB6MaskEdBox()
        Me.prod1_004 = New VBLibrary.VB6MaskEdBox()
        Me.prod2_004 = New VBLibrary.VB6MaskEdBox()
        Me.result_004 = New VBLibrary.VB6MaskEdBox()
        Me.prod1_005 = New VBLibrary.VB6MaskEdBox()
        Me.prod2_005 = New VBLibrary.VB6MaskEdBox()
        Me.result_005 = New VBLibrary.VB6MaskEdBox()
        Me.prod1_006 = New VBLibrary.VB6MaskEdBox()
        Me.prod2_006 = New VBLibrary.VB6MaskEdBox()
        Me.result_006 = New VBLibrary.VB6MaskEdBox()
        Me.Label1_005 = New VBLibrary.VB6Label()
        Me.Label1_004 = New VBLibrary.VB6Label()
        Me.Label1_003 = New VBLibrary.VB6Label()
        Me.Label1_002 = New VBLibrary.VB6Label()
        Me.Label1_001 = New VBLibrary.VB6Label()
        Me.Label1_000 = New VBLibrary.VB6Label()
        Me.picTitulo = New VBLibrary.VB6PictureBox()
        Me.lblTitulo = New VBLibrary.VB6Label()
        Me.lblSubtitulo = New VBLibrary.VB6Label()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Intervalo_001.SuspendLayout()
        DirectCast(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picTitulo.SuspendLayout()
        DirectCast(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Intervalo_001
        '
        Me.Intervalo_001.BackColor = System.Drawing.SystemColors.Control
        Me.Intervalo_001.Controls.Add(Me.cmdSinal_006)
        Me.Intervalo_001.Controls.Add(Me.cmdSinal_005)
        Me.Intervalo_001.Controls.Add(Me.cmdSinal_004)
        Me.Intervalo_001.Controls.Add(Me.cmdSinal_003)
        Me.Intervalo_001.Controls.Add(Me.cmdSinal_002)
        Me.Intervalo_001.Controls.Add(Me.cmdSinal_001)
        Me.Intervalo_001.Controls.Add(Me.prod1_001)
        Me.Intervalo_001.Controls.Add(Me.prod2_001)
        Me.Intervalo_001.Controls.Add(Me.result_001)
        Me.Intervalo_001.Controls.Add(Me.prod1_002)
        Me.Intervalo_001.Controls.Add(Me.prod2_002)
        Me.Intervalo_001.Controls.Add(Me.result_002)
        Me.Intervalo_001.Controls.Add(Me.prod1_003)
        Me.Intervalo_001.Controls.Add(Me.prod2_003)
        Me.Intervalo_001.Controls.Add(Me.result_003)
        Me.Intervalo_001.Controls.Add(Me.prod1_004)
        Me.Intervalo_001.Controls.Add(Me.prod2_004)
        Me.Intervalo_001.Controls.Add(Me.result_004)
        Me.Intervalo_001.Controls.Add(Me.prod1_005)
        Me.Intervalo_001.Controls.Add(Me.prod2_005)
        Me.Intervalo_001.Controls.Add(Me.result_005)
        Me.Intervalo_001.Controls.Add(Me.prod1_006)
        Me.Intervalo_001.Controls.Add(Me.prod2_006)
        Me.Intervalo_001.Controls.Add(Me.result_006)
        Me.Intervalo_001.Controls.Add(Me.Label1_005)
        Me.Intervalo_001.Controls.Add(Me.Label1_004)
        Me.Intervalo_001.Controls.Add(Me.Label1_003)
        Me.Intervalo_001.Controls.Add(Me.Label1_002)
        Me.Intervalo_001.Controls.Add(Me.Label1_001)
        Me.Intervalo_001.Controls.Add(Me.Label1_000)
        Me.Intervalo_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Intervalo_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Intervalo_001.Location = New System.Drawing.Point(8, 96)
        Me.Intervalo_001.Name = "Intervalo_001"
        Me.Intervalo_001.Size = New System.Drawing.Size(265, 193)
        Me.Intervalo_001.TabIndex = 22
        Me.Intervalo_001.TabStop = False
        Me.Intervalo_001.Text = "Intervalos"
        '
        'cmdSinal_006
        '
        Me.cmdSinal_006.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSinal_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSinal_006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSinal_006.Location = New System.Drawing.Point(77, 151)
        Me.cmdSinal_006.Name = "cmdSinal_006"
        Me.cmdSinal_006.Size = New System.Drawing.Size(29, 24)
        Me.cmdSinal_006.TabIndex = 16
        Me.cmdSinal_006.Text = "-"
        Me.cmdSinal_006.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdSinal_006.UseVisualStyleBackColor = False
        '
        'cmdSinal_005
        '
        Me.cmdSinal_005.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSinal_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSinal_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSinal_005.Location = New System.Drawing.Point(77, 127)
        Me.cmdSinal_005.Name = "cmdSinal_005"
        Me.cmdSinal_005.Size = New System.Drawing.Size(29, 24)
        Me.cmdSinal_005.TabIndex = 13
        Me.cmdSinal_005.Text = "-"
        Me.cmdSinal_005.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdSinal_005.UseVisualStyleBackColor = False
        '
        'cmdSinal_004
        '
        Me.cmdSinal_004.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSinal_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSinal_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSinal_004.Location = New System.Drawing.Point(77, 103)
        Me.cmdSinal_004.Name = "cmdSinal_004"
        Me.cmdSinal_004.Size = New System.Drawing.Size(29, 24)
        Me.cmdSinal_004.TabIndex = 10
        Me.cmdSinal_004.Text = "-"
        Me.cmdSinal_004.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdSinal_004.UseVisualStyleBackColor = False
        '
        'cmdSinal_003
        '
        Me.cmdSinal_003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSinal_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSinal_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSinal_003.Location = New System.Drawing.Point(77, 79)
        Me.cmdSinal_003.Name = "cmdSinal_003"
        Me.cmdSinal_003.Size = New System.Drawing.Size(29, 24)
        Me.cmdSinal_003.TabIndex = 7
        Me.cmdSinal_003.Text = "-"
        Me.cmdSinal_003.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdSinal_003.UseVisualStyleBackColor = False
        '
        'cmdSinal_002
        '
        Me.cmdSinal_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSinal_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSinal_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSinal_002.Location = New System.Drawing.Point(77, 55)
        Me.cmdSinal_002.Name = "cmdSinal_002"
        Me.cmdSinal_002.Size = New System.Drawing.Size(29, 24)
        Me.cmdSinal_002.TabIndex = 4
        Me.cmdSinal_002.Text = "-"
        Me.cmdSinal_002.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdSinal_002.UseVisualStyleBackColor = False
        '
        'cmdSinal_001
        '
        Me.cmdSinal_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSinal_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSinal_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSinal_001.Location = New System.Drawing.Point(77, 31)
        Me.cmdSinal_001.Name = "cmdSinal_001"
        Me.cmdSinal_001.Size = New System.Drawing.Size(29, 23)
        Me.cmdSinal_001.TabIndex = 1
        Me.cmdSinal_001.Text = "-"
        Me.cmdSinal_001.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdSinal_001.UseVisualStyleBackColor = False
        '
        'prod1_001
        '
        Me.prod1_001.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.prod1_001.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.prod1_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prod1_001.HidePromptOnLeave = True
        Me.prod1_001.Location = New System.Drawing.Point(24, 32)
        Me.prod1_001.Mask = "##:##"
        Me.prod1_001.Name = "prod1_001"
        Me.prod1_001.ResetOnPrompt = False
        Me.prod1_001.ResetOnSpace = False
        Me.prod1_001.Size = New System.Drawing.Size(49, 22)
        Me.prod1_001.TabIndex = 0
        Me.prod1_001.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'prod2_001
        '
        Me.prod2_001.AutoTab = True
        Me.prod2_001.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.prod2_001.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.prod2_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prod2_001.HidePromptOnLeave = True
        Me.prod2_001.Location = New System.Drawing.Point(112, 32)
        Me.prod2_001.Mask = "##:##"
        Me.prod2_001.Name = "prod2_001"
        Me.prod2_001.ResetOnPrompt = False
        Me.prod2_001.ResetOnSpace = False
        Me.prod2_001.Size = New System.Drawing.Size(49, 22)
        Me.prod2_001.TabIndex = 2
        Me.prod2_001.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'result_001
        '
        Me.result_001.AutoTab = True
        Me.result_001.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.result_001.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.result_001.Enabled = False
        Me.result_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.result_001.HidePromptOnLeave = True
        Me.result_001.Location = New System.Drawing.Point(192, 32)
        Me.result_001.Mask = "##:##"
        Me.result_001.Name = "result_001"
        Me.result_001.ResetOnPrompt = False
        Me.result_001.ResetOnSpace = False
        Me.result_001.Size = New System.Drawing.Size(49, 22)
        Me.result_001.TabIndex = 23
        Me.result_001.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'prod1_002
        '
        Me.prod1_002.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.prod1_002.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.prod1_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prod1_002.HidePromptOnLeave = True
        Me.prod1_002.Location = New System.Drawing.Point(24, 56)
        Me.prod1_002.Mask = "##:##"
        Me.prod1_002.Name = "prod1_002"
        Me.prod1_002.ResetOnPrompt = False
        Me.prod1_002.ResetOnSpace = False
        Me.prod1_002.Size = New System.Drawing.Size(49, 22)
        Me.prod1_002.TabIndex = 3
        Me.prod1_002.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'prod2_002
        '
        Me.prod2_002.AutoTab = True
        Me.prod2_002.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.prod2_002.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.prod2_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prod2_002.HidePromptOnLeave = True
        Me.prod2_002.Location = New System.Drawing.Point(112, 56)
        Me.prod2_002.Mask = "##:##"
        Me.prod2_002.Name = "prod2_002"
        Me.prod2_002.ResetOnPrompt = False
        Me.prod2_002.ResetOnSpace = False
        Me.prod2_002.Size = New System.Drawing.Size(49, 22)
        Me.prod2_002.TabIndex = 5
        Me.prod2_002.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'result_002
        '
        Me.result_002.AutoTab = True
        Me.result_002.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.result_002.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.result_002.Enabled = False
        Me.result_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.result_002.HidePromptOnLeave = True
        Me.result_002.Location = New System.Drawing.Point(192, 56)
        Me.result_002.Mask = "##:##"
        Me.result_002.Name = "result_002"
        Me.result_002.ResetOnPrompt = False
        Me.result_002.ResetOnSpace = False
        Me.result_002.Size = New System.Drawing.Size(49, 22)
        Me.result_002.TabIndex = 24
        Me.result_002.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'prod1_003
        '
        Me.prod1_003.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.prod1_003.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.prod1_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prod1_003.HidePromptOnLeave = True
        Me.prod1_003.Location = New System.Drawing.Point(24, 80)
        Me.prod1_003.Mask = "##:##"
        Me.prod1_003.Name = "prod1_003"
        Me.prod1_003.ResetOnPrompt = False
        Me.prod1_003.ResetOnSpace = False
        Me.prod1_003.Size = New System.Drawing.Size(49, 22)
        Me.prod1_003.TabIndex = 6
        Me.prod1_003.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'prod2_003
        '
        Me.prod2_003.AutoTab = True
        Me.prod2_003.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.prod2_003.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.prod2_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prod2_003.HidePromptOnLeave = True
        Me.prod2_003.Location = New System.Drawing.Point(112, 80)
        Me.prod2_003.Mask = "##:##"
        Me.prod2_003.Name = "prod2_003"
        Me.prod2_003.ResetOnPrompt = False
        Me.prod2_003.ResetOnSpace = False
        Me.prod2_003.Size = New System.Drawing.Size(49, 22)
        Me.prod2_003.TabIndex = 8
        Me.prod2_003.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'result_003
        '
        Me.result_003.AutoTab = True
        Me.result_003.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.result_003.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.result_003.Enabled = False
        Me.result_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.result_003.HidePromptOnLeave = True
        Me.result_003.Location = New System.Drawing.Point(192, 80)
        Me.result_003.Mask = "##:##"
        Me.result_003.Name = "result_003"
        Me.result_003.ResetOnPrompt = False
        Me.result_003.ResetOnSpace = False
        Me.result_003.Size = New System.Drawing.Size(49, 22)
        Me.result_003.TabIndex = 25
        Me.result_003.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'prod1_004
        '
        Me.prod1_004.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.prod1_004.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.prod1_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prod1_004.HidePromptOnLeave = True
        Me.prod1_004.Location = New System.Drawing.Point(24, 104)
        Me.prod1_004.Mask = "##:##"
        Me.prod1_004.Name = "prod1_004"
        Me.prod1_004.ResetOnPrompt = False
        Me.prod1_004.ResetOnSpace = False
        Me.prod1_004.Size = New System.Drawing.Size(49, 22)
        Me.prod1_004.TabIndex = 9
        Me.prod1_004.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'prod2_004
        '
        Me.prod2_004.AutoTab = True
        Me.prod2_004.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.prod2_004.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.prod2_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prod2_004.HidePromptOnLeave = True
        Me.prod2_004.Location = New System.Drawing.Point(112, 104)
        Me.prod2_004.Mask = "##:##"
        Me.prod2_004.Name = "prod2_004"
        Me.prod2_004.ResetOnPrompt = False
        Me.prod2_004.ResetOnSpace = False
        Me.prod2_004.Size = New System.Drawing.Size(49, 22)
        Me.prod2_004.TabIndex = 11
        Me.prod2_004.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'result_004
        '
        Me.result_004.AutoTab = True
        Me.result_004.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.result_004.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.result_004.Enabled = False
        Me.result_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.result_004.HidePromptOnLeave = True
        Me.result_004.Location = New System.Drawing.Point(192, 104)
        Me.result_004.Mask = "##:##"
        Me.result_004.Name = "result_004"
        Me.result_004.ResetOnPrompt = False
        Me.result_004.ResetOnSpace = False
        Me.result_004.Size = New System.Drawing.Size(49, 22)
        Me.result_004.TabIndex = 26
        Me.result_004.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'prod1_005
        '
        Me.prod1_005.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.prod1_005.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.prod1_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prod1_005.HidePromptOnLeave = True
        Me.prod1_005.Location = New System.Drawing.Point(24, 128)
        Me.prod1_005.Mask = "##:##"
        Me.prod1_005.Name = "prod1_005"
        Me.prod1_005.ResetOnPrompt = False
        Me.prod1_005.ResetOnSpace = False
        Me.prod1_005.Size = New System.Drawing.Size(49, 22)
        Me.prod1_005.TabIndex = 12
        Me.prod1_005.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'prod2_005
        '
        Me.prod2_005.AutoTab = True
        Me.prod2_005.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.prod2_005.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.prod2_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prod2_005.HidePromptOnLeave = True
        Me.prod2_005.Location = New System.Drawing.Point(112, 128)
        Me.prod2_005.Mask = "##:##"
        Me.prod2_005.Name = "prod2_005"
        Me.prod2_005.ResetOnPrompt = False
        Me.prod2_005.ResetOnSpace = False
        Me.prod2_005.Size = New System.Drawing.Size(49, 22)
        Me.prod2_005.TabIndex = 14
        Me.prod2_005.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'result_005
        '
        Me.result_005.AutoTab = True
        Me.result_005.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.result_005.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.result_005.Enabled = False
        Me.result_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.result_005.HidePromptOnLeave = True
        Me.result_005.Location = New System.Drawing.Point(192, 128)
        Me.result_005.Mask = "##:##"
        Me.result_005.Name = "result_005"
        Me.result_005.ResetOnPrompt = False
        Me.result_005.ResetOnSpace = False
        Me.result_005.Size = New System.Drawing.Size(49, 22)
        Me.result_005.TabIndex = 27
        Me.result_005.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'prod1_006
        '
        Me.prod1_006.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.prod1_006.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.prod1_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prod1_006.HidePromptOnLeave = True
        Me.prod1_006.Location = New System.Drawing.Point(24, 152)
        Me.prod1_006.Mask = "##:##"
        Me.prod1_006.Name = "prod1_006"
        Me.prod1_006.ResetOnPrompt = False
        Me.prod1_006.ResetOnSpace = False
        Me.prod1_006.Size = New System.Drawing.Size(49, 22)
        Me.prod1_006.TabIndex = 15
        Me.prod1_006.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'prod2_006
        '
        Me.prod2_006.AutoTab = True
        Me.prod2_006.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.prod2_006.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.prod2_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prod2_006.HidePromptOnLeave = True
        Me.prod2_006.Location = New System.Drawing.Point(112, 152)
        Me.prod2_006.Mask = "##:##"
        Me.prod2_006.Name = "prod2_006"
        Me.prod2_006.ResetOnPrompt = False
        Me.prod2_006.ResetOnSpace = False
        Me.prod2_006.Size = New System.Drawing.Size(49, 22)
        Me.prod2_006.TabIndex = 17
        Me.prod2_006.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'result_006
        '
        Me.result_006.AutoTab = True
        Me.result_006.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.result_006.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.result_006.Enabled = False
        Me.result_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.result_006.HidePromptOnLeave = True
        Me.result_006.Location = New System.Drawing.Point(192, 152)
        Me.result_006.Mask = "##:##"
        Me.result_006.Name = "result_006"
        Me.result_006.ResetOnPrompt = False
        Me.result_006.ResetOnSpace = False
        Me.result_006.Size = New System.Drawing.Size(49, 22)
        Me.result_006.TabIndex = 28
        Me.result_006.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label1_005
        '
        Me.Label1_005.AutoSize = True
        Me.Label1_005.BackColor = System.Drawing.SystemColors.Control
        Me.Label1_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_005.Location = New System.Drawing.Point(168, 152)
        Me.Label1_005.Name = "Label1_005"
        Me.Label1_005.Size = New System.Drawing.Size(21, 22)
        Me.Label1_005.TabIndex = 34
        Me.Label1_005.Text = "="
        '
        'Label1_004
        '
        Me.Label1_004.AutoSize = True
        Me.Label1_004.BackColor = System.Drawing.SystemColors.Control
        Me.Label1_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_004.Location = New System.Drawing.Point(168, 128)
        Me.Label1_004.Name = "Label1_004"
        Me.Label1_004.Size = New System.Drawing.Size(21, 22)
        Me.Label1_004.TabIndex = 33
        Me.Label1_004.Text = "="
        '
        'Label1_003
        '
        Me.Label1_003.AutoSize = True
        Me.Label1_003.BackColor = System.Drawing.SystemColors.Control
        Me.Label1_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_003.Location = New System.Drawing.Point(168, 104)
        Me.Label1_003.Name = "Label1_003"
        Me.Label1_003.Size = New System.Drawing.Size(21, 22)
        Me.Label1_003.TabIndex = 32
        Me.Label1_003.Text = "="
        '
        'Label1_002
        '
        Me.Label1_002.AutoSize = True
        Me.Label1_002.BackColor = System.Drawing.SystemColors.Control
        Me.Label1_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_002.Location = New System.Drawing.Point(168, 80)
        Me.Label1_002.Name = "Label1_002"
        Me.Label1_002.Size = New System.Drawing.Size(21, 22)
        Me.Label1_002.TabIndex = 31
        Me.Label1_002.Text = "="
        '
        'Label1_001
        '
        Me.Label1_001.AutoSize = True
        Me.Label1_001.BackColor = System.Drawing.SystemColors.Control
        Me.Label1_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_001.Location = New System.Drawing.Point(168, 56)
        Me.Label1_001.Name = "Label1_001"
        Me.Label1_001.Size = New System.Drawing.Size(21, 22)
        Me.Label1_001.TabIndex = 30
        Me.Label1_001.Text = "="
        '
        'Label1_000
        '
        Me.Label1_000.AutoSize = True
        Me.Label1_000.BackColor = System.Drawing.SystemColors.Control
        Me.Label1_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1_000.Location = New System.Drawing.Point(168, 32)
        Me.Label1_000.Name = "Label1_000"
        Me.Label1_000.Size = New System.Drawing.Size(21, 22)
        Me.Label1_000.TabIndex = 29
        Me.Label1_000.Text = "="
        '
        'picTitulo
        '
        Me.picTitulo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.picTitulo.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.picTitulo.Controls.Add(Me.lblTitulo)
        Me.picTitulo.Controls.Add(Me.lblSubtitulo)
        Me.picTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.picTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picTitulo.Location = New System.Drawing.Point(0, 0)
        Me.picTitulo.Name = "picTitulo"
        Me.picTitulo.Size = New System.Drawing.Size(287, 49)
        Me.picTitulo.TabIndex = 18
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitulo.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitulo.Location = New System.Drawing.Point(12, 8)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(137, 13)
        Me.lblTitulo.TabIndex = 20
        Me.lblTitulo.Text = "Calculadora de Horário"
        '
        'lblSubtitulo
        '
        Me.lblSubtitulo.AutoSize = True
        Me.lblSubtitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblSubtitulo.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblSubtitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubtitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSubtitulo.Location = New System.Drawing.Point(28, 28)
        Me.lblSubtitulo.Name = "lblSubtitulo"
        Me.lblSubtitulo.Size = New System.Drawing.Size(115, 13)
        Me.lblSubtitulo.TabIndex = 19
        Me.lblSubtitulo.Text = "Calculadora de Horário"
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
        Me.CRTBAR1.Size = New System.Drawing.Size(287, 39)
        Me.CRTBAR1.TabIndex = 21
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(5, 296)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(266, 13)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "Clique sobre o sinal para inverter a operação."
        '
        'F77CalculadoraNew
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(287, 320)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.picTitulo)
        Me.Controls.Add(Me.Intervalo_001)
        Me.Controls.Add(Me.Label2)
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "F77CalculadoraNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Calculadora"
        Me.Intervalo_001.ResumeLayout(False)
        Me.Intervalo_001.PerformLayout()
        DirectCast(Me.picTitulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picTitulo.ResumeLayout(False)
        Me.picTitulo.PerformLayout()
        DirectCast(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Intervalo_001 As VBLibrary.VB6Frame
    Public WithEvents cmdSinal_006 As VBLibrary.VB6CommandButton
    Public WithEvents cmdSinal_005 As VBLibrary.VB6CommandButton
    Public WithEvents cmdSinal_004 As VBLibrary.VB6CommandButton
    Public WithEvents cmdSinal_003 As VBLibrary.VB6CommandButton
    Public WithEvents cmdSinal_002 As VBLibrary.VB6CommandButton
    Public WithEvents cmdSinal_001 As VBLibrary.VB6CommandButton
    Public WithEvents prod1_001 As VBLibrary.VB6MaskEdBox
    Public WithEvents prod2_001 As VBLibrary.VB6MaskEdBox
    Public WithEvents result_001 As VBLibrary.VB6MaskEdBox
    Public WithEvents prod1_002 As VBLibrary.VB6MaskEdBox
    Public WithEvents prod2_002 As VBLibrary.VB6MaskEdBox
    Public WithEvents result_002 As VBLibrary.VB6MaskEdBox
    Public WithEvents prod1_003 As VBLibrary.VB6MaskEdBox
    Public WithEvents prod2_003 As VBLibrary.VB6MaskEdBox
    Public WithEvents result_003 As VBLibrary.VB6MaskEdBox
    Public WithEvents prod1_004 As VBLibrary.VB6MaskEdBox
    Public WithEvents prod2_004 As VBLibrary.VB6MaskEdBox
    Public WithEvents result_004 As VBLibrary.VB6MaskEdBox
    Public WithEvents prod1_005 As VBLibrary.VB6MaskEdBox
    Public WithEvents prod2_005 As VBLibrary.VB6MaskEdBox
    Public WithEvents result_005 As VBLibrary.VB6MaskEdBox
    Public WithEvents prod1_006 As VBLibrary.VB6MaskEdBox
    Public WithEvents prod2_006 As VBLibrary.VB6MaskEdBox
    Public WithEvents result_006 As VBLibrary.VB6MaskEdBox
    Public WithEvents Label1_005 As VBLibrary.VB6Label
    Public WithEvents Label1_004 As VBLibrary.VB6Label
    Public WithEvents Label1_003 As VBLibrary.VB6Label
    Public WithEvents Label1_002 As VBLibrary.VB6Label
    Public WithEvents Label1_001 As VBLibrary.VB6Label
    Public WithEvents Label1_000 As VBLibrary.VB6Label
    Public WithEvents picTitulo As VBLibrary.VB6PictureBox
    Public WithEvents lblTitulo As VBLibrary.VB6Label
    Public WithEvents lblSubtitulo As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents Label2 As VBLibrary.VB6Label
End Class
