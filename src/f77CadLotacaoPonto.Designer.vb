<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77CadLotacaoPonto
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponents()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents chkDesabilitadas As VBLibrary.VB6CheckBox
	Public WithEvents Frame1 As VBLibrary.VB6Frame
	Public WithEvents txID As VBLibrary.VB6TextBox
	Public WithEvents txDescricao As VBLibrary.VB6TextBox
	Public WithEvents txCodigo As VBLibrary.VB6TextBox
	Public WithEvents Label3 As VBLibrary.VB6Label
	Public WithEvents Label2 As VBLibrary.VB6Label
	Public WithEvents Label1 As VBLibrary.VB6Label
	Public WithEvents Grid As VBLibrary.VB6MSFlexGrid
	Public WithEvents picTitulo As VBLibrary.VB6PictureBox
	Public WithEvents lblSubtitulo As VBLibrary.VB6Label
	Public WithEvents lblTitulo As VBLibrary.VB6Label
	Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
		Private Sub InitializeComponent()
			Me.components = New System.ComponentModel.Container()
			Me.chkDesabilitadas = New VBLibrary.VB6CheckBox()
			Me.Frame1 = New VBLibrary.VB6Frame()
			Me.txID = New VBLibrary.VB6TextBox()
			Me.txDescricao = New VBLibrary.VB6TextBox()
			Me.txCodigo = New VBLibrary.VB6TextBox()
			Me.Label3 = New VBLibrary.VB6Label()
			Me.Label2 = New VBLibrary.VB6Label()
			Me.Label1 = New VBLibrary.VB6Label()
			Me.Grid = New VBLibrary.VB6MSFlexGrid()
			Me.picTitulo = New VBLibrary.VB6PictureBox()
			Me.lblTitulo = New VBLibrary.VB6Label()
			Me.lblSubtitulo = New VBLibrary.VB6Label()
			Me.CRTBAR1 = New CRToolBar80.CRTBAR()
			Me.Frame1.SuspendLayout()
			CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
			CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
			Me.picTitulo.SuspendLayout()
			CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
			Me.SuspendLayout()
			'
			'chkDesabilitadas
			'
			Me.chkDesabilitadas.BackColor = System.Drawing.SystemColors.Control
			Me.chkDesabilitadas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me.chkDesabilitadas.ForeColor = System.Drawing.SystemColors.ControlText
			Me.chkDesabilitadas.Location = New System.Drawing.Point(8, 424)
			Me.chkDesabilitadas.Name = "chkDesabilitadas"
			Me.chkDesabilitadas.Size = New System.Drawing.Size(210, 17)
			Me.chkDesabilitadas.TabIndex = 12
			Me.chkDesabilitadas.Text = "Visualiza Lotações Desabilitadas"
			Me.chkDesabilitadas.UseVisualStyleBackColor = False
			'
			'Frame1
			'
			Me.Frame1.BackColor = System.Drawing.SystemColors.Control
			Me.Frame1.Controls.Add(Me.txID)
			Me.Frame1.Controls.Add(Me.txDescricao)
			Me.Frame1.Controls.Add(Me.txCodigo)
			Me.Frame1.Controls.Add(Me.Label3)
			Me.Frame1.Controls.Add(Me.Label2)
			Me.Frame1.Controls.Add(Me.Label1)
			Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
			Me.Frame1.Location = New System.Drawing.Point(8, 456)
			Me.Frame1.Name = "Frame1"
			Me.Frame1.Size = New System.Drawing.Size(465, 113)
			Me.Frame1.TabIndex = 5
			Me.Frame1.TabStop = False
			Me.Frame1.Text = "Edição"
			'
			'txID
			'
			Me.txID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me.txID.Location = New System.Drawing.Point(250, 86)
			Me.txID.MaxLength = 3
			Me.txID.Name = "txID"
			Me.txID.Size = New System.Drawing.Size(41, 20)
			Me.txID.TabIndex = 11
			'
			'txDescricao
			'
			Me.txDescricao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me.txDescricao.Location = New System.Drawing.Point(72, 52)
			Me.txDescricao.Name = "txDescricao"
			Me.txDescricao.ReadOnly = True
			Me.txDescricao.Size = New System.Drawing.Size(273, 20)
			Me.txDescricao.TabIndex = 10
			'
			'txCodigo
			'
			Me.txCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me.txCodigo.Location = New System.Drawing.Point(72, 20)
			Me.txCodigo.Name = "txCodigo"
			Me.txCodigo.ReadOnly = True
			Me.txCodigo.Size = New System.Drawing.Size(121, 20)
			Me.txCodigo.TabIndex = 9
			'
			'Label3
			'
			Me.Label3.AutoSize = True
			Me.Label3.BackColor = System.Drawing.SystemColors.Control
			Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
			Me.Label3.Location = New System.Drawing.Point(16, 88)
			Me.Label3.Name = "Label3"
			Me.Label3.Size = New System.Drawing.Size(222, 13)
			Me.Label3.TabIndex = 8
			Me.Label3.Text = "Código de Identificação da Lotação no Ponto"
			'
			'Label2
			'
			Me.Label2.AutoSize = True
			Me.Label2.BackColor = System.Drawing.SystemColors.Control
			Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
			Me.Label2.Location = New System.Drawing.Point(14, 55)
			Me.Label2.Name = "Label2"
			Me.Label2.Size = New System.Drawing.Size(55, 13)
			Me.Label2.TabIndex = 7
			Me.Label2.Text = "Descrição"
			'
			'Label1
			'
			Me.Label1.AutoSize = True
			Me.Label1.BackColor = System.Drawing.SystemColors.Control
			Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
			Me.Label1.Location = New System.Drawing.Point(16, 22)
			Me.Label1.Name = "Label1"
			Me.Label1.Size = New System.Drawing.Size(40, 13)
			Me.Label1.TabIndex = 6
			Me.Label1.Text = "Código"
			'
			'Grid
			'
			Me.Grid.AllowBigSelection = False
			Me.Grid.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
			Me.Grid.BackColorBkg = System.Drawing.Color.Empty
			Me.Grid.BackColorFixed = System.Drawing.Color.Empty
			Me.Grid.BackColorSel = System.Drawing.Color.Empty
			Me.Grid.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
			Me.Grid.Cols = 3
			Me.Grid.FixedCols = 0
			Me.Grid.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
			Me.Grid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me.Grid.ForeColorFixed = System.Drawing.Color.Empty
			Me.Grid.ForeColorSel = System.Drawing.Color.Empty
			Me.Grid.FormatString = Nothing
			Me.Grid.GridColor = System.Drawing.Color.Empty
			Me.Grid.GridColorFixed = System.Drawing.Color.Empty
			Me.Grid.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
			Me.Grid.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
			Me.Grid.GridLineWidth = CType(0, Short)
			Me.Grid.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
			Me.Grid.Location = New System.Drawing.Point(8, 96)
			Me.Grid.Name = "Grid"
			Me.Grid.Redraw = False
			Me.Grid.Rows = 1
			Me.Grid.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
			Me.Grid.Size = New System.Drawing.Size(465, 321)
			Me.Grid.TabIndex = 4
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
			Me.picTitulo.Size = New System.Drawing.Size(487, 49)
			Me.picTitulo.TabIndex = 1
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
			Me.lblTitulo.Size = New System.Drawing.Size(170, 13)
			Me.lblTitulo.TabIndex = 2
			Me.lblTitulo.Text = "Cadastro de Lotação (Ponto)"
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
			Me.lblSubtitulo.TabIndex = 3
			Me.lblSubtitulo.Text = "Cadastro de Códigos de Vinculação da Lotação ao Ponto"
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
			Me.CRTBAR1.Size = New System.Drawing.Size(487, 39)
			Me.CRTBAR1.TabIndex = 0
			'
			'f77CadLotacaoPonto
			'
			Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
			Me.AutoSize = True
			Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
			Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
			Me.ClientSize = New System.Drawing.Size(487, 579)
			Me.Controls.Add(Me.CRTBAR1)
			Me.Controls.Add(Me.picTitulo)
			Me.Controls.Add(Me.chkDesabilitadas)
			Me.Controls.Add(Me.Frame1)
			Me.Controls.Add(Me.Grid)
			Me.Location = New System.Drawing.Point(0, 4)
			Me.MaxButton = False
			Me.MDIChild = True
			Me.MinButton = False
			Me.MinimizeBox = False
			Me.Name = "f77CadLotacaoPonto"
			Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
			Me.Text = "Cadastro"
			Me.Frame1.ResumeLayout(False)
			Me.Frame1.PerformLayout()
			CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).EndInit()
			Me.picTitulo.ResumeLayout(False)
			Me.picTitulo.PerformLayout()
			CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
			Me.ResumeLayout(False)

		End Sub
#End Region 
End Class
