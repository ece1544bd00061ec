Partial Class f77CadEscDetalheNew
    Inherits VBLibrary.VB6Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.chkDia_027.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDia_027.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDia_027.Location = New System.Drawing.Point(528, 78)
        Me.chkDia_027.Name = "chkDia_027"
        Me.chkDia_027.Size = New System.Drawing.Size(13, 13)
        Me.chkDia_027.TabIndex = 80
        Me.chkDia_027.UseVisualStyleBackColor = False
        '
        'chkDia_028
        '
        Me.chkDia_028.BackColor = System.Drawing.SystemColors.Control
        Me.chkDia_028.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDia_028.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDia_028.Location = New System.Drawing.Point(548, 78)
        Me.chkDia_028.Name = "chkDia_028"
        Me.chkDia_028.Size = New System.Drawing.Size(13, 13)
        Me.chkDia_028.TabIndex = 79
        Me.chkDia_028.UseVisualStyleBackColor = False
        '
        'chkDia_029
        '
        Me.chkDia_029.BackColor = System.Drawing.SystemColors.Control
        Me.chkDia_029.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDia_029.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDia_029.Location = New System.Drawing.Point(568, 78)
        Me.chkDia_029.Name = "chkDia_029"
        Me.chkDia_029.Size = New System.Drawing.Size(13, 13)
        Me.chkDia_029.TabIndex = 78
        Me.chkDia_029.UseVisualStyleBackColor = False
        '
        'chkDia_030
        '
        Me.chkDia_030.BackColor = System.Drawing.SystemColors.Control
        Me.chkDia_030.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDia_030.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDia_030.Location = New System.Drawing.Point(588, 78)
        Me.chkDia_030.Name = "chkDia_030"
        Me.chkDia_030.Size = New System.Drawing.Size(13, 13)
        Me.chkDia_030.TabIndex = 77
        Me.chkDia_030.UseVisualStyleBackColor = False
        '
        'chkDia_031
        '
        Me.chkDia_031.BackColor = System.Drawing.SystemColors.Control
        Me.chkDia_031.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDia_031.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDia_031.Location = New System.Drawing.Point(608, 78)
        Me.chkDia_031.Name = "chkDia_031"
        Me.chkDia_031.Size = New System.Drawing.Size(13, 13)
        Me.chkDia_031.TabIndex = 76
        Me.chkDia_031.UseVisualStyleBackColor = False
        '
        'lblHorario_001
        '
        Me.lblHorario_001.BackColor = System.Drawing.Color.White
        Me.lblHorario_001.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_001.Location = New System.Drawing.Point(8, 94)
        Me.lblHorario_001.Name = "lblHorario_001"
        Me.lblHorario_001.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_001.TabIndex = 206
        Me.lblHorario_001.Text = "AB"
        Me.lblHorario_001.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_002
        '
        Me.lblHorario_002.BackColor = System.Drawing.Color.White
        Me.lblHorario_002.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_002.Location = New System.Drawing.Point(28, 94)
        Me.lblHorario_002.Name = "lblHorario_002"
        Me.lblHorario_002.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_002.TabIndex = 205
        Me.lblHorario_002.Text = "AB"
        Me.lblHorario_002.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_003
        '
        Me.lblHorario_003.BackColor = System.Drawing.Color.White
        Me.lblHorario_003.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_003.Location = New System.Drawing.Point(48, 94)
        Me.lblHorario_003.Name = "lblHorario_003"
        Me.lblHorario_003.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_003.TabIndex = 204
        Me.lblHorario_003.Text = "AB"
        Me.lblHorario_003.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_004
        '
        Me.lblHorario_004.BackColor = System.Drawing.Color.White
        Me.lblHorario_004.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_004.Location = New System.Drawing.Point(68, 94)
        Me.lblHorario_004.Name = "lblHorario_004"
        Me.lblHorario_004.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_004.TabIndex = 203
        Me.lblHorario_004.Text = "AB"
        Me.lblHorario_004.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_005
        '
        Me.lblHorario_005.BackColor = System.Drawing.Color.White
        Me.lblHorario_005.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_005.Location = New System.Drawing.Point(88, 94)
        Me.lblHorario_005.Name = "lblHorario_005"
        Me.lblHorario_005.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_005.TabIndex = 202
        Me.lblHorario_005.Text = "AB"
        Me.lblHorario_005.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_006
        '
        Me.lblHorario_006.BackColor = System.Drawing.Color.White
        Me.lblHorario_006.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_006.Location = New System.Drawing.Point(108, 94)
        Me.lblHorario_006.Name = "lblHorario_006"
        Me.lblHorario_006.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_006.TabIndex = 201
        Me.lblHorario_006.Text = "AB"
        Me.lblHorario_006.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_007
        '
        Me.lblHorario_007.BackColor = System.Drawing.Color.White
        Me.lblHorario_007.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_007.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_007.Location = New System.Drawing.Point(128, 94)
        Me.lblHorario_007.Name = "lblHorario_007"
        Me.lblHorario_007.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_007.TabIndex = 200
        Me.lblHorario_007.Text = "AB"
        Me.lblHorario_007.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_008
        '
        Me.lblHorario_008.BackColor = System.Drawing.Color.White
        Me.lblHorario_008.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_008.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_008.Location = New System.Drawing.Point(148, 94)
        Me.lblHorario_008.Name = "lblHorario_008"
        Me.lblHorario_008.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_008.TabIndex = 199
        Me.lblHorario_008.Text = "AB"
        Me.lblHorario_008.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_009
        '
        Me.lblHorario_009.BackColor = System.Drawing.Color.White
        Me.lblHorario_009.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_009.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_009.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_009.Location = New System.Drawing.Point(168, 94)
        Me.lblHorario_009.Name = "lblHorario_009"
        Me.lblHorario_009.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_009.TabIndex = 198
        Me.lblHorario_009.Text = "AB"
        Me.lblHorario_009.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_010
        '
        Me.lblHorario_010.BackColor = System.Drawing.Color.White
        Me.lblHorario_010.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_010.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_010.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_010.Location = New System.Drawing.Point(188, 94)
        Me.lblHorario_010.Name = "lblHorario_010"
        Me.lblHorario_010.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_010.TabIndex = 197
        Me.lblHorario_010.Text = "AB"
        Me.lblHorario_010.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_011
        '
        Me.lblHorario_011.BackColor = System.Drawing.Color.White
        Me.lblHorario_011.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_011.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_011.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_011.Location = New System.Drawing.Point(208, 94)
        Me.lblHorario_011.Name = "lblHorario_011"
        Me.lblHorario_011.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_011.TabIndex = 196
        Me.lblHorario_011.Text = "AB"
        Me.lblHorario_011.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_012
        '
        Me.lblHorario_012.BackColor = System.Drawing.Color.White
        Me.lblHorario_012.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_012.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_012.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_012.Location = New System.Drawing.Point(228, 94)
        Me.lblHorario_012.Name = "lblHorario_012"
        Me.lblHorario_012.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_012.TabIndex = 195
        Me.lblHorario_012.Text = "AB"
        Me.lblHorario_012.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_013
        '
        Me.lblHorario_013.BackColor = System.Drawing.Color.White
        Me.lblHorario_013.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_013.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_013.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_013.Location = New System.Drawing.Point(248, 94)
        Me.lblHorario_013.Name = "lblHorario_013"
        Me.lblHorario_013.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_013.TabIndex = 194
        Me.lblHorario_013.Text = "AB"
        Me.lblHorario_013.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_014
        '
        Me.lblHorario_014.BackColor = System.Drawing.Color.White
        Me.lblHorario_014.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_014.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_014.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_014.Location = New System.Drawing.Point(268, 94)
        Me.lblHorario_014.Name = "lblHorario_014"
        Me.lblHorario_014.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_014.TabIndex = 193
        Me.lblHorario_014.Text = "AB"
        Me.lblHorario_014.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_015
        '
        Me.lblHorario_015.BackColor = System.Drawing.Color.White
        Me.lblHorario_015.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_015.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_015.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_015.Location = New System.Drawing.Point(288, 94)
        Me.lblHorario_015.Name = "lblHorario_015"
        Me.lblHorario_015.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_015.TabIndex = 192
        Me.lblHorario_015.Text = "AB"
        Me.lblHorario_015.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_016
        '
        Me.lblHorario_016.BackColor = System.Drawing.Color.White
        Me.lblHorario_016.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_016.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_016.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_016.Location = New System.Drawing.Point(308, 94)
        Me.lblHorario_016.Name = "lblHorario_016"
        Me.lblHorario_016.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_016.TabIndex = 191
        Me.lblHorario_016.Text = "AB"
        Me.lblHorario_016.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_017
        '
        Me.lblHorario_017.BackColor = System.Drawing.Color.White
        Me.lblHorario_017.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_017.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_017.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_017.Location = New System.Drawing.Point(328, 94)
        Me.lblHorario_017.Name = "lblHorario_017"
        Me.lblHorario_017.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_017.TabIndex = 190
        Me.lblHorario_017.Text = "AB"
        Me.lblHorario_017.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_018
        '
        Me.lblHorario_018.BackColor = System.Drawing.Color.White
        Me.lblHorario_018.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_018.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_018.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_018.Location = New System.Drawing.Point(348, 94)
        Me.lblHorario_018.Name = "lblHorario_018"
        Me.lblHorario_018.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_018.TabIndex = 189
        Me.lblHorario_018.Text = "AB"
        Me.lblHorario_018.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_019
        '
        Me.lblHorario_019.BackColor = System.Drawing.Color.White
        Me.lblHorario_019.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_019.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_019.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_019.Location = New System.Drawing.Point(368, 94)
        Me.lblHorario_019.Name = "lblHorario_019"
        Me.lblHorario_019.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_019.TabIndex = 188
        Me.lblHorario_019.Text = "AB"
        Me.lblHorario_019.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_020
        '
        Me.lblHorario_020.BackColor = System.Drawing.Color.White
        Me.lblHorario_020.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_020.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_020.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_020.Location = New System.Drawing.Point(388, 94)
        Me.lblHorario_020.Name = "lblHorario_020"
        Me.lblHorario_020.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_020.TabIndex = 187
        Me.lblHorario_020.Text = "AB"
        Me.lblHorario_020.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_021
        '
        Me.lblHorario_021.BackColor = System.Drawing.Color.White
        Me.lblHorario_021.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_021.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_021.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_021.Location = New System.Drawing.Point(408, 94)
        Me.lblHorario_021.Name = "lblHorario_021"
        Me.lblHorario_021.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_021.TabIndex = 186
        Me.lblHorario_021.Text = "AB"
        Me.lblHorario_021.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_022
        '
        Me.lblHorario_022.BackColor = System.Drawing.Color.White
        Me.lblHorario_022.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_022.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_022.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_022.Location = New System.Drawing.Point(428, 94)
        Me.lblHorario_022.Name = "lblHorario_022"
        Me.lblHorario_022.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_022.TabIndex = 185
        Me.lblHorario_022.Text = "AB"
        Me.lblHorario_022.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_023
        '
        Me.lblHorario_023.BackColor = System.Drawing.Color.White
        Me.lblHorario_023.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_023.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_023.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_023.Location = New System.Drawing.Point(448, 94)
        Me.lblHorario_023.Name = "lblHorario_023"
        Me.lblHorario_023.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_023.TabIndex = 184
        Me.lblHorario_023.Text = "AB"
        Me.lblHorario_023.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_024
        '
        Me.lblHorario_024.BackColor = System.Drawing.Color.White
        Me.lblHorario_024.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_024.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_024.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_024.Location = New System.Drawing.Point(468, 94)
        Me.lblHorario_024.Name = "lblHorario_024"
        Me.lblHorario_024.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_024.TabIndex = 183
        Me.lblHorario_024.Text = "AB"
        Me.lblHorario_024.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_025
        '
        Me.lblHorario_025.BackColor = System.Drawing.Color.White
        Me.lblHorario_025.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_025.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_025.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_025.Location = New System.Drawing.Point(488, 94)
        Me.lblHorario_025.Name = "lblHorario_025"
        Me.lblHorario_025.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_025.TabIndex = 182
        Me.lblHorario_025.Text = "AB"
        Me.lblHorario_025.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_026
        '
        Me.lblHorario_026.BackColor = System.Drawing.Color.White
        Me.lblHorario_026.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_026.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_026.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_026.Location = New System.Drawing.Point(508, 94)
        Me.lblHorario_026.Name = "lblHorario_026"
        Me.lblHorario_026.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_026.TabIndex = 181
        Me.lblHorario_026.Text = "AB"
        Me.lblHorario_026.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_027
        '
        Me.lblHorario_027.BackColor = System.Drawing.Color.White
        Me.lblHorario_027.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_027.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_027.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_027.Location = New System.Drawing.Point(528, 94)
        Me.lblHorario_027.Name = "lblHorario_027"
        Me.lblHorario_027.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_027.TabIndex = 180
        Me.lblHorario_027.Text = "AB"
        Me.lblHorario_027.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_028
        '
        Me.lblHorario_028.BackColor = System.Drawing.Color.White
        Me.lblHorario_028.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_028.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_028.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_028.Location = New System.Drawing.Point(548, 94)
        Me.lblHorario_028.Name = "lblHorario_028"
        Me.lblHorario_028.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_028.TabIndex = 179
        Me.lblHorario_028.Text = "AB"
        Me.lblHorario_028.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_029
        '
        Me.lblHorario_029.BackColor = System.Drawing.Color.White
        Me.lblHorario_029.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_029.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_029.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_029.Location = New System.Drawing.Point(568, 94)
        Me.lblHorario_029.Name = "lblHorario_029"
        Me.lblHorario_029.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_029.TabIndex = 178
        Me.lblHorario_029.Text = "AB"
        Me.lblHorario_029.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_030
        '
        Me.lblHorario_030.BackColor = System.Drawing.Color.White
        Me.lblHorario_030.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_030.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_030.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_030.Location = New System.Drawing.Point(588, 94)
        Me.lblHorario_030.Name = "lblHorario_030"
        Me.lblHorario_030.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_030.TabIndex = 177
        Me.lblHorario_030.Text = "AB"
        Me.lblHorario_030.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHorario_031
        '
        Me.lblHorario_031.BackColor = System.Drawing.Color.White
        Me.lblHorario_031.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHorario_031.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorario_031.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHorario_031.Location = New System.Drawing.Point(608, 94)
        Me.lblHorario_031.Name = "lblHorario_031"
        Me.lblHorario_031.Size = New System.Drawing.Size(17, 17)
        Me.lblHorario_031.TabIndex = 176
        Me.lblHorario_031.Text = "AB"
        Me.lblHorario_031.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_030
        '
        Me.lblDia_030.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_030.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDia_030.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_030.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_030.Location = New System.Drawing.Point(588, 58)
        Me.lblDia_030.Name = "lblDia_030"
        Me.lblDia_030.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_030.TabIndex = 170
        Me.lblDia_030.Text = "01"
        Me.lblDia_030.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_029
        '
        Me.lblDia_029.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_029.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDia_029.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_029.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_029.Location = New System.Drawing.Point(568, 58)
        Me.lblDia_029.Name = "lblDia_029"
        Me.lblDia_029.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_029.TabIndex = 169
        Me.lblDia_029.Text = "01"
        Me.lblDia_029.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_028
        '
        Me.lblDia_028.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_028.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDia_028.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_028.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_028.Location = New System.Drawing.Point(548, 58)
        Me.lblDia_028.Name = "lblDia_028"
        Me.lblDia_028.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_028.TabIndex = 168
        Me.lblDia_028.Text = "01"
        Me.lblDia_028.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_027
        '
        Me.lblDia_027.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_027.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDia_027.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_027.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_027.Location = New System.Drawing.Point(528, 58)
        Me.lblDia_027.Name = "lblDia_027"
        Me.lblDia_027.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_027.TabIndex = 167
        Me.lblDia_027.Text = "01"
        Me.lblDia_027.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_026
        '
        Me.lblDia_026.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_026.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDia_026.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_026.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_026.Location = New System.Drawing.Point(508, 58)
        Me.lblDia_026.Name = "lblDia_026"
        Me.lblDia_026.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_026.TabIndex = 166
        Me.lblDia_026.Text = "01"
        Me.lblDia_026.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_025
        '
        Me.lblDia_025.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_025.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDia_025.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_025.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_025.Location = New System.Drawing.Point(488, 58)
        Me.lblDia_025.Name = "lblDia_025"
        Me.lblDia_025.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_025.TabIndex = 165
        Me.lblDia_025.Text = "01"
        Me.lblDia_025.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_024
        '
        Me.lblDia_024.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_024.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDia_024.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_024.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_024.Location = New System.Drawing.Point(468, 58)
        Me.lblDia_024.Name = "lblDia_024"
        Me.lblDia_024.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_024.TabIndex = 164
        Me.lblDia_024.Text = "01"
        Me.lblDia_024.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_023
        '
        Me.lblDia_023.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_023.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDia_023.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_023.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_023.Location = New System.Drawing.Point(448, 58)
        Me.lblDia_023.Name = "lblDia_023"
        Me.lblDia_023.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_023.TabIndex = 163
        Me.lblDia_023.Text = "01"
        Me.lblDia_023.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_022
        '
        Me.lblDia_022.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_022.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDia_022.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_022.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_022.Location = New System.Drawing.Point(428, 58)
        Me.lblDia_022.Name = "lblDia_022"
        Me.lblDia_022.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_022.TabIndex = 162
        Me.lblDia_022.Text = "01"
        Me.lblDia_022.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_021
        '
        Me.lblDia_021.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_021.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDia_021.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_021.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_021.Location = New System.Drawing.Point(408, 58)
        Me.lblDia_021.Name = "lblDia_021"
        Me.lblDia_021.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_021.TabIndex = 161
        Me.lblDia_021.Text = "01"
        Me.lblDia_021.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_020
        '
        Me.lblDia_020.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_020.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDia_020.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_020.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_020.Location = New System.Drawing.Point(388, 58)
        Me.lblDia_020.Name = "lblDia_020"
        Me.lblDia_020.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_020.TabIndex = 160
        Me.lblDia_020.Text = "01"
        Me.lblDia_020.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_019
        '
        Me.lblDia_019.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_019.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDia_019.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_019.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_019.Location = New System.Drawing.Point(368, 58)
        Me.lblDia_019.Name = "lblDia_019"
        Me.lblDia_019.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_019.TabIndex = 159
        Me.lblDia_019.Text = "01"
        Me.lblDia_019.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_018
        '
        Me.lblDia_018.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_018.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDia_018.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_018.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_018.Location = New System.Drawing.Point(348, 58)
        Me.lblDia_018.Name = "lblDia_018"
        Me.lblDia_018.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_018.TabIndex = 158
        Me.lblDia_018.Text = "01"
        Me.lblDia_018.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_017
        '
        Me.lblDia_017.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_017.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDia_017.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_017.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_017.Location = New System.Drawing.Point(328, 58)
        Me.lblDia_017.Name = "lblDia_017"
        Me.lblDia_017.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_017.TabIndex = 157
        Me.lblDia_017.Text = "01"
        Me.lblDia_017.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_016
        '
        Me.lblDia_016.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_016.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDia_016.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_016.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_016.Location = New System.Drawing.Point(308, 58)
        Me.lblDia_016.Name = "lblDia_016"
        Me.lblDia_016.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_016.TabIndex = 156
        Me.lblDia_016.Text = "01"
        Me.lblDia_016.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_015
        '
        Me.lblDia_015.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_015.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDia_015.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_015.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_015.Location = New System.Drawing.Point(288, 58)
        Me.lblDia_015.Name = "lblDia_015"
        Me.lblDia_015.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_015.TabIndex = 155
        Me.lblDia_015.Text = "01"
        Me.lblDia_015.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_014
        '
        Me.lblDia_014.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_014.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDia_014.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_014.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_014.Location = New System.Drawing.Point(268, 58)
        Me.lblDia_014.Name = "lblDia_014"
        Me.lblDia_014.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_014.TabIndex = 154
        Me.lblDia_014.Text = "01"
        Me.lblDia_014.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_013
        '
        Me.lblDia_013.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_013.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDia_013.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_013.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_013.Location = New System.Drawing.Point(248, 58)
        Me.lblDia_013.Name = "lblDia_013"
        Me.lblDia_013.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_013.TabIndex = 153
        Me.lblDia_013.Text = "01"
        Me.lblDia_013.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_012
        '
        Me.lblDia_012.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_012.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDia_012.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_012.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_012.Location = New System.Drawing.Point(228, 58)
        Me.lblDia_012.Name = "lblDia_012"
        Me.lblDia_012.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_012.TabIndex = 152
        Me.lblDia_012.Text = "01"
        Me.lblDia_012.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_011
        '
        Me.lblDia_011.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_011.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDia_011.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_011.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_011.Location = New System.Drawing.Point(208, 58)
        Me.lblDia_011.Name = "lblDia_011"
        Me.lblDia_011.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_011.TabIndex = 151
        Me.lblDia_011.Text = "01"
        Me.lblDia_011.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_010
        '
        Me.lblDia_010.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_010.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDia_010.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_010.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_010.Location = New System.Drawing.Point(188, 58)
        Me.lblDia_010.Name = "lblDia_010"
        Me.lblDia_010.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_010.TabIndex = 150
        Me.lblDia_010.Text = "01"
        Me.lblDia_010.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_009
        '
        Me.lblDia_009.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_009.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDia_009.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_009.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_009.Location = New System.Drawing.Point(168, 58)
        Me.lblDia_009.Name = "lblDia_009"
        Me.lblDia_009.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_009.TabIndex = 149
        Me.lblDia_009.Text = "01"
        Me.lblDia_009.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_008
        '
        Me.lblDia_008.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_008.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDia_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_008.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_008.Location = New System.Drawing.Point(148, 58)
        Me.lblDia_008.Name = "lblDia_008"
        Me.lblDia_008.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_008.TabIndex = 148
        Me.lblDia_008.Text = "01"
        Me.lblDia_008.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_007
        '
        Me.lblDia_007.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_007.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDia_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_007.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_007.Location = New System.Drawing.Point(128, 58)
        Me.lblDia_007.Name = "lblDia_007"
        Me.lblDia_007.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_007.TabIndex = 147
        Me.lblDia_007.Text = "01"
        Me.lblDia_007.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_006
        '
        Me.lblDia_006.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_006.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDia_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_006.Location = New System.Drawing.Point(108, 58)
        Me.lblDia_006.Name = "lblDia_006"
        Me.lblDia_006.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_006.TabIndex = 146
        Me.lblDia_006.Text = "01"
        Me.lblDia_006.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_005
        '
        Me.lblDia_005.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_005.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDia_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_005.Location = New System.Drawing.Point(88, 58)
        Me.lblDia_005.Name = "lblDia_005"
        Me.lblDia_005.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_005.TabIndex = 145
        Me.lblDia_005.Text = "01"
        Me.lblDia_005.TextAlign = System.Drawing.ContentAlignment.TopCenter

    End Sub

End Class
