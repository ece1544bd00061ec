Partial Class f77CadEscDetalheNew
    Inherits VBLibrary.VB6Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'lblDiaCal_016
        '
        Me.lblDiaCal_016.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaCal_017
        '
        Me.lblDiaCal_017.BackColor = System.Drawing.Color.White
        Me.lblDiaCal_017.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDiaCal_017.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaCal_017.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaCal_017.Location = New System.Drawing.Point(328, 20)
        Me.lblDiaCal_017.Name = "lblDiaCal_017"
        Me.lblDiaCal_017.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaCal_017.TabIndex = 57
        Me.lblDiaCal_017.Text = "01"
        Me.lblDiaCal_017.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaCal_018
        '
        Me.lblDiaCal_018.BackColor = System.Drawing.Color.White
        Me.lblDiaCal_018.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDiaCal_018.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaCal_018.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaCal_018.Location = New System.Drawing.Point(348, 20)
        Me.lblDiaCal_018.Name = "lblDiaCal_018"
        Me.lblDiaCal_018.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaCal_018.TabIndex = 56
        Me.lblDiaCal_018.Text = "01"
        Me.lblDiaCal_018.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaCal_019
        '
        Me.lblDiaCal_019.BackColor = System.Drawing.Color.White
        Me.lblDiaCal_019.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDiaCal_019.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaCal_019.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaCal_019.Location = New System.Drawing.Point(368, 20)
        Me.lblDiaCal_019.Name = "lblDiaCal_019"
        Me.lblDiaCal_019.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaCal_019.TabIndex = 55
        Me.lblDiaCal_019.Text = "01"
        Me.lblDiaCal_019.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaCal_020
        '
        Me.lblDiaCal_020.BackColor = System.Drawing.Color.White
        Me.lblDiaCal_020.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDiaCal_020.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaCal_020.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaCal_020.Location = New System.Drawing.Point(388, 20)
        Me.lblDiaCal_020.Name = "lblDiaCal_020"
        Me.lblDiaCal_020.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaCal_020.TabIndex = 54
        Me.lblDiaCal_020.Text = "01"
        Me.lblDiaCal_020.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaCal_021
        '
        Me.lblDiaCal_021.BackColor = System.Drawing.Color.White
        Me.lblDiaCal_021.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDiaCal_021.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaCal_021.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaCal_021.Location = New System.Drawing.Point(408, 20)
        Me.lblDiaCal_021.Name = "lblDiaCal_021"
        Me.lblDiaCal_021.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaCal_021.TabIndex = 53
        Me.lblDiaCal_021.Text = "01"
        Me.lblDiaCal_021.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaCal_022
        '
        Me.lblDiaCal_022.BackColor = System.Drawing.Color.White
        Me.lblDiaCal_022.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDiaCal_022.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaCal_022.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaCal_022.Location = New System.Drawing.Point(428, 20)
        Me.lblDiaCal_022.Name = "lblDiaCal_022"
        Me.lblDiaCal_022.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaCal_022.TabIndex = 52
        Me.lblDiaCal_022.Text = "01"
        Me.lblDiaCal_022.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaCal_023
        '
        Me.lblDiaCal_023.BackColor = System.Drawing.Color.White
        Me.lblDiaCal_023.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDiaCal_023.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaCal_023.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaCal_023.Location = New System.Drawing.Point(448, 20)
        Me.lblDiaCal_023.Name = "lblDiaCal_023"
        Me.lblDiaCal_023.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaCal_023.TabIndex = 51
        Me.lblDiaCal_023.Text = "01"
        Me.lblDiaCal_023.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaCal_024
        '
        Me.lblDiaCal_024.BackColor = System.Drawing.Color.White
        Me.lblDiaCal_024.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDiaCal_024.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaCal_024.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaCal_024.Location = New System.Drawing.Point(468, 20)
        Me.lblDiaCal_024.Name = "lblDiaCal_024"
        Me.lblDiaCal_024.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaCal_024.TabIndex = 50
        Me.lblDiaCal_024.Text = "01"
        Me.lblDiaCal_024.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaCal_025
        '
        Me.lblDiaCal_025.BackColor = System.Drawing.Color.White
        Me.lblDiaCal_025.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDiaCal_025.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaCal_025.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaCal_025.Location = New System.Drawing.Point(488, 20)
        Me.lblDiaCal_025.Name = "lblDiaCal_025"
        Me.lblDiaCal_025.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaCal_025.TabIndex = 49
        Me.lblDiaCal_025.Text = "01"
        Me.lblDiaCal_025.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaCal_026
        '
        Me.lblDiaCal_026.BackColor = System.Drawing.Color.White
        Me.lblDiaCal_026.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDiaCal_026.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaCal_026.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaCal_026.Location = New System.Drawing.Point(508, 20)
        Me.lblDiaCal_026.Name = "lblDiaCal_026"
        Me.lblDiaCal_026.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaCal_026.TabIndex = 48
        Me.lblDiaCal_026.Text = "01"
        Me.lblDiaCal_026.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaCal_027
        '
        Me.lblDiaCal_027.BackColor = System.Drawing.Color.White
        Me.lblDiaCal_027.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDiaCal_027.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaCal_027.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaCal_027.Location = New System.Drawing.Point(528, 20)
        Me.lblDiaCal_027.Name = "lblDiaCal_027"
        Me.lblDiaCal_027.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaCal_027.TabIndex = 47
        Me.lblDiaCal_027.Text = "01"
        Me.lblDiaCal_027.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaCal_028
        '
        Me.lblDiaCal_028.BackColor = System.Drawing.Color.White
        Me.lblDiaCal_028.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDiaCal_028.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaCal_028.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaCal_028.Location = New System.Drawing.Point(548, 20)
        Me.lblDiaCal_028.Name = "lblDiaCal_028"
        Me.lblDiaCal_028.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaCal_028.TabIndex = 46
        Me.lblDiaCal_028.Text = "01"
        Me.lblDiaCal_028.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaCal_029
        '
        Me.lblDiaCal_029.BackColor = System.Drawing.Color.White
        Me.lblDiaCal_029.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDiaCal_029.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaCal_029.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaCal_029.Location = New System.Drawing.Point(568, 20)
        Me.lblDiaCal_029.Name = "lblDiaCal_029"
        Me.lblDiaCal_029.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaCal_029.TabIndex = 45
        Me.lblDiaCal_029.Text = "01"
        Me.lblDiaCal_029.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDiaCal_030
        '
        Me.lblDiaCal_030.BackColor = System.Drawing.Color.White
        Me.lblDiaCal_030.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDiaCal_030.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaCal_030.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaCal_030.Location = New System.Drawing.Point(588, 20)
        Me.lblDiaCal_030.Name = "lblDiaCal_030"
        Me.lblDiaCal_030.Size = New System.Drawing.Size(17, 17)
        Me.lblDiaCal_030.TabIndex = 44
        Me.lblDiaCal_030.Text = "01"
        Me.lblDiaCal_030.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCor_000
        '
        Me.lblCor_000.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.lblCor_000.BackColor = System.Drawing.SystemColors.Window
        Me.lblCor_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCor_000.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCor_000.Location = New System.Drawing.Point(8, 40)
        Me.lblCor_000.Name = "lblCor_000"
        Me.lblCor_000.Size = New System.Drawing.Size(123, 17)
        Me.lblCor_000.TabIndex = 43
        Me.lblCor_000.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCor_001
        '
        Me.lblCor_001.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.lblCor_001.BackColor = System.Drawing.SystemColors.Window
        Me.lblCor_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCor_001.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCor_001.Location = New System.Drawing.Point(128, 40)
        Me.lblCor_001.Name = "lblCor_001"
        Me.lblCor_001.Size = New System.Drawing.Size(123, 17)
        Me.lblCor_001.TabIndex = 42
        Me.lblCor_001.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCor_003
        '
        Me.lblCor_003.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.lblCor_003.BackColor = System.Drawing.SystemColors.Window
        Me.lblCor_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCor_003.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCor_003.Location = New System.Drawing.Point(372, 40)
        Me.lblCor_003.Name = "lblCor_003"
        Me.lblCor_003.Size = New System.Drawing.Size(131, 17)
        Me.lblCor_003.TabIndex = 41
        Me.lblCor_003.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCor_002
        '
        Me.lblCor_002.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.lblCor_002.BackColor = System.Drawing.SystemColors.Window
        Me.lblCor_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCor_002.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCor_002.Location = New System.Drawing.Point(248, 40)
        Me.lblCor_002.Name = "lblCor_002"
        Me.lblCor_002.Size = New System.Drawing.Size(127, 17)
        Me.lblCor_002.TabIndex = 40
        Me.lblCor_002.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCor_004
        '
        Me.lblCor_004.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.lblCor_004.BackColor = System.Drawing.SystemColors.Window
        Me.lblCor_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCor_004.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCor_004.Location = New System.Drawing.Point(500, 40)
        Me.lblCor_004.Name = "lblCor_004"
        Me.lblCor_004.Size = New System.Drawing.Size(127, 17)
        Me.lblCor_004.TabIndex = 39
        Me.lblCor_004.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PL1
        '
        Me.PL1.AutoRedraw = True
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(624, 16)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 175
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label3.Location = New System.Drawing.Point(16, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(569, 13)
        Me.Label3.TabIndex = 175
        Me.Label3.Text = "Apenas Colaboradores com Tipo de Marcação ""Escala"" no Cadastro de Pessoal (extens" & _
    "ão)  podem ser escalados."
        '
        'lblPessoa
        '
        Me.lblPessoa.BackColor = System.Drawing.SystemColors.Control
        Me.lblPessoa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPessoa.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPessoa.Location = New System.Drawing.Point(194, 38)
        Me.lblPessoa.Name = "lblPessoa"
        Me.lblPessoa.Size = New System.Drawing.Size(406, 17)
        Me.lblPessoa.TabIndex = 173
        Me.lblPessoa.Text = "pessoa"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(11, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 172
        Me.Label2.Text = "Crachá"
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
        Me.CRTBAR1.Size = New System.Drawing.Size(1106, 39)
        Me.CRTBAR1.TabIndex = 34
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
        Me.picTitulo.Size = New System.Drawing.Size(1106, 49)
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
        Me.lblTitulo.Size = New System.Drawing.Size(176, 13)
        Me.lblTitulo.TabIndex = 2
        Me.lblTitulo.Text = "Detalhe da Escala de Serviço"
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
        Me.lblSubtitulo.Size = New System.Drawing.Size(278, 13)
        Me.lblSubtitulo.TabIndex = 1
        Me.lblSubtitulo.Text = "Detalhe da Escala de Serviço normais e por revesamento"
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
        Me.grGrid.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grGrid.Size = New System.Drawing.Size(653, 149)
        Me.grGrid.TabIndex = 35
        Me.ToolTip1.SetToolTip(Me.grGrid, "Dê um duplo click para editar a escala do Colaborador!")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(5, 132)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(126, 13)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "Colaboradores escalados"
        '
        'lblDia_061
        '
        Me.lblDia_061.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_061.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_061.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_061.Location = New System.Drawing.Point(580, 0)
        Me.lblDia_061.Name = "lblDia_061"
        Me.lblDia_061.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_061.TabIndex = 33
        Me.lblDia_061.Text = "01"
        Me.lblDia_061.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_060
        '
        Me.lblDia_060.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_060.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_060.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_060.Location = New System.Drawing.Point(560, 0)
        Me.lblDia_060.Name = "lblDia_060"
        Me.lblDia_060.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_060.TabIndex = 32
        Me.lblDia_060.Text = "01"
        Me.lblDia_060.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_059
        '
        Me.lblDia_059.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_059.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_059.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_059.Location = New System.Drawing.Point(540, 0)
        Me.lblDia_059.Name = "lblDia_059"
        Me.lblDia_059.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_059.TabIndex = 31
        Me.lblDia_059.Text = "01"
        Me.lblDia_059.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_058
        '
        Me.lblDia_058.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_058.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_058.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_058.Location = New System.Drawing.Point(520, 0)
        Me.lblDia_058.Name = "lblDia_058"
        Me.lblDia_058.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_058.TabIndex = 30
        Me.lblDia_058.Text = "01"
        Me.lblDia_058.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_057
        '
        Me.lblDia_057.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_057.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_057.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_057.Location = New System.Drawing.Point(500, 0)
        Me.lblDia_057.Name = "lblDia_057"
        Me.lblDia_057.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_057.TabIndex = 29
        Me.lblDia_057.Text = "01"
        Me.lblDia_057.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_056
        '
        Me.lblDia_056.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_056.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_056.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_056.Location = New System.Drawing.Point(480, 0)
        Me.lblDia_056.Name = "lblDia_056"
        Me.lblDia_056.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_056.TabIndex = 28
        Me.lblDia_056.Text = "01"
        Me.lblDia_056.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_055
        '
        Me.lblDia_055.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_055.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_055.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_055.Location = New System.Drawing.Point(460, 0)
        Me.lblDia_055.Name = "lblDia_055"
        Me.lblDia_055.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_055.TabIndex = 27
        Me.lblDia_055.Text = "01"
        Me.lblDia_055.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_054
        '
        Me.lblDia_054.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_054.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_054.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_054.Location = New System.Drawing.Point(440, 0)
        Me.lblDia_054.Name = "lblDia_054"
        Me.lblDia_054.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_054.TabIndex = 26
        Me.lblDia_054.Text = "01"
        Me.lblDia_054.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_053
        '
        Me.lblDia_053.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_053.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_053.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_053.Location = New System.Drawing.Point(420, 0)
        Me.lblDia_053.Name = "lblDia_053"
        Me.lblDia_053.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_053.TabIndex = 25
        Me.lblDia_053.Text = "01"
        Me.lblDia_053.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_052
        '
        Me.lblDia_052.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_052.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_052.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_052.Location = New System.Drawing.Point(400, 0)
        Me.lblDia_052.Name = "lblDia_052"
        Me.lblDia_052.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_052.TabIndex = 24
        Me.lblDia_052.Text = "01"
        Me.lblDia_052.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_051
        '
        Me.lblDia_051.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_051.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_051.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_051.Location = New System.Drawing.Point(380, 0)
        Me.lblDia_051.Name = "lblDia_051"
        Me.lblDia_051.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_051.TabIndex = 23
        Me.lblDia_051.Text = "01"
        Me.lblDia_051.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_050
        '
        Me.lblDia_050.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_050.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_050.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_050.Location = New System.Drawing.Point(360, 0)
        Me.lblDia_050.Name = "lblDia_050"
        Me.lblDia_050.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_050.TabIndex = 22
        Me.lblDia_050.Text = "01"
        Me.lblDia_050.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_049
        '
        Me.lblDia_049.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_049.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_049.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_049.Location = New System.Drawing.Point(340, 0)
        Me.lblDia_049.Name = "lblDia_049"
        Me.lblDia_049.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_049.TabIndex = 21
        Me.lblDia_049.Text = "01"
        Me.lblDia_049.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_048
        '
        Me.lblDia_048.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_048.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_048.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_048.Location = New System.Drawing.Point(320, 0)
        Me.lblDia_048.Name = "lblDia_048"
        Me.lblDia_048.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_048.TabIndex = 20
        Me.lblDia_048.Text = "01"
        Me.lblDia_048.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_047
        '
        Me.lblDia_047.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_047.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_047.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_047.Location = New System.Drawing.Point(300, 0)
        Me.lblDia_047.Name = "lblDia_047"
        Me.lblDia_047.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_047.TabIndex = 19
        Me.lblDia_047.Text = "01"
        Me.lblDia_047.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_046
        '
        Me.lblDia_046.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_046.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_046.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_046.Location = New System.Drawing.Point(280, 0)
        Me.lblDia_046.Name = "lblDia_046"
        Me.lblDia_046.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_046.TabIndex = 18
        Me.lblDia_046.Text = "01"
        Me.lblDia_046.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_045
        '
        Me.lblDia_045.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_045.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_045.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_045.Location = New System.Drawing.Point(260, 0)
        Me.lblDia_045.Name = "lblDia_045"
        Me.lblDia_045.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_045.TabIndex = 17
        Me.lblDia_045.Text = "01"
        Me.lblDia_045.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_044
        '
        Me.lblDia_044.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_044.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_044.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_044.Location = New System.Drawing.Point(240, 0)
        Me.lblDia_044.Name = "lblDia_044"
        Me.lblDia_044.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_044.TabIndex = 16
        Me.lblDia_044.Text = "01"
        Me.lblDia_044.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_043
        '
        Me.lblDia_043.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_043.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_043.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_043.Location = New System.Drawing.Point(220, 0)
        Me.lblDia_043.Name = "lblDia_043"
        Me.lblDia_043.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_043.TabIndex = 15
        Me.lblDia_043.Text = "01"
        Me.lblDia_043.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_042
        '
        Me.lblDia_042.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_042.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_042.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_042.Location = New System.Drawing.Point(200, 0)
        Me.lblDia_042.Name = "lblDia_042"
        Me.lblDia_042.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_042.TabIndex = 14
        Me.lblDia_042.Text = "01"
        Me.lblDia_042.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_041
        '
        Me.lblDia_041.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_041.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_041.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_041.Location = New System.Drawing.Point(180, 0)
        Me.lblDia_041.Name = "lblDia_041"
        Me.lblDia_041.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_041.TabIndex = 13
        Me.lblDia_041.Text = "01"
        Me.lblDia_041.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_040
        '
        Me.lblDia_040.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_040.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_040.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_040.Location = New System.Drawing.Point(160, 0)
        Me.lblDia_040.Name = "lblDia_040"
        Me.lblDia_040.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_040.TabIndex = 12
        Me.lblDia_040.Text = "01"
        Me.lblDia_040.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_039
        '
        Me.lblDia_039.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_039.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_039.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_039.Location = New System.Drawing.Point(140, 0)
        Me.lblDia_039.Name = "lblDia_039"
        Me.lblDia_039.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_039.TabIndex = 11
        Me.lblDia_039.Text = "01"
        Me.lblDia_039.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_038
        '
        Me.lblDia_038.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_038.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_038.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_038.Location = New System.Drawing.Point(120, 0)
        Me.lblDia_038.Name = "lblDia_038"
        Me.lblDia_038.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_038.TabIndex = 10
        Me.lblDia_038.Text = "01"
        Me.lblDia_038.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_037
        '
        Me.lblDia_037.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_037.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_037.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_037.Location = New System.Drawing.Point(100, 0)
        Me.lblDia_037.Name = "lblDia_037"
        Me.lblDia_037.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_037.TabIndex = 9
        Me.lblDia_037.Text = "01"
        Me.lblDia_037.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_036
        '
        Me.lblDia_036.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_036.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_036.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_036.Location = New System.Drawing.Point(80, 0)
        Me.lblDia_036.Name = "lblDia_036"
        Me.lblDia_036.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_036.TabIndex = 8
        Me.lblDia_036.Text = "01"
        Me.lblDia_036.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_035
        '
        Me.lblDia_035.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_035.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_035.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_035.Location = New System.Drawing.Point(60, 0)
        Me.lblDia_035.Name = "lblDia_035"
        Me.lblDia_035.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_035.TabIndex = 7
        Me.lblDia_035.Text = "01"
        Me.lblDia_035.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_034
        '
        Me.lblDia_034.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_034.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_034.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_034.Location = New System.Drawing.Point(40, 0)
        Me.lblDia_034.Name = "lblDia_034"
        Me.lblDia_034.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_034.TabIndex = 6
        Me.lblDia_034.Text = "01"
        Me.lblDia_034.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_033
        '
        Me.lblDia_033.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_033.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_033.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_033.Location = New System.Drawing.Point(20, 0)
        Me.lblDia_033.Name = "lblDia_033"
        Me.lblDia_033.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_033.TabIndex = 5
        Me.lblDia_033.Text = "01"
        Me.lblDia_033.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_032
        '
        Me.lblDia_032.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_032.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_032.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_032.Location = New System.Drawing.Point(0, 0)
        Me.lblDia_032.Name = "lblDia_032"
        Me.lblDia_032.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_032.TabIndex = 4
        Me.lblDia_032.Text = "01"
        Me.lblDia_032.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDia_000
        '
        Me.lblDia_000.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDia_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDia_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDia_000.Location = New System.Drawing.Point(600, 0)
        Me.lblDia_000.Name = "lblDia_000"
        Me.lblDia_000.Size = New System.Drawing.Size(17, 17)
        Me.lblDia_000.TabIndex = 3
        Me.lblDia_000.Text = "01"
        Me.lblDia_000.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'f77CadEscDetalheNew
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(1106, 559)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.picTitulo)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame6)
        Me.Controls.Add(Me.frEscala)
        Me.Controls.Add(Me.grGrid)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblDia_061)
        Me.Controls.Add(Me.lblDia_060)
        Me.Controls.Add(Me.lblDia_059)
        Me.Controls.Add(Me.lblDia_058)
        Me.Controls.Add(Me.lblDia_057)
        Me.Controls.Add(Me.lblDia_056)
        Me.Controls.Add(Me.lblDia_055)
        Me.Controls.Add(Me.lblDia_054)
        Me.Controls.Add(Me.lblDia_053)
        Me.Controls.Add(Me.lblDia_052)
        Me.Controls.Add(Me.lblDia_051)
        Me.Controls.Add(Me.lblDia_050)
        Me.Controls.Add(Me.lblDia_049)
        Me.Controls.Add(Me.lblDia_048)
        Me.Controls.Add(Me.lblDia_047)
        Me.Controls.Add(Me.lblDia_046)
        Me.Controls.Add(Me.lblDia_045)
        Me.Controls.Add(Me.lblDia_044)
        Me.Controls.Add(Me.lblDia_043)
        Me.Controls.Add(Me.lblDia_042)
        Me.Controls.Add(Me.lblDia_041)
        Me.Controls.Add(Me.lblDia_040)
        Me.Controls.Add(Me.lblDia_039)
        Me.Controls.Add(Me.lblDia_038)
        Me.Controls.Add(Me.lblDia_037)
        Me.Controls.Add(Me.lblDia_036)
        Me.Controls.Add(Me.lblDia_035)
        Me.Controls.Add(Me.lblDia_034)
        Me.Controls.Add(Me.lblDia_033)
        Me.Controls.Add(Me.lblDia_032)
        Me.Controls.Add(Me.lblDia_000)
        Me.HelpContextID = 200302310
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77CadEscDetalheNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Operação"
        Me.Frame4.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame6.ResumeLayout(False)
        CType(Me.GridHorario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frEscala.ResumeLayout(False)
        Me.frEscala.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picTitulo.ResumeLayout(False)
        Me.picTitulo.PerformLayout()
        CType(Me.grGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
