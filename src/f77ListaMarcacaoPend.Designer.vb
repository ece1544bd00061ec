<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
 Partial Class f77ListaMarcacaoPend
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

    Public OptAcao As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ListCol = New VBLibrary.VB6ListBox
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.cmdProcessa = New VBLibrary.VB6CommandButton
        Me.cmdDesmTodas = New VBLibrary.VB6CommandButton
        Me.cmdSelTodas = New VBLibrary.VB6CommandButton
        Me.OptAcao_001 = New VBLibrary.VB6OptionButton
        Me.OptAcao_000 = New VBLibrary.VB6OptionButton
        Me.List1 = New VBLibrary.VB6ListBox
        Me.txCracha = New VBLibrary.VB6TextBox
        Me.picTitulo = New VBLibrary.VB6PictureBox
        Me.lblTitulo = New VBLibrary.VB6Label
        Me.lblSubtitulo = New VBLibrary.VB6Label
        Me.cmdBusca = New VBLibrary.VB6CommandButton
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.txCompetencia = New VBLibrary.VB6MaskEdBox
        Me.CRMATR1 = New CRSelMat80.CRMATR
        Me.Label3 = New VBLibrary.VB6Label
        Me.Label2 = New VBLibrary.VB6Label
        Me.lblPeriodo = New VBLibrary.VB6Label
        Me.Label1 = New VBLibrary.VB6Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.OptReprovadas = New System.Windows.Forms.RadioButton
        Me.OptTodas = New System.Windows.Forms.RadioButton
        Me.OptAprovadas = New System.Windows.Forms.RadioButton
        Me.OptPendentes = New System.Windows.Forms.RadioButton
        Me.Frame1.SuspendLayout()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picTitulo.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListCol
        '
        Me.ListCol.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListCol.ItemHeight = 14
        Me.ListCol.Location = New System.Drawing.Point(16, 128)
        Me.ListCol.Name = "ListCol"
        Me.ListCol.Size = New System.Drawing.Size(313, 410)
        Me.ListCol.TabIndex = 18
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cmdProcessa)
        Me.Frame1.Controls.Add(Me.cmdDesmTodas)
        Me.Frame1.Controls.Add(Me.cmdSelTodas)
        Me.Frame1.Controls.Add(Me.OptAcao_001)
        Me.Frame1.Controls.Add(Me.OptAcao_000)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(542, 466)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(326, 73)
        Me.Frame1.TabIndex = 12
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Marcações"
        '
        'cmdProcessa
        '
        Me.cmdProcessa.BackColor = System.Drawing.SystemColors.Control
        Me.cmdProcessa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProcessa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdProcessa.Location = New System.Drawing.Point(106, 22)
        Me.cmdProcessa.Name = "cmdProcessa"
        Me.cmdProcessa.Size = New System.Drawing.Size(88, 25)
        Me.cmdProcessa.TabIndex = 17
        Me.cmdProcessa.Text = "Executa"
        Me.cmdProcessa.UseVisualStyleBackColor = False
        '
        'cmdDesmTodas
        '
        Me.cmdDesmTodas.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmTodas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmTodas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmTodas.Location = New System.Drawing.Point(212, 38)
        Me.cmdDesmTodas.Name = "cmdDesmTodas"
        Me.cmdDesmTodas.Size = New System.Drawing.Size(109, 22)
        Me.cmdDesmTodas.TabIndex = 16
        Me.cmdDesmTodas.Text = "Desmarca Todos"
        Me.cmdDesmTodas.UseVisualStyleBackColor = False
        '
        'cmdSelTodas
        '
        Me.cmdSelTodas.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelTodas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelTodas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelTodas.Location = New System.Drawing.Point(212, 14)
        Me.cmdSelTodas.Name = "cmdSelTodas"
        Me.cmdSelTodas.Size = New System.Drawing.Size(109, 22)
        Me.cmdSelTodas.TabIndex = 15
        Me.cmdSelTodas.Text = "Seleciona Todas"
        Me.cmdSelTodas.UseVisualStyleBackColor = False
        '
        'OptAcao_001
        '
        Me.OptAcao_001.BackColor = System.Drawing.SystemColors.Control
        Me.OptAcao_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptAcao_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptAcao_001.Location = New System.Drawing.Point(17, 43)
        Me.OptAcao_001.Name = "OptAcao_001"
        Me.OptAcao_001.Size = New System.Drawing.Size(87, 17)
        Me.OptAcao_001.TabIndex = 14
        Me.OptAcao_001.TabStop = True
        Me.OptAcao_001.Text = "Reprovada"
        Me.OptAcao_001.UseVisualStyleBackColor = False
        '
        'OptAcao_000
        '
        Me.OptAcao_000.BackColor = System.Drawing.SystemColors.Control
        Me.OptAcao_000.Checked = True
        Me.OptAcao_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptAcao_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptAcao_000.Location = New System.Drawing.Point(17, 19)
        Me.OptAcao_000.Name = "OptAcao_000"
        Me.OptAcao_000.Size = New System.Drawing.Size(79, 17)
        Me.OptAcao_000.TabIndex = 13
        Me.OptAcao_000.TabStop = True
        Me.OptAcao_000.Text = "Aprovada"
        Me.OptAcao_000.UseVisualStyleBackColor = False
        '
        'List1
        '
        Me.List1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List1.ItemHeight = 16
        Me.List1.Location = New System.Drawing.Point(347, 196)
        Me.List1.Name = "List1"
        Me.List1.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.List1.Size = New System.Drawing.Size(522, 260)
        Me.List1.TabIndex = 10
        '
        'txCracha
        '
        Me.txCracha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCracha.Location = New System.Drawing.Point(686, 92)
        Me.txCracha.Name = "txCracha"
        Me.txCracha.Size = New System.Drawing.Size(105, 20)
        Me.txCracha.TabIndex = 1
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
        Me.picTitulo.Size = New System.Drawing.Size(885, 49)
        Me.picTitulo.TabIndex = 3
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
        Me.lblTitulo.Size = New System.Drawing.Size(100, 13)
        Me.lblTitulo.TabIndex = 5
        Me.lblTitulo.Text = "Lista Marcações"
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
        Me.lblSubtitulo.Size = New System.Drawing.Size(360, 13)
        Me.lblSubtitulo.TabIndex = 4
        Me.lblSubtitulo.Text = "Lista as marcações de ponto realizadas via Web Pendentes de Aprovação"
        '
        'cmdBusca
        '
        Me.cmdBusca.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBusca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBusca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBusca.Location = New System.Drawing.Point(795, 92)
        Me.cmdBusca.Name = "cmdBusca"
        Me.cmdBusca.Size = New System.Drawing.Size(73, 21)
        Me.cmdBusca.TabIndex = 2
        Me.cmdBusca.Text = "&Busca"
        Me.cmdBusca.UseVisualStyleBackColor = False
        '
        'CRTBAR1
        '
        CType(Me.CRTBAR1, VBLibrary.VB6UserControl).Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        CType(Me.CRTBAR1, VBLibrary.VB6UserControl).AutoRedraw = True
        CType(Me.CRTBAR1, VBLibrary.VB6UserControl).BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        CType(Me.CRTBAR1, VBLibrary.VB6UserControl).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        CType(Me.CRTBAR1, VBLibrary.VB6UserControl).Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(885, 39)
        Me.CRTBAR1.TabIndex = 6
        '
        'txCompetencia
        '
        Me.txCompetencia.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txCompetencia.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txCompetencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCompetencia.HidePromptOnLeave = True
        Me.txCompetencia.Location = New System.Drawing.Point(432, 92)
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
        CType(Me.CRMATR1, VBLibrary.VB6UserControl).AutoRedraw = True
        CType(Me.CRMATR1, VBLibrary.VB6UserControl).BackColor = System.Drawing.SystemColors.Control
        CType(Me.CRMATR1, VBLibrary.VB6UserControl).BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        CType(Me.CRMATR1, VBLibrary.VB6UserControl).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(342, 116)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        CType(Me.CRMATR1, VBLibrary.VB6UserControl).Name = "CRMATR1"
        CType(Me.CRMATR1, VBLibrary.VB6UserControl).ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR1.Size = New System.Drawing.Size(528, 76)
        Me.CRMATR1.TabIndex = 11
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(15, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(313, 33)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Lista de Colaboradores com marcações pendentes de aprovação."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(640, 95)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Crachá"
        '
        'lblPeriodo
        '
        Me.lblPeriodo.BackColor = System.Drawing.SystemColors.Control
        Me.lblPeriodo.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblPeriodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriodo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPeriodo.Location = New System.Drawing.Point(500, 92)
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
        Me.Label1.Location = New System.Drawing.Point(360, 95)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Competência"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.OptReprovadas)
        Me.GroupBox1.Controls.Add(Me.OptTodas)
        Me.GroupBox1.Controls.Add(Me.OptAprovadas)
        Me.GroupBox1.Controls.Add(Me.OptPendentes)
        Me.GroupBox1.Location = New System.Drawing.Point(347, 466)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(189, 73)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Situação"
        '
        'OptReprovadas
        '
        Me.OptReprovadas.AutoSize = True
        Me.OptReprovadas.Location = New System.Drawing.Point(100, 43)
        Me.OptReprovadas.Name = "OptReprovadas"
        Me.OptReprovadas.Size = New System.Drawing.Size(83, 17)
        Me.OptReprovadas.TabIndex = 0
        Me.OptReprovadas.Text = "Reprovadas"
        Me.OptReprovadas.UseVisualStyleBackColor = True
        '
        'OptTodas
        '
        Me.OptTodas.AutoSize = True
        Me.OptTodas.Location = New System.Drawing.Point(10, 43)
        Me.OptTodas.Name = "OptTodas"
        Me.OptTodas.Size = New System.Drawing.Size(55, 17)
        Me.OptTodas.TabIndex = 0
        Me.OptTodas.Text = "Todas"
        Me.OptTodas.UseVisualStyleBackColor = True
        '
        'OptAprovadas
        '
        Me.OptAprovadas.AutoSize = True
        Me.OptAprovadas.Location = New System.Drawing.Point(100, 19)
        Me.OptAprovadas.Name = "OptAprovadas"
        Me.OptAprovadas.Size = New System.Drawing.Size(76, 17)
        Me.OptAprovadas.TabIndex = 0
        Me.OptAprovadas.Text = "Aprovadas"
        Me.OptAprovadas.UseVisualStyleBackColor = True
        '
        'OptPendentes
        '
        Me.OptPendentes.AutoSize = True
        Me.OptPendentes.Checked = True
        Me.OptPendentes.Location = New System.Drawing.Point(10, 19)
        Me.OptPendentes.Name = "OptPendentes"
        Me.OptPendentes.Size = New System.Drawing.Size(76, 17)
        Me.OptPendentes.TabIndex = 0
        Me.OptPendentes.TabStop = True
        Me.OptPendentes.Text = "Pendentes"
        Me.OptPendentes.UseVisualStyleBackColor = True
        '
        'f77ListaMarcacaoPend
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(885, 555)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.picTitulo)
        Me.Controls.Add(Me.ListCol)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.txCracha)
        Me.Controls.Add(Me.cmdBusca)
        Me.Controls.Add(Me.txCompetencia)
        Me.Controls.Add(Me.CRMATR1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblPeriodo)
        Me.Controls.Add(Me.Label1)
        Me.HelpContextID = 200305100
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77ListaMarcacaoPend"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Operação"
        Me.Frame1.ResumeLayout(False)
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picTitulo.ResumeLayout(False)
        Me.picTitulo.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents ListCol As VBLibrary.VB6ListBox
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents cmdProcessa As VBLibrary.VB6CommandButton
    Public WithEvents cmdDesmTodas As VBLibrary.VB6CommandButton
    Public WithEvents cmdSelTodas As VBLibrary.VB6CommandButton
    Public WithEvents OptAcao_001 As VBLibrary.VB6OptionButton
    Public WithEvents OptAcao_000 As VBLibrary.VB6OptionButton
    Public WithEvents List1 As VBLibrary.VB6ListBox
    Public WithEvents txCracha As VBLibrary.VB6TextBox
    Public WithEvents picTitulo As VBLibrary.VB6PictureBox
    Public WithEvents lblTitulo As VBLibrary.VB6Label
    Public WithEvents lblSubtitulo As VBLibrary.VB6Label
    Public WithEvents cmdBusca As VBLibrary.VB6CommandButton
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents txCompetencia As VBLibrary.VB6MaskEdBox
    Public WithEvents CRMATR1 As CRSelMat80.CRMATR
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents lblPeriodo As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents OptReprovadas As System.Windows.Forms.RadioButton
    Friend WithEvents OptTodas As System.Windows.Forms.RadioButton
    Friend WithEvents OptAprovadas As System.Windows.Forms.RadioButton
    Friend WithEvents OptPendentes As System.Windows.Forms.RadioButton
End Class
