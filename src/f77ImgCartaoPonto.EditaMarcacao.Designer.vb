Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary

Partial Friend Class f77ImgCartaoPonto
    Inherits VBLibrary.VB6Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77ImgCartaoPonto))
        Me.lblCodO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodO.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCodO.Location = New System.Drawing.Point(8, 16)
        Me.lblCodO.Name = "lblCodO"
        Me.lblCodO.Size = New System.Drawing.Size(45, 17)
        Me.lblCodO.TabIndex = 52
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(1, 128)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 13)
        Me.Label3.TabIndex = 51
        Me.Label3.text = "Motivo/justificativa"
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(2, 61)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(39, 13)
        Me.Label10.TabIndex = 50
        Me.Label10.text = "Motivo"
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(1, 84)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(113, 13)
        Me.Label11.TabIndex = 49
        Me.Label11.text = "Ocorrência abonadora"
        Me.lblODescricao.BackColor = System.Drawing.SystemColors.Control
        Me.lblODescricao.BorderStyle = VBLibrary.VB6BorderStyleConstants.VB6Fixed
        Me.lblODescricao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblODescricao.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblODescricao.Location = New System.Drawing.Point(56, 16)
        Me.lblODescricao.Name = "lblODescricao"
        Me.lblODescricao.Size = New System.Drawing.Size(321, 17)
        Me.lblODescricao.TabIndex = 47
        Me.lblODescricao.text = "Descrição origem"
        Me.grMovim.AllowBigSelection = False
        Me.grMovim.AllowUserResizing = MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grMovim.Appearance = MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grMovim.BackColorBkg = System.Drawing.Color.Empty
        Me.grMovim.BackColorFixed = System.Drawing.Color.Empty
        Me.grMovim.BackColorSel = System.Drawing.Color.Empty
        Me.grMovim.BorderStyle = MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grMovim.Cols = 4
        Me.grMovim.FixedCols = 0
        Me.grMovim.FocusRect = MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grMovim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grMovim.ForeColorFixed = System.Drawing.Color.Empty
        Me.grMovim.ForeColorSel = System.Drawing.Color.Empty
        Me.grMovim.FormatString = Nothing
        Me.grMovim.GridColor = System.Drawing.Color.Empty
        Me.grMovim.GridColorFixed = System.Drawing.Color.Empty
        Me.grMovim.GridLines = MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grMovim.GridLinesFixed = MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grMovim.GridLineWidth = 0
        Me.grMovim.HighLight = MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grMovim.Location = New System.Drawing.Point(8, 16)
        Me.grMovim.Name = "grMovim"
        Me.grMovim.Redraw = False
        Me.grMovim.SelectionMode = MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grMovim.Size = New System.Drawing.Size(387, 149)
        Me.grMovim.TabIndex = 55
        Me.SSTab1_TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage2.Controls.Add(Me.SSTab2)
        Me.SSTab1_TabPage2.Controls.Add(Me.cmdProcessa)
        Me.SSTab1_TabPage2.Controls.Add(Me.cmdJustifMarcacao)
        Me.SSTab1_TabPage2.Controls.Add(Me.cmdCancelaMarcacao)
        Me.SSTab1_TabPage2.Controls.Add(Me.cmdSalvaMarcacao)
        Me.SSTab1_TabPage2.Controls.Add(Me.txcodJustMarcacao)
        Me.SSTab1_TabPage2.Controls.Add(Me.cmdLotacao)
        Me.SSTab1_TabPage2.Controls.Add(Me.txCodLotacao)
        Me.SSTab1_TabPage2.Controls.Add(Me.chkCompensado)
        Me.SSTab1_TabPage2.Controls.Add(Me.chkUtil)
        Me.SSTab1_TabPage2.Controls.Add(Me.lblJustifMarcacao)
        Me.SSTab1_TabPage2.Controls.Add(Me.Label13)
        Me.SSTab1_TabPage2.Controls.Add(Me.lblHorarioRef)
        Me.SSTab1_TabPage2.Controls.Add(Me.Label12)
        Me.SSTab1_TabPage2.Controls.Add(Me.lblLotacao)
        Me.SSTab1_TabPage2.Controls.Add(Me.Label33)
        Me.SSTab1_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage2.Name = "SSTab1_TabPage2"
        Me.SSTab1_TabPage2.Size = New System.Drawing.Size(400, 353)
        Me.SSTab1_TabPage2.TabIndex = 2
        Me.SSTab1_TabPage2.text = "Edita marcação"
        Me.SSTab2.Controls.Add(Me.SSTab2_TabPage0)
        Me.SSTab2.Controls.Add(Me.SSTab2_TabPage1)
        Me.SSTab2.Controls.Add(Me.SSTab2_TabPage2)
        Me.SSTab2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab2.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab2.Location = New System.Drawing.Point(9, 44)
        Me.SSTab2.Multiline = True
        Me.SSTab2.Name = "SSTab2"
        Me.SSTab2.SelectedIndex = 0
        Me.SSTab2.ShowToolTips = True
        Me.SSTab2.Size = New System.Drawing.Size(379, 209)
        Me.SSTab2.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab2.Tab = 0
        Me.SSTab2.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab2.TabIndex = 86
        Me.SSTab2.TabMaxWidth = 0.0!
        Me.SSTab2_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab2_TabPage0.Controls.Add(Me.cmdSetaS3D)
        Me.SSTab2_TabPage0.Controls.Add(Me.cmdSetaS6E)
        Me.SSTab2_TabPage0.Controls.Add(Me.cmdSetaE6D)
        Me.SSTab2_TabPage0.Controls.Add(Me.cmdSetaE6E)
        Me.SSTab2_TabPage0.Controls.Add(Me.cmdSetaS5D)
        Me.SSTab2_TabPage0.Controls.Add(Me.cmdSetaS5E)
        Me.SSTab2_TabPage0.Controls.Add(Me.cmdSetaE5D)
        Me.SSTab2_TabPage0.Controls.Add(Me.cmdSetaE5E)
        Me.SSTab2_TabPage0.Controls.Add(Me.cmdSetaS4D)
        Me.SSTab2_TabPage0.Controls.Add(Me.cmdSetaS4E)
        Me.SSTab2_TabPage0.Controls.Add(Me.cmdSetaE4D)
        Me.SSTab2_TabPage0.Controls.Add(Me.cmdSetaE4E)
        Me.SSTab2_TabPage0.Controls.Add(Me.cmdSetaS3E)
        Me.SSTab2_TabPage0.Controls.Add(Me.cmdSetaE3E)
        Me.SSTab2_TabPage0.Controls.Add(Me.cmdSetaE3D)
        Me.SSTab2_TabPage0.Controls.Add(Me.cmdSetaS2E)
        Me.SSTab2_TabPage0.Controls.Add(Me.cmdSetaS2D)
        Me.SSTab2_TabPage0.Controls.Add(Me.cmdSetaE2E)
        Me.SSTab2_TabPage0.Controls.Add(Me.cmdSetaE2D)
        Me.SSTab2_TabPage0.Controls.Add(Me.cmdSetaS1E)
        Me.SSTab2_TabPage0.Controls.Add(Me.cmdSetaS1D)
        Me.SSTab2_TabPage0.Controls.Add(Me.cmdSetaE1D)
        Me.SSTab2_TabPage0.Controls.Add(Me.txE1)
        Me.SSTab2_TabPage0.Controls.Add(Me.txS1)
        Me.SSTab2_TabPage0.Controls.Add(Me.txE2)
        Me.SSTab2_TabPage0.Controls.Add(Me.txS2)
        Me.SSTab2_TabPage0.Controls.Add(Me.txE3)
        Me.SSTab2_TabPage0.Controls.Add(Me.txS3)
        Me.SSTab2_TabPage0.Controls.Add(Me.txE4)
        Me.SSTab2_TabPage0.Controls.Add(Me.txS4)
        Me.SSTab2_TabPage0.Controls.Add(Me.txE5)
        Me.SSTab2_TabPage0.Controls.Add(Me.txS5)
        Me.SSTab2_TabPage0.Controls.Add(Me.txE6)
        Me.SSTab2_TabPage0.Controls.Add(Me.txS6)
        Me.SSTab2_TabPage0.Controls.Add(Me.Label40)
        Me.SSTab2_TabPage0.Controls.Add(Me.Label39)
        Me.SSTab2_TabPage0.Controls.Add(Me.Label38)
        Me.SSTab2_TabPage0.Controls.Add(Me.Label37)
        Me.SSTab2_TabPage0.Controls.Add(Me.Label36)
        Me.SSTab2_TabPage0.Controls.Add(Me.Label35)
        Me.SSTab2_TabPage0.Controls.Add(Me.Label14)
        Me.SSTab2_TabPage0.Controls.Add(Me.Label15)
        Me.SSTab2_TabPage0.Controls.Add(Me.Label17)
        Me.SSTab2_TabPage0.Controls.Add(Me.Label18)
        Me.SSTab2_TabPage0.Controls.Add(Me.Label19)
        Me.SSTab2_TabPage0.Controls.Add(Me.Label20)
        Me.SSTab2_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab2_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab2_TabPage0.Name = "SSTab2_TabPage0"
        Me.SSTab2_TabPage0.Size = New System.Drawing.Size(371, 181)
        Me.SSTab2_TabPage0.TabIndex = 0
        Me.SSTab2_TabPage0.text = "Marcação"
        Me.cmdSetaS3D.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetaS3D.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSetaS3D.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetaS3D.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSetaS3D.Image = CType(resources.GetObject("cmdSetaS3D.Image"), System.Drawing.Image)
        Me.cmdSetaS3D.Location = New System.Drawing.Point(320, 60)
        Me.cmdSetaS3D.Name = "cmdSetaS3D"
        Me.cmdSetaS3D.Picture = CType(resources.GetObject("cmdSetaS3D.Picture"), System.Drawing.Image)
        Me.cmdSetaS3D.Size = New System.Drawing.Size(13, 17)
        Me.cmdSetaS3D.Style = VBLibrary.VBRUN.ButtonConstants.vbButtonGraphical
        Me.cmdSetaS3D.TabIndex = 147
        Me.cmdSetaS3D.TabStop = False
        Me.cmdSetaS3D.UseVisualStyleBackColor = False
        Me.cmdSetaS6E.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetaS6E.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSetaS6E.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetaS6E.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSetaS6E.Image = CType(resources.GetObject("cmdSetaS6E.Image"), System.Drawing.Image)
        Me.cmdSetaS6E.Location = New System.Drawing.Point(292, 140)
        Me.cmdSetaS6E.Name = "cmdSetaS6E"
        Me.cmdSetaS6E.Picture = CType(resources.GetObject("cmdSetaS6E.Picture"), System.Drawing.Image)
        Me.cmdSetaS6E.Size = New System.Drawing.Size(13, 17)
        Me.cmdSetaS6E.Style = VBLibrary.VBRUN.ButtonConstants.vbButtonGraphical
        Me.cmdSetaS6E.TabIndex = 146
        Me.cmdSetaS6E.TabStop = False
        Me.cmdSetaS6E.UseVisualStyleBackColor = False
        Me.cmdSetaE6D.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetaE6D.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSetaE6D.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetaE6D.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSetaE6D.Image = CType(resources.GetObject("cmdSetaE6D.Image"), System.Drawing.Image)
        Me.cmdSetaE6D.Location = New System.Drawing.Point(268, 140)
        Me.cmdSetaE6D.Name = "cmdSetaE6D"
        Me.cmdSetaE6D.Picture = CType(resources.GetObject("cmdSetaE6D.Picture"), System.Drawing.Image)
        Me.cmdSetaE6D.Size = New System.Drawing.Size(13, 17)
        Me.cmdSetaE6D.Style = VBLibrary.VBRUN.ButtonConstants.vbButtonGraphical
        Me.cmdSetaE6D.TabIndex = 145
        Me.cmdSetaE6D.TabStop = False
        Me.cmdSetaE6D.UseVisualStyleBackColor = False
        Me.cmdSetaE6E.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetaE6E.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSetaE6E.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetaE6E.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSetaE6E.Image = CType(resources.GetObject("cmdSetaE6E.Image"), System.Drawing.Image)
        Me.cmdSetaE6E.Location = New System.Drawing.Point(240, 140)
        Me.cmdSetaE6E.Name = "cmdSetaE6E"
        Me.cmdSetaE6E.Picture = CType(resources.GetObject("cmdSetaE6E.Picture"), System.Drawing.Image)
        Me.cmdSetaE6E.Size = New System.Drawing.Size(13, 17)
        Me.cmdSetaE6E.Style = VBLibrary.VBRUN.ButtonConstants.vbButtonGraphical
        Me.cmdSetaE6E.TabIndex = 144
        Me.cmdSetaE6E.TabStop = False
        Me.cmdSetaE6E.UseVisualStyleBackColor = False
        Me.cmdSetaS5D.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetaS5D.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSetaS5D.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetaS5D.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSetaS5D.Image = CType(resources.GetObject("cmdSetaS5D.Image"), System.Drawing.Image)
        Me.cmdSetaS5D.Location = New System.Drawing.Point(212, 140)
        Me.cmdSetaS5D.Name = "cmdSetaS5D"
        Me.cmdSetaS5D.Picture = CType(resources.GetObject("cmdSetaS5D.Picture"), System.Drawing.Image)
        Me.cmdSetaS5D.Size = New System.Drawing.Size(13, 17)
        Me.cmdSetaS5D.Style = VBLibrary.VBRUN.ButtonConstants.vbButtonGraphical
        Me.cmdSetaS5D.TabIndex = 143
        Me.cmdSetaS5D.TabStop = False
        Me.cmdSetaS5D.UseVisualStyleBackColor = False
        Me.cmdSetaS5E.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetaS5E.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSetaS5E.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetaS5E.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSetaS5E.Image = CType(resources.GetObject("cmdSetaS5E.Image"), System.Drawing.Image)
        Me.cmdSetaS5E.Location = New System.Drawing.Point(184, 140)
        Me.cmdSetaS5E.Name = "cmdSetaS5E"
        Me.cmdSetaS5E.Picture = CType(resources.GetObject("cmdSetaS5E.Picture"), System.Drawing.Image)
        Me.cmdSetaS5E.Size = New System.Drawing.Size(13, 17)
        Me.cmdSetaS5E.Style = VBLibrary.VBRUN.ButtonConstants.vbButtonGraphical
        Me.cmdSetaS5E.TabIndex = 142
        Me.cmdSetaS5E.TabStop = False
        Me.cmdSetaS5E.UseVisualStyleBackColor = False
        Me.cmdSetaE5D.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetaE5D.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSetaE5D.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetaE5D.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSetaE5D.Image = CType(resources.GetObject("cmdSetaE5D.Image"), System.Drawing.Image)
        Me.cmdSetaE5D.Location = New System.Drawing.Point(160, 140)
        Me.cmdSetaE5D.Name = "cmdSetaE5D"
        Me.cmdSetaE5D.Picture = CType(resources.GetObject("cmdSetaE5D.Picture"), System.Drawing.Image)
        Me.cmdSetaE5D.Size = New System.Drawing.Size(13, 17)
        Me.cmdSetaE5D.Style = VBLibrary.VBRUN.ButtonConstants.vbButtonGraphical
        Me.cmdSetaE5D.TabIndex = 141
        Me.cmdSetaE5D.TabStop = False
        Me.cmdSetaE5D.UseVisualStyleBackColor = False
        Me.cmdSetaE5E.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetaE5E.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSetaE5E.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetaE5E.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSetaE5E.Image = CType(resources.GetObject("cmdSetaE5E.Image"), System.Drawing.Image)
        Me.cmdSetaE5E.Location = New System.Drawing.Point(132, 140)
        Me.cmdSetaE5E.Name = "cmdSetaE5E"
        Me.cmdSetaE5E.Picture = CType(resources.GetObject("cmdSetaE5E.Picture"), System.Drawing.Image)
        Me.cmdSetaE5E.Size = New System.Drawing.Size(13, 17)
        Me.cmdSetaE5E.Style = VBLibrary.VBRUN.ButtonConstants.vbButtonGraphical
        Me.cmdSetaE5E.TabIndex = 140
        Me.cmdSetaE5E.TabStop = False
        Me.cmdSetaE5E.UseVisualStyleBackColor = False
        Me.cmdSetaS4D.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetaS4D.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSetaS4D.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetaS4D.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSetaS4D.Image = CType(resources.GetObject("cmdSetaS4D.Image"), System.Drawing.Image)
        Me.cmdSetaS4D.Location = New System.Drawing.Point(104, 140)
        Me.cmdSetaS4D.Name = "cmdSetaS4D"
        Me.cmdSetaS4D.Picture = CType(resources.GetObject("cmdSetaS4D.Picture"), System.Drawing.Image)
        Me.cmdSetaS4D.Size = New System.Drawing.Size(13, 17)
        Me.cmdSetaS4D.Style = VBLibrary.VBRUN.ButtonConstants.vbButtonGraphical
        Me.cmdSetaS4D.TabIndex = 139
        Me.cmdSetaS4D.TabStop = False
        Me.cmdSetaS4D.UseVisualStyleBackColor = False
        Me.cmdSetaS4E.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetaS4E.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSetaS4E.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetaS4E.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSetaS4E.Image = CType(resources.GetObject("cmdSetaS4E.Image"), System.Drawing.Image)
        Me.cmdSetaS4E.Location = New System.Drawing.Point(76, 140)
        Me.cmdSetaS4E.Name = "cmdSetaS4E"
        Me.cmdSetaS4E.Picture = CType(resources.GetObject("cmdSetaS4E.Picture"), System.Drawing.Image)
        Me.cmdSetaS4E.Size = New System.Drawing.Size(13, 17)
        Me.cmdSetaS4E.Style = VBLibrary.VBRUN.ButtonConstants.vbButtonGraphical
        Me.cmdSetaS4E.TabIndex = 138
        Me.cmdSetaS4E.TabStop = False
        Me.cmdSetaS4E.UseVisualStyleBackColor = False
        Me.cmdSetaE4D.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetaE4D.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSetaE4D.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetaE4D.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSetaE4D.Image = CType(resources.GetObject("cmdSetaE4D.Image"), System.Drawing.Image)
        Me.cmdSetaE4D.Location = New System.Drawing.Point(52, 140)
        Me.cmdSetaE4D.Name = "cmdSetaE4D"
        Me.cmdSetaE4D.Picture = CType(resources.GetObject("cmdSetaE4D.Picture"), System.Drawing.Image)
        Me.cmdSetaE4D.Size = New System.Drawing.Size(13, 17)
        Me.cmdSetaE4D.Style = VBLibrary.VBRUN.ButtonConstants.vbButtonGraphical
        Me.cmdSetaE4D.TabIndex = 137
        Me.cmdSetaE4D.TabStop = False
        Me.cmdSetaE4D.UseVisualStyleBackColor = False
        Me.cmdSetaE4E.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetaE4E.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSetaE4E.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetaE4E.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSetaE4E.Image = CType(resources.GetObject("cmdSetaE4E.Image"), System.Drawing.Image)
        Me.cmdSetaE4E.Location = New System.Drawing.Point(24, 140)
        Me.cmdSetaE4E.Name = "cmdSetaE4E"
        Me.cmdSetaE4E.Picture = CType(resources.GetObject("cmdSetaE4E.Picture"), System.Drawing.Image)
        Me.cmdSetaE4E.Size = New System.Drawing.Size(13, 17)
        Me.cmdSetaE4E.Style = VBLibrary.VBRUN.ButtonConstants.vbButtonGraphical
        Me.cmdSetaE4E.TabIndex = 136
        Me.cmdSetaE4E.TabStop = False
        Me.cmdSetaE4E.UseVisualStyleBackColor = False
        Me.cmdSetaS3E.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetaS3E.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSetaS3E.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetaS3E.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSetaS3E.Image = CType(resources.GetObject("cmdSetaS3E.Image"), System.Drawing.Image)
        Me.cmdSetaS3E.Location = New System.Drawing.Point(292, 60)
        Me.cmdSetaS3E.Name = "cmdSetaS3E"
        Me.cmdSetaS3E.Picture = CType(resources.GetObject("cmdSetaS3E.Picture"), System.Drawing.Image)
        Me.cmdSetaS3E.Size = New System.Drawing.Size(13, 17)
        Me.cmdSetaS3E.Style = VBLibrary.VBRUN.ButtonConstants.vbButtonGraphical
        Me.cmdSetaS3E.TabIndex = 111
        Me.cmdSetaS3E.TabStop = False
        Me.cmdSetaS3E.UseVisualStyleBackColor = False
        Me.cmdSetaE3E.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetaE3E.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSetaE3E.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetaE3E.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSetaE3E.Image = CType(resources.GetObject("cmdSetaE3E.Image"), System.Drawing.Image)
        Me.cmdSetaE3E.Location = New System.Drawing.Point(240, 60)
        Me.cmdSetaE3E.Name = "cmdSetaE3E"
        Me.cmdSetaE3E.Picture = CType(resources.GetObject("cmdSetaE3E.Picture"), System.Drawing.Image)
        Me.cmdSetaE3E.Size = New System.Drawing.Size(13, 17)
        Me.cmdSetaE3E.Style = VBLibrary.VBRUN.ButtonConstants.vbButtonGraphical
        Me.cmdSetaE3E.TabIndex = 110
        Me.cmdSetaE3E.TabStop = False
        Me.cmdSetaE3E.UseVisualStyleBackColor = False
        Me.cmdSetaE3D.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetaE3D.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSetaE3D.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetaE3D.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSetaE3D.Image = CType(resources.GetObject("cmdSetaE3D.Image"), System.Drawing.Image)
        Me.cmdSetaE3D.Location = New System.Drawing.Point(268, 60)
        Me.cmdSetaE3D.Name = "cmdSetaE3D"
        Me.cmdSetaE3D.Picture = CType(resources.GetObject("cmdSetaE3D.Picture"), System.Drawing.Image)
        Me.cmdSetaE3D.Size = New System.Drawing.Size(13, 17)
        Me.cmdSetaE3D.Style = VBLibrary.VBRUN.ButtonConstants.vbButtonGraphical
        Me.cmdSetaE3D.TabIndex = 109
        Me.cmdSetaE3D.TabStop = False
        Me.cmdSetaE3D.UseVisualStyleBackColor = False
        Me.cmdSetaS2E.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetaS2E.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSetaS2E.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetaS2E.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSetaS2E.Image = CType(resources.GetObject("cmdSetaS2E.Image"), System.Drawing.Image)
        Me.cmdSetaS2E.Location = New System.Drawing.Point(184, 60)
        Me.cmdSetaS2E.Name = "cmdSetaS2E"
        Me.cmdSetaS2E.Picture = CType(resources.GetObject("cmdSetaS2E.Picture"), System.Drawing.Image)
        Me.cmdSetaS2E.Size = New System.Drawing.Size(13, 17)
        Me.cmdSetaS2E.Style = VBLibrary.VBRUN.ButtonConstants.vbButtonGraphical
        Me.cmdSetaS2E.TabIndex = 108
        Me.cmdSetaS2E.TabStop = False
        Me.cmdSetaS2E.UseVisualStyleBackColor = False
        Me.cmdSetaS2D.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetaS2D.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSetaS2D.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetaS2D.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSetaS2D.Image = CType(resources.GetObject("cmdSetaS2D.Image"), System.Drawing.Image)
        Me.cmdSetaS2D.Location = New System.Drawing.Point(212, 60)
        Me.cmdSetaS2D.Name = "cmdSetaS2D"
        Me.cmdSetaS2D.Picture = CType(resources.GetObject("cmdSetaS2D.Picture"), System.Drawing.Image)
        Me.cmdSetaS2D.Size = New System.Drawing.Size(13, 17)
        Me.cmdSetaS2D.Style = VBLibrary.VBRUN.ButtonConstants.vbButtonGraphical
        Me.cmdSetaS2D.TabIndex = 107
        Me.cmdSetaS2D.TabStop = False
        Me.cmdSetaS2D.UseVisualStyleBackColor = False
        Me.cmdSetaE2E.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetaE2E.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSetaE2E.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetaE2E.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSetaE2E.Image = CType(resources.GetObject("cmdSetaE2E.Image"), System.Drawing.Image)
        Me.cmdSetaE2E.Location = New System.Drawing.Point(132, 60)
        Me.cmdSetaE2E.Name = "cmdSetaE2E"
        Me.cmdSetaE2E.Picture = CType(resources.GetObject("cmdSetaE2E.Picture"), System.Drawing.Image)
        Me.cmdSetaE2E.Size = New System.Drawing.Size(13, 17)
        Me.cmdSetaE2E.Style = VBLibrary.VBRUN.ButtonConstants.vbButtonGraphical
        Me.cmdSetaE2E.TabIndex = 106
        Me.cmdSetaE2E.TabStop = False
        Me.cmdSetaE2E.UseVisualStyleBackColor = False
        Me.cmdSetaE2D.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetaE2D.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSetaE2D.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetaE2D.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSetaE2D.Image = CType(resources.GetObject("cmdSetaE2D.Image"), System.Drawing.Image)
        Me.cmdSetaE2D.Location = New System.Drawing.Point(160, 60)
        Me.cmdSetaE2D.Name = "cmdSetaE2D"
        Me.cmdSetaE2D.Picture = CType(resources.GetObject("cmdSetaE2D.Picture"), System.Drawing.Image)
        Me.cmdSetaE2D.Size = New System.Drawing.Size(13, 17)
        Me.cmdSetaE2D.Style = VBLibrary.VBRUN.ButtonConstants.vbButtonGraphical
        Me.cmdSetaE2D.TabIndex = 105
        Me.cmdSetaE2D.TabStop = False
        Me.cmdSetaE2D.UseVisualStyleBackColor = False
        Me.cmdSetaS1E.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetaS1E.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSetaS1E.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetaS1E.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSetaS1E.Image = CType(resources.GetObject("cmdSetaS1E.Image"), System.Drawing.Image)
        Me.cmdSetaS1E.Location = New System.Drawing.Point(76, 60)
        Me.cmdSetaS1E.Name = "cmdSetaS1E"
        Me.cmdSetaS1E.Picture = CType(resources.GetObject("cmdSetaS1E.Picture"), System.Drawing.Image)
        Me.cmdSetaS1E.Size = New System.Drawing.Size(13, 17)
        Me.cmdSetaS1E.Style = VBLibrary.VBRUN.ButtonConstants.vbButtonGraphical
        Me.cmdSetaS1E.TabIndex = 104
        Me.cmdSetaS1E.TabStop = False
        Me.cmdSetaS1E.UseVisualStyleBackColor = False
        Me.cmdSetaS1D.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetaS1D.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSetaS1D.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetaS1D.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSetaS1D.Image = CType(resources.GetObject("cmdSetaS1D.Image"), System.Drawing.Image)
        Me.cmdSetaS1D.Location = New System.Drawing.Point(104, 60)
        Me.cmdSetaS1D.Name = "cmdSetaS1D"
        Me.cmdSetaS1D.Picture = CType(resources.GetObject("cmdSetaS1D.Picture"), System.Drawing.Image)
        Me.cmdSetaS1D.Size = New System.Drawing.Size(13, 17)
        Me.cmdSetaS1D.Style = VBLibrary.VBRUN.ButtonConstants.vbButtonGraphical
        Me.cmdSetaS1D.TabIndex = 103
        Me.cmdSetaS1D.TabStop = False
        Me.cmdSetaS1D.UseVisualStyleBackColor = False
        Me.cmdSetaE1D.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetaE1D.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSetaE1D.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetaE1D.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSetaE1D.Image = CType(resources.GetObject("cmdSetaE1D.Image"), System.Drawing.Image)
        Me.cmdSetaE1D.Location = New System.Drawing.Point(52, 60)
        Me.cmdSetaE1D.Name = "cmdSetaE1D"
        Me.cmdSetaE1D.Picture = CType(resources.GetObject("cmdSetaE1D.Picture"), System.Drawing.Image)
        Me.cmdSetaE1D.Size = New System.Drawing.Size(13, 17)
        Me.cmdSetaE1D.Style = VBLibrary.VBRUN.ButtonConstants.vbButtonGraphical
        Me.cmdSetaE1D.TabIndex = 102
        Me.cmdSetaE1D.TabStop = False
        Me.cmdSetaE1D.UseVisualStyleBackColor = False
        Me.txE1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txE1.HidePromptOnLeave = True
        Me.txE1.Location = New System.Drawing.Point(24, 36)
        Me.txE1.Mask = "##:##"
        Me.txE1.Name = "txE1"
        Me.txE1.ResetOnPrompt = False
        Me.txE1.ResetOnSpace = False
        Me.txE1.Size = New System.Drawing.Size(41, 20)
        Me.txE1.TabIndex = 112
        Me.txE1.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txS1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txS1.HidePromptOnLeave = True
        Me.txS1.Location = New System.Drawing.Point(76, 36)
        Me.txS1.Mask = "##:##"
        Me.txS1.Name = "txS1"
        Me.txS1.ResetOnPrompt = False
        Me.txS1.ResetOnSpace = False
        Me.txS1.Size = New System.Drawing.Size(41, 20)
        Me.txS1.TabIndex = 113
        Me.txS1.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txE2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txE2.HidePromptOnLeave = True
        Me.txE2.Location = New System.Drawing.Point(132, 36)
        Me.txE2.Mask = "##:##"
        Me.txE2.Name = "txE2"
        Me.txE2.ResetOnPrompt = False
        Me.txE2.ResetOnSpace = False
        Me.txE2.Size = New System.Drawing.Size(41, 20)
        Me.txE2.TabIndex = 114
        Me.txE2.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txS2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txS2.HidePromptOnLeave = True
        Me.txS2.Location = New System.Drawing.Point(184, 36)
        Me.txS2.Mask = "##:##"
        Me.txS2.Name = "txS2"
        Me.txS2.ResetOnPrompt = False
        Me.txS2.ResetOnSpace = False
        Me.txS2.Size = New System.Drawing.Size(41, 20)
        Me.txS2.TabIndex = 115
        Me.txS2.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txE3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txE3.HidePromptOnLeave = True
        Me.txE3.Location = New System.Drawing.Point(240, 36)
        Me.txE3.Mask = "##:##"
        Me.txE3.Name = "txE3"
        Me.txE3.ResetOnPrompt = False
        Me.txE3.ResetOnSpace = False
        Me.txE3.Size = New System.Drawing.Size(41, 20)
        Me.txE3.TabIndex = 116
        Me.txE3.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txS3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txS3.HidePromptOnLeave = True
        Me.txS3.Location = New System.Drawing.Point(292, 36)
        Me.txS3.Mask = "##:##"
        Me.txS3.Name = "txS3"
        Me.txS3.ResetOnPrompt = False
        Me.txS3.ResetOnSpace = False
        Me.txS3.Size = New System.Drawing.Size(41, 20)
        Me.txS3.TabIndex = 117
        Me.txS3.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txE4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txE4.HidePromptOnLeave = True
        Me.txE4.Location = New System.Drawing.Point(24, 116)
        Me.txE4.Mask = "##:##"
        Me.txE4.Name = "txE4"
        Me.txE4.ResetOnPrompt = False
        Me.txE4.ResetOnSpace = False
        Me.txE4.Size = New System.Drawing.Size(41, 20)
        Me.txE4.TabIndex = 130
        Me.txE4.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txS4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txS4.HidePromptOnLeave = True
        Me.txS4.Location = New System.Drawing.Point(76, 116)
        Me.txS4.Mask = "##:##"
        Me.txS4.Name = "txS4"
        Me.txS4.ResetOnPrompt = False
        Me.txS4.ResetOnSpace = False
        Me.txS4.Size = New System.Drawing.Size(41, 20)
        Me.txS4.TabIndex = 131
        Me.txS4.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txE5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txE5.HidePromptOnLeave = True
        Me.txE5.Location = New System.Drawing.Point(132, 116)
        Me.txE5.Mask = "##:##"
        Me.txE5.Name = "txE5"
        Me.txE5.ResetOnPrompt = False
        Me.txE5.ResetOnSpace = False
        Me.txE5.Size = New System.Drawing.Size(41, 20)
        Me.txE5.TabIndex = 132
        Me.txE5.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txS5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txS5.HidePromptOnLeave = True
        Me.txS5.Location = New System.Drawing.Point(184, 116)
        Me.txS5.Mask = "##:##"
        Me.txS5.Name = "txS5"
        Me.txS5.ResetOnPrompt = False
        Me.txS5.ResetOnSpace = False
        Me.txS5.Size = New System.Drawing.Size(41, 20)
        Me.txS5.TabIndex = 133
        Me.txS5.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txE6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txE6.HidePromptOnLeave = True
        Me.txE6.Location = New System.Drawing.Point(240, 116)
        Me.txE6.Mask = "##:##"
        Me.txE6.Name = "txE6"
        Me.txE6.ResetOnPrompt = False
        Me.txE6.ResetOnSpace = False
        Me.txE6.Size = New System.Drawing.Size(41, 20)
        Me.txE6.TabIndex = 134
        Me.txE6.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txS6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txS6.HidePromptOnLeave = True
        Me.txS6.Location = New System.Drawing.Point(292, 116)
        Me.txS6.Mask = "##:##"
        Me.txS6.Name = "txS6"
        Me.txS6.ResetOnPrompt = False
        Me.txS6.ResetOnSpace = False
        Me.txS6.Size = New System.Drawing.Size(41, 20)
        Me.txS6.TabIndex = 135
        Me.txS6.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.SystemColors.Control
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(290, 99)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(20, 13)
        Me.Label40.TabIndex = 129
        Me.Label40.text = "S6"
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.SystemColors.Control
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(182, 99)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(20, 13)
        Me.Label39.TabIndex = 128
        Me.Label39.text = "S5"
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.SystemColors.Control
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(74, 99)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(20, 13)
        Me.Label38.TabIndex = 127
        Me.Label38.text = "S4"
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.SystemColors.Control
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(238, 99)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(20, 13)
        Me.Label37.TabIndex = 126
        Me.Label37.text = "E6"
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.SystemColors.Control
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(130, 99)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(20, 13)
        Me.Label36.TabIndex = 125
        Me.Label36.text = "E5"
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.SystemColors.Control
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(22, 99)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(20, 13)
        Me.Label35.TabIndex = 124
        Me.Label35.text = "E4"
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(22, 19)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(20, 13)
        Me.Label14.TabIndex = 123
        Me.Label14.text = "E1"
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(130, 19)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(20, 13)
        Me.Label15.TabIndex = 122
        Me.Label15.text = "E2"
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(74, 19)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(20, 13)
        Me.Label17.TabIndex = 121
        Me.Label17.text = "S1"
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(182, 19)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(20, 13)
        Me.Label18.TabIndex = 120
        Me.Label18.text = "S2"
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(238, 19)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(20, 13)
        Me.Label19.TabIndex = 119
        Me.Label19.text = "E3"
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub
#End Region
End Class
