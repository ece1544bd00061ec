Partial Class f77ImgCartaoPonto
    Inherits VBLibrary.VB6Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(290, 19)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(20, 13)
        Me.Label20.TabIndex = 118
        Me.Label20.Text = "S3"
        '
        'SSTab2_TabPage1
        '
        Me.SSTab2_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab2_TabPage1.Controls.Add(Me.Label27)
        Me.SSTab2_TabPage1.Controls.Add(Me.Label28)
        Me.SSTab2_TabPage1.Controls.Add(Me.Label29)
        Me.SSTab2_TabPage1.Controls.Add(Me.Label30)
        Me.SSTab2_TabPage1.Controls.Add(Me.Label31)
        Me.SSTab2_TabPage1.Controls.Add(Me.Label32)
        Me.SSTab2_TabPage1.Controls.Add(Me.Label41)
        Me.SSTab2_TabPage1.Controls.Add(Me.Label42)
        Me.SSTab2_TabPage1.Controls.Add(Me.Label43)
        Me.SSTab2_TabPage1.Controls.Add(Me.Label44)
        Me.SSTab2_TabPage1.Controls.Add(Me.Label45)
        Me.SSTab2_TabPage1.Controls.Add(Me.Label46)
        Me.SSTab2_TabPage1.Controls.Add(Me.txHoraDesconsiderada_012)
        Me.SSTab2_TabPage1.Controls.Add(Me.txHoraDesconsiderada_011)
        Me.SSTab2_TabPage1.Controls.Add(Me.txHoraDesconsiderada_010)
        Me.SSTab2_TabPage1.Controls.Add(Me.txHoraDesconsiderada_009)
        Me.SSTab2_TabPage1.Controls.Add(Me.txHoraDesconsiderada_008)
        Me.SSTab2_TabPage1.Controls.Add(Me.txHoraDesconsiderada_007)
        Me.SSTab2_TabPage1.Controls.Add(Me.txHoraDesconsiderada_006)
        Me.SSTab2_TabPage1.Controls.Add(Me.txHoraDesconsiderada_005)
        Me.SSTab2_TabPage1.Controls.Add(Me.txHoraDesconsiderada_004)
        Me.SSTab2_TabPage1.Controls.Add(Me.txHoraDesconsiderada_003)
        Me.SSTab2_TabPage1.Controls.Add(Me.txHoraDesconsiderada_002)
        Me.SSTab2_TabPage1.Controls.Add(Me.txHoraDesconsiderada_001)
        Me.SSTab2_TabPage1.Controls.Add(Me.cmdDesconsidera)
        Me.SSTab2_TabPage1.Controls.Add(Me.Frame4)
        Me.SSTab2_TabPage1.Controls.Add(Me.OpDesconsidera_001)
        Me.SSTab2_TabPage1.Controls.Add(Me.OpDesconsidera_002)
        Me.SSTab2_TabPage1.Controls.Add(Me.OpDesconsidera_003)
        Me.SSTab2_TabPage1.Controls.Add(Me.OpDesconsidera_004)
        Me.SSTab2_TabPage1.Controls.Add(Me.OpDesconsidera_005)
        Me.SSTab2_TabPage1.Controls.Add(Me.OpDesconsidera_006)
        Me.SSTab2_TabPage1.Controls.Add(Me.OpDesconsidera_007)
        Me.SSTab2_TabPage1.Controls.Add(Me.OpDesconsidera_008)
        Me.SSTab2_TabPage1.Controls.Add(Me.OpDesconsidera_009)
        Me.SSTab2_TabPage1.Controls.Add(Me.OpDesconsidera_010)
        Me.SSTab2_TabPage1.Controls.Add(Me.OpDesconsidera_011)
        Me.SSTab2_TabPage1.Controls.Add(Me.OpDesconsidera_012)
        Me.SSTab2_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab2_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab2_TabPage1.Name = "SSTab2_TabPage1"
        Me.SSTab2_TabPage1.Size = New System.Drawing.Size(371, 181)
        Me.SSTab2_TabPage1.TabIndex = 1
        Me.SSTab2_TabPage1.Text = "Desconsidera Marcação"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.SystemColors.Control
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(13, 11)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(20, 13)
        Me.Label27.TabIndex = 96
        Me.Label27.Text = "E1"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(113, 11)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(20, 13)
        Me.Label28.TabIndex = 97
        Me.Label28.Text = "E2"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(57, 11)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(20, 13)
        Me.Label29.TabIndex = 98
        Me.Label29.Text = "S1"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(157, 11)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(20, 13)
        Me.Label30.TabIndex = 99
        Me.Label30.Text = "S2"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.SystemColors.Control
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(213, 11)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(20, 13)
        Me.Label31.TabIndex = 100
        Me.Label31.Text = "E3"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.SystemColors.Control
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(257, 11)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(20, 13)
        Me.Label32.TabIndex = 101
        Me.Label32.Text = "S3"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.SystemColors.Control
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(257, 76)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(20, 13)
        Me.Label41.TabIndex = 154
        Me.Label41.Text = "S6"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.SystemColors.Control
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(213, 76)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(20, 13)
        Me.Label42.TabIndex = 155
        Me.Label42.Text = "E6"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.SystemColors.Control
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(157, 76)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(20, 13)
        Me.Label43.TabIndex = 156
        Me.Label43.Text = "S5"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.SystemColors.Control
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(57, 76)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(20, 13)
        Me.Label44.TabIndex = 157
        Me.Label44.Text = "S4"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.SystemColors.Control
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(113, 76)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(20, 13)
        Me.Label45.TabIndex = 158
        Me.Label45.Text = "E5"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.SystemColors.Control
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(13, 76)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(20, 13)
        Me.Label46.TabIndex = 159
        Me.Label46.Text = "E4"
        '
        'txHoraDesconsiderada_012
        '
        Me.txHoraDesconsiderada_012.Enabled = False
        Me.txHoraDesconsiderada_012.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHoraDesconsiderada_012.HidePromptOnLeave = True
        Me.txHoraDesconsiderada_012.Location = New System.Drawing.Point(260, 92)
        Me.txHoraDesconsiderada_012.Mask = "##:##"
        Me.txHoraDesconsiderada_012.Name = "txHoraDesconsiderada_012"
        Me.txHoraDesconsiderada_012.ResetOnPrompt = False
        Me.txHoraDesconsiderada_012.ResetOnSpace = False
        Me.txHoraDesconsiderada_012.Size = New System.Drawing.Size(41, 20)
        Me.txHoraDesconsiderada_012.TabIndex = 153
        Me.txHoraDesconsiderada_012.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txHoraDesconsiderada_011
        '
        Me.txHoraDesconsiderada_011.Enabled = False
        Me.txHoraDesconsiderada_011.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHoraDesconsiderada_011.HidePromptOnLeave = True
        Me.txHoraDesconsiderada_011.Location = New System.Drawing.Point(216, 92)
        Me.txHoraDesconsiderada_011.Mask = "##:##"
        Me.txHoraDesconsiderada_011.Name = "txHoraDesconsiderada_011"
        Me.txHoraDesconsiderada_011.ResetOnPrompt = False
        Me.txHoraDesconsiderada_011.ResetOnSpace = False
        Me.txHoraDesconsiderada_011.Size = New System.Drawing.Size(41, 20)
        Me.txHoraDesconsiderada_011.TabIndex = 152
        Me.txHoraDesconsiderada_011.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txHoraDesconsiderada_010
        '
        Me.txHoraDesconsiderada_010.Enabled = False
        Me.txHoraDesconsiderada_010.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHoraDesconsiderada_010.HidePromptOnLeave = True
        Me.txHoraDesconsiderada_010.Location = New System.Drawing.Point(160, 92)
        Me.txHoraDesconsiderada_010.Mask = "##:##"
        Me.txHoraDesconsiderada_010.Name = "txHoraDesconsiderada_010"
        Me.txHoraDesconsiderada_010.ResetOnPrompt = False
        Me.txHoraDesconsiderada_010.ResetOnSpace = False
        Me.txHoraDesconsiderada_010.Size = New System.Drawing.Size(41, 20)
        Me.txHoraDesconsiderada_010.TabIndex = 151
        Me.txHoraDesconsiderada_010.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txHoraDesconsiderada_009
        '
        Me.txHoraDesconsiderada_009.Enabled = False
        Me.txHoraDesconsiderada_009.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHoraDesconsiderada_009.HidePromptOnLeave = True
        Me.txHoraDesconsiderada_009.Location = New System.Drawing.Point(116, 92)
        Me.txHoraDesconsiderada_009.Mask = "##:##"
        Me.txHoraDesconsiderada_009.Name = "txHoraDesconsiderada_009"
        Me.txHoraDesconsiderada_009.ResetOnPrompt = False
        Me.txHoraDesconsiderada_009.ResetOnSpace = False
        Me.txHoraDesconsiderada_009.Size = New System.Drawing.Size(41, 20)
        Me.txHoraDesconsiderada_009.TabIndex = 150
        Me.txHoraDesconsiderada_009.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txHoraDesconsiderada_008
        '
        Me.txHoraDesconsiderada_008.Enabled = False
        Me.txHoraDesconsiderada_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHoraDesconsiderada_008.HidePromptOnLeave = True
        Me.txHoraDesconsiderada_008.Location = New System.Drawing.Point(60, 92)
        Me.txHoraDesconsiderada_008.Mask = "##:##"
        Me.txHoraDesconsiderada_008.Name = "txHoraDesconsiderada_008"
        Me.txHoraDesconsiderada_008.ResetOnPrompt = False
        Me.txHoraDesconsiderada_008.ResetOnSpace = False
        Me.txHoraDesconsiderada_008.Size = New System.Drawing.Size(41, 20)
        Me.txHoraDesconsiderada_008.TabIndex = 149
        Me.txHoraDesconsiderada_008.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txHoraDesconsiderada_007
        '
        Me.txHoraDesconsiderada_007.Enabled = False
        Me.txHoraDesconsiderada_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHoraDesconsiderada_007.HidePromptOnLeave = True
        Me.txHoraDesconsiderada_007.Location = New System.Drawing.Point(16, 92)
        Me.txHoraDesconsiderada_007.Mask = "##:##"
        Me.txHoraDesconsiderada_007.Name = "txHoraDesconsiderada_007"
        Me.txHoraDesconsiderada_007.ResetOnPrompt = False
        Me.txHoraDesconsiderada_007.ResetOnSpace = False
        Me.txHoraDesconsiderada_007.Size = New System.Drawing.Size(41, 20)
        Me.txHoraDesconsiderada_007.TabIndex = 148
        Me.txHoraDesconsiderada_007.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txHoraDesconsiderada_006
        '
        Me.txHoraDesconsiderada_006.Enabled = False
        Me.txHoraDesconsiderada_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHoraDesconsiderada_006.HidePromptOnLeave = True
        Me.txHoraDesconsiderada_006.Location = New System.Drawing.Point(260, 27)
        Me.txHoraDesconsiderada_006.Mask = "##:##"
        Me.txHoraDesconsiderada_006.Name = "txHoraDesconsiderada_006"
        Me.txHoraDesconsiderada_006.ResetOnPrompt = False
        Me.txHoraDesconsiderada_006.ResetOnSpace = False
        Me.txHoraDesconsiderada_006.Size = New System.Drawing.Size(41, 20)
        Me.txHoraDesconsiderada_006.TabIndex = 95
        Me.txHoraDesconsiderada_006.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txHoraDesconsiderada_005
        '
        Me.txHoraDesconsiderada_005.Enabled = False
        Me.txHoraDesconsiderada_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHoraDesconsiderada_005.HidePromptOnLeave = True
        Me.txHoraDesconsiderada_005.Location = New System.Drawing.Point(216, 27)
        Me.txHoraDesconsiderada_005.Mask = "##:##"
        Me.txHoraDesconsiderada_005.Name = "txHoraDesconsiderada_005"
        Me.txHoraDesconsiderada_005.ResetOnPrompt = False
        Me.txHoraDesconsiderada_005.ResetOnSpace = False
        Me.txHoraDesconsiderada_005.Size = New System.Drawing.Size(41, 20)
        Me.txHoraDesconsiderada_005.TabIndex = 94
        Me.txHoraDesconsiderada_005.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txHoraDesconsiderada_004
        '
        Me.txHoraDesconsiderada_004.Enabled = False
        Me.txHoraDesconsiderada_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHoraDesconsiderada_004.HidePromptOnLeave = True
        Me.txHoraDesconsiderada_004.Location = New System.Drawing.Point(160, 27)
        Me.txHoraDesconsiderada_004.Mask = "##:##"
        Me.txHoraDesconsiderada_004.Name = "txHoraDesconsiderada_004"
        Me.txHoraDesconsiderada_004.ResetOnPrompt = False
        Me.txHoraDesconsiderada_004.ResetOnSpace = False
        Me.txHoraDesconsiderada_004.Size = New System.Drawing.Size(41, 20)
        Me.txHoraDesconsiderada_004.TabIndex = 93
        Me.txHoraDesconsiderada_004.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txHoraDesconsiderada_003
        '
        Me.txHoraDesconsiderada_003.Enabled = False
        Me.txHoraDesconsiderada_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHoraDesconsiderada_003.HidePromptOnLeave = True
        Me.txHoraDesconsiderada_003.Location = New System.Drawing.Point(116, 27)
        Me.txHoraDesconsiderada_003.Mask = "##:##"
        Me.txHoraDesconsiderada_003.Name = "txHoraDesconsiderada_003"
        Me.txHoraDesconsiderada_003.ResetOnPrompt = False
        Me.txHoraDesconsiderada_003.ResetOnSpace = False
        Me.txHoraDesconsiderada_003.Size = New System.Drawing.Size(41, 20)
        Me.txHoraDesconsiderada_003.TabIndex = 92
        Me.txHoraDesconsiderada_003.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txHoraDesconsiderada_002
        '
        Me.txHoraDesconsiderada_002.Enabled = False
        Me.txHoraDesconsiderada_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHoraDesconsiderada_002.HidePromptOnLeave = True
        Me.txHoraDesconsiderada_002.Location = New System.Drawing.Point(60, 27)
        Me.txHoraDesconsiderada_002.Mask = "##:##"
        Me.txHoraDesconsiderada_002.Name = "txHoraDesconsiderada_002"
        Me.txHoraDesconsiderada_002.ResetOnPrompt = False
        Me.txHoraDesconsiderada_002.ResetOnSpace = False
        Me.txHoraDesconsiderada_002.Size = New System.Drawing.Size(41, 20)
        Me.txHoraDesconsiderada_002.TabIndex = 91
        Me.txHoraDesconsiderada_002.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txHoraDesconsiderada_001
        '
        Me.txHoraDesconsiderada_001.Enabled = False
        Me.txHoraDesconsiderada_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHoraDesconsiderada_001.HidePromptOnLeave = True
        Me.txHoraDesconsiderada_001.Location = New System.Drawing.Point(16, 27)
        Me.txHoraDesconsiderada_001.Mask = "##:##"
        Me.txHoraDesconsiderada_001.Name = "txHoraDesconsiderada_001"
        Me.txHoraDesconsiderada_001.ResetOnPrompt = False
        Me.txHoraDesconsiderada_001.ResetOnSpace = False
        Me.txHoraDesconsiderada_001.Size = New System.Drawing.Size(41, 20)
        Me.txHoraDesconsiderada_001.TabIndex = 90
        Me.txHoraDesconsiderada_001.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'cmdDesconsidera
        '
        Me.cmdDesconsidera.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesconsidera.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesconsidera.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesconsidera.Location = New System.Drawing.Point(264, 148)
        Me.cmdDesconsidera.Name = "cmdDesconsidera"
        Me.cmdDesconsidera.Size = New System.Drawing.Size(88, 23)
        Me.cmdDesconsidera.TabIndex = 86
        Me.cmdDesconsidera.Text = "Desconsidera"
        Me.cmdDesconsidera.UseVisualStyleBackColor = False
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.OpDia_002)
        Me.Frame4.Controls.Add(Me.OpDia_000)
        Me.Frame4.Controls.Add(Me.OpDia_001)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(16, 139)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(225, 38)
        Me.Frame4.TabIndex = 87
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Dia Marcação"
        '
        'OpDia_002
        '
        Me.OpDia_002.BackColor = System.Drawing.SystemColors.Control
        Me.OpDia_002.Checked = True
        Me.OpDia_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpDia_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpDia_002.Location = New System.Drawing.Point(16, 16)
        Me.OpDia_002.Name = "OpDia_002"
        Me.OpDia_002.Size = New System.Drawing.Size(65, 17)
        Me.OpDia_002.TabIndex = 162
        Me.OpDia_002.TabStop = True
        Me.OpDia_002.Text = "Anterior"
        Me.OpDia_002.UseVisualStyleBackColor = False
        '
        'OpDia_000
        '
        Me.OpDia_000.BackColor = System.Drawing.SystemColors.Control
        Me.OpDia_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpDia_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpDia_000.Location = New System.Drawing.Point(88, 16)
        Me.OpDia_000.Name = "OpDia_000"
        Me.OpDia_000.Size = New System.Drawing.Size(59, 17)
        Me.OpDia_000.TabIndex = 89
        Me.OpDia_000.TabStop = True
        Me.OpDia_000.Text = "Atual"
        Me.OpDia_000.UseVisualStyleBackColor = False
        '
        'OpDia_001
        '
        Me.OpDia_001.BackColor = System.Drawing.SystemColors.Control
        Me.OpDia_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpDia_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpDia_001.Location = New System.Drawing.Point(152, 16)
        Me.OpDia_001.Name = "OpDia_001"
        Me.OpDia_001.Size = New System.Drawing.Size(65, 17)
        Me.OpDia_001.TabIndex = 88
        Me.OpDia_001.TabStop = True
        Me.OpDia_001.Text = "Próximo"
        Me.OpDia_001.UseVisualStyleBackColor = False
        '
        'OpDesconsidera_001
        '
        Me.OpDesconsidera_001.BackColor = System.Drawing.SystemColors.Control
        Me.OpDesconsidera_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpDesconsidera_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpDesconsidera_001.Location = New System.Drawing.Point(24, 52)
        Me.OpDesconsidera_001.Name = "OpDesconsidera_001"
        Me.OpDesconsidera_001.Size = New System.Drawing.Size(17, 13)
        Me.OpDesconsidera_001.TabIndex = 164
        Me.OpDesconsidera_001.UseVisualStyleBackColor = False
        '
        'OpDesconsidera_002
        '
        Me.OpDesconsidera_002.BackColor = System.Drawing.SystemColors.Control
        Me.OpDesconsidera_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpDesconsidera_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpDesconsidera_002.Location = New System.Drawing.Point(72, 52)
        Me.OpDesconsidera_002.Name = "OpDesconsidera_002"
        Me.OpDesconsidera_002.Size = New System.Drawing.Size(17, 13)
        Me.OpDesconsidera_002.TabIndex = 165
        Me.OpDesconsidera_002.UseVisualStyleBackColor = False
        '
        'OpDesconsidera_003
        '
        Me.OpDesconsidera_003.BackColor = System.Drawing.SystemColors.Control
        Me.OpDesconsidera_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpDesconsidera_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpDesconsidera_003.Location = New System.Drawing.Point(128, 52)
        Me.OpDesconsidera_003.Name = "OpDesconsidera_003"
        Me.OpDesconsidera_003.Size = New System.Drawing.Size(17, 13)
        Me.OpDesconsidera_003.TabIndex = 166
        Me.OpDesconsidera_003.UseVisualStyleBackColor = False
        '
        'OpDesconsidera_004
        '
        Me.OpDesconsidera_004.BackColor = System.Drawing.SystemColors.Control
        Me.OpDesconsidera_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpDesconsidera_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpDesconsidera_004.Location = New System.Drawing.Point(168, 52)
        Me.OpDesconsidera_004.Name = "OpDesconsidera_004"
        Me.OpDesconsidera_004.Size = New System.Drawing.Size(17, 13)
        Me.OpDesconsidera_004.TabIndex = 167
        Me.OpDesconsidera_004.UseVisualStyleBackColor = False
        '
        'OpDesconsidera_005
        '
        Me.OpDesconsidera_005.BackColor = System.Drawing.SystemColors.Control
        Me.OpDesconsidera_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpDesconsidera_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpDesconsidera_005.Location = New System.Drawing.Point(224, 52)
        Me.OpDesconsidera_005.Name = "OpDesconsidera_005"
        Me.OpDesconsidera_005.Size = New System.Drawing.Size(17, 13)
        Me.OpDesconsidera_005.TabIndex = 168
        Me.OpDesconsidera_005.UseVisualStyleBackColor = False
        '
        'OpDesconsidera_006
        '
        Me.OpDesconsidera_006.BackColor = System.Drawing.SystemColors.Control
        Me.OpDesconsidera_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpDesconsidera_006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpDesconsidera_006.Location = New System.Drawing.Point(272, 52)
        Me.OpDesconsidera_006.Name = "OpDesconsidera_006"
        Me.OpDesconsidera_006.Size = New System.Drawing.Size(17, 13)
        Me.OpDesconsidera_006.TabIndex = 169
        Me.OpDesconsidera_006.UseVisualStyleBackColor = False
        '
        'OpDesconsidera_007
        '
        Me.OpDesconsidera_007.BackColor = System.Drawing.SystemColors.Control
        Me.OpDesconsidera_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpDesconsidera_007.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpDesconsidera_007.Location = New System.Drawing.Point(24, 116)
        Me.OpDesconsidera_007.Name = "OpDesconsidera_007"
        Me.OpDesconsidera_007.Size = New System.Drawing.Size(17, 13)
        Me.OpDesconsidera_007.TabIndex = 170
        Me.OpDesconsidera_007.UseVisualStyleBackColor = False
        '
        'OpDesconsidera_008
        '
        Me.OpDesconsidera_008.BackColor = System.Drawing.SystemColors.Control
        Me.OpDesconsidera_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpDesconsidera_008.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpDesconsidera_008.Location = New System.Drawing.Point(72, 116)
        Me.OpDesconsidera_008.Name = "OpDesconsidera_008"
        Me.OpDesconsidera_008.Size = New System.Drawing.Size(17, 13)
        Me.OpDesconsidera_008.TabIndex = 171
        Me.OpDesconsidera_008.UseVisualStyleBackColor = False
        '
        'OpDesconsidera_009
        '
        Me.OpDesconsidera_009.BackColor = System.Drawing.SystemColors.Control
        Me.OpDesconsidera_009.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpDesconsidera_009.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpDesconsidera_009.Location = New System.Drawing.Point(128, 116)
        Me.OpDesconsidera_009.Name = "OpDesconsidera_009"
        Me.OpDesconsidera_009.Size = New System.Drawing.Size(17, 13)
        Me.OpDesconsidera_009.TabIndex = 172
        Me.OpDesconsidera_009.UseVisualStyleBackColor = False
        '
        'OpDesconsidera_010
        '
        Me.OpDesconsidera_010.BackColor = System.Drawing.SystemColors.Control
        Me.OpDesconsidera_010.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpDesconsidera_010.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpDesconsidera_010.Location = New System.Drawing.Point(168, 116)
        Me.OpDesconsidera_010.Name = "OpDesconsidera_010"
        Me.OpDesconsidera_010.Size = New System.Drawing.Size(17, 13)
        Me.OpDesconsidera_010.TabIndex = 173
        Me.OpDesconsidera_010.UseVisualStyleBackColor = False
        '
        'OpDesconsidera_011
        '
        Me.OpDesconsidera_011.BackColor = System.Drawing.SystemColors.Control
        Me.OpDesconsidera_011.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpDesconsidera_011.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpDesconsidera_011.Location = New System.Drawing.Point(224, 116)
        Me.OpDesconsidera_011.Name = "OpDesconsidera_011"
        Me.OpDesconsidera_011.Size = New System.Drawing.Size(17, 13)
        Me.OpDesconsidera_011.TabIndex = 174
        Me.OpDesconsidera_011.UseVisualStyleBackColor = False
        '
        'OpDesconsidera_012
        '
        Me.OpDesconsidera_012.BackColor = System.Drawing.SystemColors.Control
        Me.OpDesconsidera_012.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpDesconsidera_012.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpDesconsidera_012.Location = New System.Drawing.Point(272, 116)
        Me.OpDesconsidera_012.Name = "OpDesconsidera_012"
        Me.OpDesconsidera_012.Size = New System.Drawing.Size(17, 13)
        Me.OpDesconsidera_012.TabIndex = 175
        Me.OpDesconsidera_012.UseVisualStyleBackColor = False
        '
        'SSTab2_TabPage2
        '
        Me.SSTab2_TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab2_TabPage2.Controls.Add(Me.Label48)
        Me.SSTab2_TabPage2.Controls.Add(Me.Label49)
        Me.SSTab2_TabPage2.Controls.Add(Me.Label50)
        Me.SSTab2_TabPage2.Controls.Add(Me.Label51)
        Me.SSTab2_TabPage2.Controls.Add(Me.Label52)
        Me.SSTab2_TabPage2.Controls.Add(Me.Label53)
        Me.SSTab2_TabPage2.Controls.Add(Me.Label54)
        Me.SSTab2_TabPage2.Controls.Add(Me.Label55)
        Me.SSTab2_TabPage2.Controls.Add(Me.Label56)
        Me.SSTab2_TabPage2.Controls.Add(Me.Label57)
        Me.SSTab2_TabPage2.Controls.Add(Me.Label58)
        Me.SSTab2_TabPage2.Controls.Add(Me.Label59)
        Me.SSTab2_TabPage2.Controls.Add(Me.txHoraAjuste_012)
        Me.SSTab2_TabPage2.Controls.Add(Me.txHoraAjuste_011)
        Me.SSTab2_TabPage2.Controls.Add(Me.txHoraAjuste_010)
        Me.SSTab2_TabPage2.Controls.Add(Me.txHoraAjuste_009)
        Me.SSTab2_TabPage2.Controls.Add(Me.txHoraAjuste_008)
        Me.SSTab2_TabPage2.Controls.Add(Me.txHoraAjuste_007)
        Me.SSTab2_TabPage2.Controls.Add(Me.txHoraAjuste_006)
        Me.SSTab2_TabPage2.Controls.Add(Me.txHoraAjuste_005)
        Me.SSTab2_TabPage2.Controls.Add(Me.txHoraAjuste_004)
        Me.SSTab2_TabPage2.Controls.Add(Me.txHoraAjuste_003)
        Me.SSTab2_TabPage2.Controls.Add(Me.txHoraAjuste_002)
        Me.SSTab2_TabPage2.Controls.Add(Me.txHoraAjuste_001)
        Me.SSTab2_TabPage2.Controls.Add(Me.Frame1)
        Me.SSTab2_TabPage2.Controls.Add(Me.cmdAjuste)
        Me.SSTab2_TabPage2.Controls.Add(Me.opAjuste_001)
        Me.SSTab2_TabPage2.Controls.Add(Me.opAjuste_002)
        Me.SSTab2_TabPage2.Controls.Add(Me.opAjuste_003)
        Me.SSTab2_TabPage2.Controls.Add(Me.opAjuste_004)
        Me.SSTab2_TabPage2.Controls.Add(Me.opAjuste_005)
        Me.SSTab2_TabPage2.Controls.Add(Me.opAjuste_006)
        Me.SSTab2_TabPage2.Controls.Add(Me.opAjuste_007)
        Me.SSTab2_TabPage2.Controls.Add(Me.opAjuste_008)
        Me.SSTab2_TabPage2.Controls.Add(Me.opAjuste_009)
        Me.SSTab2_TabPage2.Controls.Add(Me.opAjuste_010)
        Me.SSTab2_TabPage2.Controls.Add(Me.opAjuste_011)
        Me.SSTab2_TabPage2.Controls.Add(Me.opAjuste_012)
        Me.SSTab2_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab2_TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.SSTab2_TabPage2.Name = "SSTab2_TabPage2"
        Me.SSTab2_TabPage2.Size = New System.Drawing.Size(371, 181)
        Me.SSTab2_TabPage2.TabIndex = 2
        Me.SSTab2_TabPage2.Text = "Reposiciona Marcação"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.SystemColors.Control
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(258, 12)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(20, 13)
        Me.Label48.TabIndex = 182
        Me.Label48.Text = "S3"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.SystemColors.Control
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(214, 12)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(20, 13)
        Me.Label49.TabIndex = 183
        Me.Label49.Text = "E3"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.SystemColors.Control
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(158, 12)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(20, 13)
        Me.Label50.TabIndex = 184
        Me.Label50.Text = "S2"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.SystemColors.Control
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(58, 12)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(20, 13)
        Me.Label51.TabIndex = 185
        Me.Label51.Text = "S1"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.SystemColors.Control
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(114, 12)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(20, 13)
        Me.Label52.TabIndex = 186
        Me.Label52.Text = "E2"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.SystemColors.Control
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(14, 11)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(20, 13)
        Me.Label53.TabIndex = 187
        Me.Label53.Text = "E1"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.SystemColors.Control
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.Location = New System.Drawing.Point(14, 76)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(20, 13)
        Me.Label54.TabIndex = 194
        Me.Label54.Text = "E4"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.SystemColors.Control
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label55.Location = New System.Drawing.Point(114, 76)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(20, 13)
        Me.Label55.TabIndex = 195
        Me.Label55.Text = "E5"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.SystemColors.Control
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label56.Location = New System.Drawing.Point(58, 76)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(20, 13)
        Me.Label56.TabIndex = 196
        Me.Label56.Text = "S4"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.SystemColors.Control
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label57.Location = New System.Drawing.Point(158, 76)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(20, 13)
        Me.Label57.TabIndex = 197
        Me.Label57.Text = "S5"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.SystemColors.Control
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label58.Location = New System.Drawing.Point(214, 76)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(20, 13)
        Me.Label58.TabIndex = 198
        Me.Label58.Text = "E6"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.SystemColors.Control
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label59.Location = New System.Drawing.Point(258, 76)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(20, 13)
        Me.Label59.TabIndex = 199
        Me.Label59.Text = "S6"
        '
        'txHoraAjuste_012
        '
        Me.txHoraAjuste_012.Enabled = False
        Me.txHoraAjuste_012.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHoraAjuste_012.HidePromptOnLeave = True
        Me.txHoraAjuste_012.Location = New System.Drawing.Point(260, 92)
        Me.txHoraAjuste_012.Mask = "##:##"
        Me.txHoraAjuste_012.Name = "txHoraAjuste_012"
        Me.txHoraAjuste_012.ResetOnPrompt = False
        Me.txHoraAjuste_012.ResetOnSpace = False
        Me.txHoraAjuste_012.Size = New System.Drawing.Size(41, 20)
        Me.txHoraAjuste_012.TabIndex = 193
        Me.txHoraAjuste_012.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txHoraAjuste_011
        '
        Me.txHoraAjuste_011.Enabled = False
        Me.txHoraAjuste_011.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHoraAjuste_011.HidePromptOnLeave = True
        Me.txHoraAjuste_011.Location = New System.Drawing.Point(216, 92)
        Me.txHoraAjuste_011.Mask = "##:##"
        Me.txHoraAjuste_011.Name = "txHoraAjuste_011"
        Me.txHoraAjuste_011.ResetOnPrompt = False
        Me.txHoraAjuste_011.ResetOnSpace = False
        Me.txHoraAjuste_011.Size = New System.Drawing.Size(41, 20)
        Me.txHoraAjuste_011.TabIndex = 192
        Me.txHoraAjuste_011.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txHoraAjuste_010
        '
        Me.txHoraAjuste_010.Enabled = False
        Me.txHoraAjuste_010.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHoraAjuste_010.HidePromptOnLeave = True
        Me.txHoraAjuste_010.Location = New System.Drawing.Point(160, 92)
        Me.txHoraAjuste_010.Mask = "##:##"
        Me.txHoraAjuste_010.Name = "txHoraAjuste_010"
        Me.txHoraAjuste_010.ResetOnPrompt = False
        Me.txHoraAjuste_010.ResetOnSpace = False
        Me.txHoraAjuste_010.Size = New System.Drawing.Size(41, 20)
        Me.txHoraAjuste_010.TabIndex = 191
        Me.txHoraAjuste_010.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txHoraAjuste_009
        '
        Me.txHoraAjuste_009.Enabled = False
        Me.txHoraAjuste_009.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHoraAjuste_009.HidePromptOnLeave = True
        Me.txHoraAjuste_009.Location = New System.Drawing.Point(116, 92)
        Me.txHoraAjuste_009.Mask = "##:##"
        Me.txHoraAjuste_009.Name = "txHoraAjuste_009"

    End Sub

End Class
