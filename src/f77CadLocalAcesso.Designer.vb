<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class f77CadLocalAcesso
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponents()
	End Sub
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		MyBase.ObjectIsInitializing = False
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.CRTBAR1 = New CRToolBar80.CRTBAR
		Me.picTitulo = New VBLibrary.VB6PictureBox
		Me.lblTitulo = New VBLibrary.VB6Label
		Me.lblSubtitulo = New VBLibrary.VB6Label
		Me.SSTab1 = New VBLibrary.VB6SSTab
		Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage
		Me.grGrid = New VBLibrary.VB6MSFlexGrid
		Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage
		Me.cbTipo = New VBLibrary.VB6ComboBox
		Me.Frame1 = New VBLibrary.VB6Frame
		Me.chkSaida = New VBLibrary.VB6CheckBox
		Me.chkEntrada = New VBLibrary.VB6CheckBox
		Me.txDenominacao = New VBLibrary.VB6TextBox
		Me.txCodigo = New VBLibrary.VB6TextBox
		Me.Label2 = New VBLibrary.VB6Label
		Me.Label1 = New VBLibrary.VB6Label
		Me.Label0 = New VBLibrary.VB6Label
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.picTitulo.SuspendLayout()
		CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SSTab1.SuspendLayout()
		Me.SSTab1_TabPage0.SuspendLayout()
		CType(Me.grGrid, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SSTab1_TabPage1.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.SuspendLayout()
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
		Me.CRTBAR1.Size = New System.Drawing.Size(434, 39)
		Me.CRTBAR1.TabIndex = 14
		'
		'picTitulo
		'
		Me.picTitulo.BackColor = System.Drawing.SystemColors.HighlightText
		Me.picTitulo.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
		Me.picTitulo.Controls.Add(Me.lblTitulo)
		Me.picTitulo.Controls.Add(Me.lblSubtitulo)
		Me.picTitulo.Dock = System.Windows.Forms.DockStyle.Top
		Me.picTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.picTitulo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.picTitulo.Location = New System.Drawing.Point(0, 0)
		Me.picTitulo.Name = "picTitulo"
		Me.picTitulo.Size = New System.Drawing.Size(434, 49)
		Me.picTitulo.TabIndex = 1
		'
		'lblTitulo
		'
		Me.lblTitulo.AutoSize = True
		Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
		Me.lblTitulo.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTitulo.Location = New System.Drawing.Point(12, 8)
		Me.lblTitulo.Name = "lblTitulo"
		Me.lblTitulo.Size = New System.Drawing.Size(179, 13)
		Me.lblTitulo.TabIndex = 6
		Me.lblTitulo.Text = "Cadastro de Locais de Acesso"
		'
		'lblSubtitulo
		'
		Me.lblSubtitulo.AutoSize = True
		Me.lblSubtitulo.BackColor = System.Drawing.SystemColors.Control
		Me.lblSubtitulo.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.lblSubtitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSubtitulo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSubtitulo.Location = New System.Drawing.Point(28, 28)
		Me.lblSubtitulo.Name = "lblSubtitulo"
		Me.lblSubtitulo.Size = New System.Drawing.Size(255, 13)
		Me.lblSubtitulo.TabIndex = 5
		Me.lblSubtitulo.Text = "Cadastro de Locais de Acesso e marcação de ponto"
		'
		'SSTab1
		'
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
		Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
		Me.SSTab1.Location = New System.Drawing.Point(7, 96)
		Me.SSTab1.Multiline = True
		Me.SSTab1.Name = "SSTab1"
		Me.SSTab1.SelectedIndex = 0
		Me.SSTab1.ShowToolTips = True
		Me.SSTab1.Size = New System.Drawing.Size(423, 218)
		Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
		Me.SSTab1.Tab = 0
		Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
		Me.SSTab1.TabIndex = 7
		Me.SSTab1.TabMaxWidth = 0
		'
		'SSTab1_TabPage0
		'
		Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage0.Controls.Add(Me.grGrid)
		Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
		Me.SSTab1_TabPage0.Size = New System.Drawing.Size(415, 190)
		Me.SSTab1_TabPage0.TabIndex = 0
		Me.SSTab1_TabPage0.Text = "Cadastro"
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
		Me.grGrid.GridLineWidth = 0
		Me.grGrid.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
		Me.grGrid.Location = New System.Drawing.Point(5, 6)
		Me.grGrid.Name = "grGrid"
		Me.grGrid.Redraw = False
		Me.grGrid.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
		Me.grGrid.Size = New System.Drawing.Size(405, 181)
		Me.grGrid.TabIndex = 8
		'
		'SSTab1_TabPage1
		'
		Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage1.Controls.Add(Me.cbTipo)
		Me.SSTab1_TabPage1.Controls.Add(Me.Frame1)
		Me.SSTab1_TabPage1.Controls.Add(Me.txDenominacao)
		Me.SSTab1_TabPage1.Controls.Add(Me.txCodigo)
		Me.SSTab1_TabPage1.Controls.Add(Me.Label2)
		Me.SSTab1_TabPage1.Controls.Add(Me.Label1)
		Me.SSTab1_TabPage1.Controls.Add(Me.Label0)
		Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
		Me.SSTab1_TabPage1.Size = New System.Drawing.Size(415, 190)
		Me.SSTab1_TabPage1.TabIndex = 1
		Me.SSTab1_TabPage1.Text = "..."
		'
		'cbTipo
		'
		Me.cbTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbTipo.Location = New System.Drawing.Point(40, 92)
		Me.cbTipo.Name = "cbTipo"
		Me.cbTipo.Size = New System.Drawing.Size(165, 21)
		Me.cbTipo.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropDownList
		Me.cbTipo.TabIndex = 2
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.chkSaida)
		Me.Frame1.Controls.Add(Me.chkEntrada)
		Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(220, 92)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Size = New System.Drawing.Size(105, 69)
		Me.Frame1.TabIndex = 13
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Tipo de Acesso"
		'
		'chkSaida
		'
		Me.chkSaida.BackColor = System.Drawing.SystemColors.Control
		Me.chkSaida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkSaida.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkSaida.Location = New System.Drawing.Point(12, 40)
		Me.chkSaida.Name = "chkSaida"
		Me.chkSaida.Size = New System.Drawing.Size(71, 16)
		Me.chkSaida.TabIndex = 4
		Me.chkSaida.Text = "&Saída"
		Me.chkSaida.UseVisualStyleBackColor = False
		'
		'chkEntrada
		'
		Me.chkEntrada.BackColor = System.Drawing.SystemColors.Control
		Me.chkEntrada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkEntrada.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkEntrada.Location = New System.Drawing.Point(12, 20)
		Me.chkEntrada.Name = "chkEntrada"
		Me.chkEntrada.Size = New System.Drawing.Size(87, 16)
		Me.chkEntrada.TabIndex = 3
		Me.chkEntrada.Text = "&Entrada"
		Me.chkEntrada.UseVisualStyleBackColor = False
		'
		'txDenominacao
		'
		Me.txDenominacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txDenominacao.Location = New System.Drawing.Point(8, 62)
		Me.txDenominacao.MaxLength = 70
		Me.txDenominacao.Name = "txDenominacao"
		Me.txDenominacao.Size = New System.Drawing.Size(396, 20)
		Me.txDenominacao.TabIndex = 9
		Me.txDenominacao.TabStop = False
		'
		'txCodigo
		'
		Me.txCodigo.Enabled = False
		Me.txCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCodigo.Location = New System.Drawing.Point(8, 24)
		Me.txCodigo.MaxLength = 5
		Me.txCodigo.Name = "txCodigo"
		Me.txCodigo.Size = New System.Drawing.Size(80, 20)
		Me.txCodigo.TabIndex = 0
		Me.txCodigo.TabStop = False
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(8, 95)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(28, 13)
		Me.Label2.TabIndex = 12
		Me.Label2.Text = "Tipo"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(5, 46)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(73, 13)
		Me.Label1.TabIndex = 11
		Me.Label1.Text = "Denominacao"
		'
		'Label0
		'
		Me.Label0.AutoSize = True
		Me.Label0.BackColor = System.Drawing.SystemColors.Control
		Me.Label0.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label0.Location = New System.Drawing.Point(6, 8)
		Me.Label0.Name = "Label0"
		Me.Label0.Size = New System.Drawing.Size(40, 13)
		Me.Label0.TabIndex = 10
		Me.Label0.Text = "Codigo"
		'
		'f77CadLocalAcesso
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.AutoSize = True
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
		Me.ClientSize = New System.Drawing.Size(434, 318)
		Me.Controls.Add(Me.CRTBAR1)
		Me.Controls.Add(Me.picTitulo)
		Me.Controls.Add(Me.SSTab1)
		Me.HelpContextID = 200106000
		Me.Location = New System.Drawing.Point(0, 4)
		Me.MaxButton = False
		Me.MDIChild = True
		Me.MinButton = False
		Me.MinimizeBox = False
		Me.Name = "f77CadLocalAcesso"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Cadastros"
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).EndInit()
		Me.picTitulo.ResumeLayout(False)
		Me.picTitulo.PerformLayout()
		CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTab1.ResumeLayout(False)
		Me.SSTab1_TabPage0.ResumeLayout(False)
		CType(Me.grGrid, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTab1_TabPage1.ResumeLayout(False)
		Me.SSTab1_TabPage1.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
	Public WithEvents picTitulo As VBLibrary.VB6PictureBox
	Public WithEvents lblTitulo As VBLibrary.VB6Label
	Public WithEvents lblSubtitulo As VBLibrary.VB6Label
	Public WithEvents SSTab1 As VBLibrary.VB6SSTab
	Public WithEvents SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents grGrid As VBLibrary.VB6MSFlexGrid
	Public WithEvents SSTab1_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents cbTipo As VBLibrary.VB6ComboBox
	Public WithEvents Frame1 As VBLibrary.VB6Frame
	Public WithEvents chkSaida As VBLibrary.VB6CheckBox
	Public WithEvents chkEntrada As VBLibrary.VB6CheckBox
	Public WithEvents txDenominacao As VBLibrary.VB6TextBox
	Public WithEvents txCodigo As VBLibrary.VB6TextBox
	Public WithEvents Label2 As VBLibrary.VB6Label
	Public WithEvents Label1 As VBLibrary.VB6Label
	Public WithEvents Label0 As VBLibrary.VB6Label
#End Region
End Class
