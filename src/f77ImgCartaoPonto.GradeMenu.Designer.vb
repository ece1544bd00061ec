Partial Class f77ImgCartaoPonto
    Inherits VBLibrary.VB6Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        VB6Label4.ForeColor = System.Drawing.SystemColors.ControlText
        VB6Label4.Location = New System.Drawing.Point(11, 300)
        VB6Label4.Name = "VB6Label4"
        VB6Label4.Size = New System.Drawing.Size(46, 13)
        VB6Label4.TabIndex = 81
        VB6Label4.Text = "Lotação"
        Me.lstMarcacoes.Font = New System.Drawing.Font("Courier New", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMarcacoes.FormattingEnabled = True
        Me.lstMarcacoes.ItemHeight = 14
        Me.lstMarcacoes.Location = New System.Drawing.Point(10, 11)
        Me.lstMarcacoes.Name = "lstMarcacoes"
        Me.lstMarcacoes.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstMarcacoes.Size = New System.Drawing.Size(377, 200)
        Me.lstMarcacoes.TabIndex = 0
        grGrid.AllowBigSelection = False
        grGrid.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        grGrid.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        grGrid.BackColor = System.Drawing.Color.White
        grGrid.BackColorBkg = System.Drawing.Color.White
        grGrid.BackColorFixed = System.Drawing.Color.Empty
        grGrid.BackColorSel = System.Drawing.Color.Empty
        grGrid.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        grGrid.Cols = 12
        grGrid.FixedCols = 0
        grGrid.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        grGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grGrid.ForeColorFixed = System.Drawing.Color.Empty
        grGrid.ForeColorSel = System.Drawing.Color.Empty
        grGrid.FormatString = Nothing
        grGrid.GridColor = System.Drawing.Color.Empty
        grGrid.GridColorFixed = System.Drawing.Color.Empty
        grGrid.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        grGrid.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        grGrid.GridLineWidth = 0
        grGrid.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        grGrid.Location = New System.Drawing.Point(425, 40)
        grGrid.Name = "grGrid"
        grGrid.Redraw = False
        grGrid.Rows = 35
        grGrid.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollBarNone
        grGrid.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        grGrid.Size = New System.Drawing.Size(581, 547)
        grGrid.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.grGrid, "Dê um duplo clique para visualizar ocorrências e eventos")
        Label47.AutoSize = True
        Label47.BackColor = System.Drawing.SystemColors.Control
        Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Label47.Location = New System.Drawing.Point(18, 156)
        Label47.Name = "Label47"
        Label47.Size = New System.Drawing.Size(35, 13)
        Label47.TabIndex = 173
        Label47.Text = "Cargo"
        lblCargo.BackColor = System.Drawing.SystemColors.Control
        lblCargo.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        lblCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblCargo.ForeColor = System.Drawing.SystemColors.Highlight
        lblCargo.Location = New System.Drawing.Point(58, 156)
        lblCargo.Name = "lblCargo"
        lblCargo.Size = New System.Drawing.Size(346, 17)
        lblCargo.TabIndex = 172
        Label34.BackColor = System.Drawing.SystemColors.Control
        Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Label34.Location = New System.Drawing.Point(656, 264)
        Label34.Name = "Label34"
        Label34.Size = New System.Drawing.Size(145, 33)
        Label34.TabIndex = 84
        Label34.Text = "Carregando..."
        Label1.AutoSize = True
        Label1.BackColor = System.Drawing.SystemColors.Control
        Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Label1.Location = New System.Drawing.Point(8, 42)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(69, 13)
        Label1.TabIndex = 8
        Label1.Text = "Competência"
        Label2.AutoSize = True
        Label2.BackColor = System.Drawing.SystemColors.Control
        Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Label2.Location = New System.Drawing.Point(180, 43)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(41, 13)
        Label2.TabIndex = 7
        Label2.Text = "Crachá"
        lblNomeUser.BackColor = System.Drawing.SystemColors.Control
        lblNomeUser.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        lblNomeUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblNomeUser.ForeColor = System.Drawing.SystemColors.Highlight
        lblNomeUser.Location = New System.Drawing.Point(148, 41)
        lblNomeUser.Name = "lblNomeUser"
        lblNomeUser.Size = New System.Drawing.Size(26, 17)
        lblNomeUser.TabIndex = 175
        lblNomeUser.Text = "Descrição"
        lblNomeUser.Visible = False
        Me.mnuAltHorario.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHorarioAlt_000, Me.mnuHorarioAlt_001, Me.mnuHorarioAlt_002, Me.mnuHorarioAlt_003})
        Me.mnuAltHorario.Name = "mnuAltHorario"
        Me.mnuAltHorario.Size = New System.Drawing.Size(208, 92)
        Me.mnuAltHorario.Text = "AlteraHorario"
        Me.mnuHorarioAlt_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuHorarioAlt_000.Name = "mnuHorarioAlt_000"
        Me.mnuHorarioAlt_000.Size = New System.Drawing.Size(207, 22)
        Me.mnuHorarioAlt_000.Text = "Altera Horário"
        Me.mnuHorarioAlt_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuHorarioAlt_001.Name = "mnuHorarioAlt_001"
        Me.mnuHorarioAlt_001.Size = New System.Drawing.Size(207, 22)
        Me.mnuHorarioAlt_001.Text = "Preenche Marcações"
        Me.mnuHorarioAlt_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuHorarioAlt_002.Name = "mnuHorarioAlt_002"
        Me.mnuHorarioAlt_002.Size = New System.Drawing.Size(207, 22)
        Me.mnuHorarioAlt_002.Text = "Move marcação próximo dia"
        Me.mnuHorarioAlt_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuHorarioAlt_003.Name = "mnuHorarioAlt_003"
        Me.mnuHorarioAlt_003.Size = New System.Drawing.Size(207, 22)
        Me.mnuHorarioAlt_003.Text = "Move marcação dia Anterior"
        CRMATR1.AutoRedraw = True
        CRMATR1.BackColor = System.Drawing.SystemColors.Control
        CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CRMATR1.Location = New System.Drawing.Point(3, 58)
        CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
        CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        CRMATR1.Name = "CRMATR1"
        CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        CRMATR1.Size = New System.Drawing.Size(414, 98)
        CRMATR1.TabIndex = 1
        LnkProcPendente.ActiveLinkColor = System.Drawing.Color.Purple
        LnkProcPendente.AutoSize = True
        LnkProcPendente.Location = New System.Drawing.Point(427, 592)
        LnkProcPendente.Name = "LnkProcPendente"
        LnkProcPendente.Size = New System.Drawing.Size(27, 13)
        LnkProcPendente.TabIndex = 176
        LnkProcPendente.TabStop = True
        LnkProcPendente.Text = "Link"
        LnkProcPendente.Visible = False
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(1014, 606)
        Me.Controls.Add(LnkProcPendente)
        Me.Controls.Add(grGrid)
        Me.Controls.Add(cmdBusca)
        Me.Controls.Add(CRTBAR1)
        Me.Controls.Add(Frame2)
        Me.Controls.Add(txCracha)
        Me.Controls.Add(txCompetencia)
        Me.Controls.Add(PL1)
        Me.Controls.Add(SSTab1)
        Me.Controls.Add(lblNomeUser)
        Me.Controls.Add(Label47)
        Me.Controls.Add(lblCargo)
        Me.Controls.Add(Label34)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Label2)
        Me.Controls.Add(CRMATR1)
        Me.HelpContextID = 200307500
        Me.Location = New System.Drawing.Point(88, 86)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77ImgCartaoPonto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Imagem do Cartão Ponto"
        CType(Me.ImageList1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me.SSTab1_TabPage0.ResumeLayout(False)
        Me.SSTab1_TabPage0.PerformLayout()
        Me.SSTab1_TabPage1.ResumeLayout(False)
        Me.frOcorrencia.ResumeLayout(False)
        Me.frOcorrencia.PerformLayout()
        CType(Me.grMovim, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1_TabPage2.ResumeLayout(False)
        Me.SSTab1_TabPage2.PerformLayout()
        CType(Me.SSTab2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab2.ResumeLayout(False)
        Me.SSTab2_TabPage0.ResumeLayout(False)
        Me.SSTab2_TabPage0.PerformLayout()
        Me.SSTab2_TabPage1.ResumeLayout(False)
        Me.SSTab2_TabPage1.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.SSTab2_TabPage2.ResumeLayout(False)
        Me.SSTab2_TabPage2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.SSTab1_TabPage3.ResumeLayout(False)
        Me.SSTab1_TabPage3.PerformLayout()
        Me.SSTab1_TabPage4.ResumeLayout(False)
        Me.SSTab1_TabPage4.PerformLayout()
        CType(Me.grGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuAltHorario.ResumeLayout(False)
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
