<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77ListaMarcacao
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
		Me.components = New System.ComponentModel.Container
		Me.List1 = New VBLibrary.VB6ListBox
		Me.txCracha = New VBLibrary.VB6TextBox
		Me.picTitulo = New VBLibrary.VB6PictureBox
		Me.lblTitulo = New VBLibrary.VB6Label
		Me.lblSubtitulo = New VBLibrary.VB6Label
		Me.cmdBusca = New VBLibrary.VB6CommandButton
		Me.CRTBAR1 = New CRToolBar80.CRTBAR
		Me.txCompetencia = New VBLibrary.VB6MaskEdBox
		Me.CRMATR1 = New CRSelMat80.CRMATR
		Me.Label2 = New VBLibrary.VB6Label
		Me.lblPeriodo = New VBLibrary.VB6Label
		Me.Label1 = New VBLibrary.VB6Label
		Me.Label3 = New System.Windows.Forms.Label
		CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.picTitulo.SuspendLayout()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'List1
		'
		Me.List1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.List1.ItemHeight = 16
		Me.List1.Location = New System.Drawing.Point(8, 196)
		Me.List1.Name = "List1"
		Me.List1.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
		Me.List1.Size = New System.Drawing.Size(509, 324)
		Me.List1.TabIndex = 10
		'
		'txCracha
		'
		Me.txCracha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCracha.Location = New System.Drawing.Point(334, 92)
		Me.txCracha.Name = "txCracha"
		Me.txCracha.Size = New System.Drawing.Size(105, 20)
		Me.txCracha.TabIndex = 1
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
		Me.picTitulo.Size = New System.Drawing.Size(526, 49)
		Me.picTitulo.TabIndex = 3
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
		Me.lblTitulo.Size = New System.Drawing.Size(100, 13)
		Me.lblTitulo.TabIndex = 5
		Me.lblTitulo.Text = "Lista Marcações"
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
		Me.lblSubtitulo.Size = New System.Drawing.Size(362, 13)
		Me.lblSubtitulo.TabIndex = 4
		Me.lblSubtitulo.Text = "Lista as marcações de ponto importadas do AFD original (TR1, TR3 e TR9)"
		'
		'cmdBusca
		'
		Me.cmdBusca.BackColor = System.Drawing.SystemColors.Control
		Me.cmdBusca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdBusca.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdBusca.Location = New System.Drawing.Point(444, 92)
		Me.cmdBusca.Name = "cmdBusca"
		Me.cmdBusca.Size = New System.Drawing.Size(73, 21)
		Me.cmdBusca.TabIndex = 2
		Me.cmdBusca.Text = "&Busca"
		Me.cmdBusca.UseVisualStyleBackColor = False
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
		Me.CRTBAR1.Size = New System.Drawing.Size(526, 39)
		Me.CRTBAR1.TabIndex = 6
		'
		'txCompetencia
		'
		Me.txCompetencia.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
		Me.txCompetencia.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txCompetencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCompetencia.HidePromptOnLeave = True
		Me.txCompetencia.Location = New System.Drawing.Point(80, 92)
		Me.txCompetencia.Mask = "####\/##"
		Me.txCompetencia.Name = "txCompetencia"
		Me.txCompetencia.ResetOnPrompt = False
		Me.txCompetencia.ResetOnSpace = False
		Me.txCompetencia.Size = New System.Drawing.Size(61, 20)
		Me.txCompetencia.TabIndex = 0
		Me.txCompetencia.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'CRMATR1
		'
		Me.CRMATR1.AutoRedraw = True
		Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
		Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CRMATR1.Location = New System.Drawing.Point(3, 116)
		Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
		Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
		Me.CRMATR1.Name = "CRMATR1"
		Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
		Me.CRMATR1.Size = New System.Drawing.Size(514, 76)
		Me.CRMATR1.TabIndex = 11
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(289, 95)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(41, 13)
		Me.Label2.TabIndex = 9
		Me.Label2.Text = "Crachá"
		'
		'lblPeriodo
		'
		Me.lblPeriodo.BackColor = System.Drawing.SystemColors.Control
		Me.lblPeriodo.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
		Me.lblPeriodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPeriodo.ForeColor = System.Drawing.SystemColors.Highlight
		Me.lblPeriodo.Location = New System.Drawing.Point(148, 92)
		Me.lblPeriodo.Name = "lblPeriodo"
		Me.lblPeriodo.Size = New System.Drawing.Size(137, 19)
		Me.lblPeriodo.TabIndex = 8
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(8, 95)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(69, 13)
		Me.Label1.TabIndex = 7
		Me.Label1.Text = "Competência"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.ForeColor = System.Drawing.Color.Blue
		Me.Label3.Location = New System.Drawing.Point(9, 523)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(307, 13)
		Me.Label3.TabIndex = 12
		Me.Label3.Text = "Marcações com um * ao lado do horário foram desconsideradas"
		'
		'f77ListaMarcacao
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.AutoSize = True
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
		Me.ClientSize = New System.Drawing.Size(526, 545)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.CRTBAR1)
		Me.Controls.Add(Me.picTitulo)
		Me.Controls.Add(Me.List1)
		Me.Controls.Add(Me.txCracha)
		Me.Controls.Add(Me.cmdBusca)
		Me.Controls.Add(Me.txCompetencia)
		Me.Controls.Add(Me.CRMATR1)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.lblPeriodo)
		Me.Controls.Add(Me.Label1)
		Me.HelpContextID = 200305100
		Me.Location = New System.Drawing.Point(0, 4)
		Me.MaxButton = False
		Me.MDIChild = True
		Me.MinButton = False
		Me.MinimizeBox = False
		Me.Name = "f77ListaMarcacao"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Operação"
		CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).EndInit()
		Me.picTitulo.ResumeLayout(False)
		Me.picTitulo.PerformLayout()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents List1 As VBLibrary.VB6ListBox
	Public WithEvents txCracha As VBLibrary.VB6TextBox
	Public WithEvents picTitulo As VBLibrary.VB6PictureBox
	Public WithEvents lblTitulo As VBLibrary.VB6Label
	Public WithEvents lblSubtitulo As VBLibrary.VB6Label
	Public WithEvents cmdBusca As VBLibrary.VB6CommandButton
	Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
	Public WithEvents txCompetencia As VBLibrary.VB6MaskEdBox
	Public WithEvents CRMATR1 As CRSelMat80.CRMATR
	Public WithEvents Label2 As VBLibrary.VB6Label
	Public WithEvents lblPeriodo As VBLibrary.VB6Label
	Public WithEvents Label1 As VBLibrary.VB6Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
