<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77ListaApuraImp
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
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77ListaApuraImp))
    Me.Picture1 = New VBLibrary.VB6PictureBox()
    Me.lblTitulo = New VBLibrary.VB6Label()
    Me.Label12 = New VBLibrary.VB6Label()
    Me.Frame1 = New VBLibrary.VB6Frame()
    Me.optOpc_001 = New VBLibrary.VB6OptionButton()
    Me.optOpc_000 = New VBLibrary.VB6OptionButton()
    Me.CRTBAR1 = New CRToolBar80.CRTBAR()
    CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Picture1.SuspendLayout
    Me.Frame1.SuspendLayout
    CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout
    '
    'Picture1
    '
    Me.Picture1.BackColor = System.Drawing.Color.White
    Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6fixedsingle
    Me.Picture1.Controls.Add(Me.lblTitulo)
    Me.Picture1.Controls.Add(Me.Label12)
    Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
    Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Picture1.Location = New System.Drawing.Point(0, 0)
    Me.Picture1.Name = "Picture1"
    Me.Picture1.Size = New System.Drawing.Size(258, 45)
    Me.Picture1.TabIndex = 3
    '
    'lblTitulo
    '
    Me.lblTitulo.AutoSize = true
    Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
    Me.lblTitulo.BackStyle = VBLibrary.VB6BackStyleConstants.vb6transparent
    Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblTitulo.Location = New System.Drawing.Point(12, 4)
    Me.lblTitulo.Name = "lblTitulo"
    Me.lblTitulo.Size = New System.Drawing.Size(110, 13)
    Me.lblTitulo.TabIndex = 4
    Me.lblTitulo.Text = "Lista de Apuração"
    '
    'Label12
    '
    Me.Label12.AutoSize = true
    Me.Label12.BackColor = System.Drawing.SystemColors.Control
    Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.vb6transparent
    Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label12.Location = New System.Drawing.Point(16, 24)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(181, 13)
    Me.Label12.TabIndex = 5
    Me.Label12.Text = "Imprime Lista de Apuração do Ponto."
    '
    'Frame1
    '
    Me.Frame1.BackColor = System.Drawing.SystemColors.Control
    Me.Frame1.Controls.Add(Me.optOpc_001)
    Me.Frame1.Controls.Add(Me.optOpc_000)
    Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Frame1.Location = New System.Drawing.Point(16, 96)
    Me.Frame1.Name = "Frame1"
    Me.Frame1.Size = New System.Drawing.Size(221, 73)
    Me.Frame1.TabIndex = 0
    Me.Frame1.TabStop = false
    Me.Frame1.Text = "Opções"
    '
    'optOpc_001
    '
    Me.optOpc_001.BackColor = System.Drawing.SystemColors.Control
    Me.optOpc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optOpc_001.ForeColor = System.Drawing.SystemColors.ControlText
    Me.optOpc_001.Location = New System.Drawing.Point(12, 48)
    Me.optOpc_001.Name = "optOpc_001"
    Me.optOpc_001.Size = New System.Drawing.Size(129, 17)
    Me.optOpc_001.TabIndex = 2
    Me.optOpc_001.TabStop = true
    Me.optOpc_001.Text = "Seleção Corrente"
    Me.optOpc_001.UseVisualStyleBackColor = false
    '
    'optOpc_000
    '
    Me.optOpc_000.BackColor = System.Drawing.SystemColors.Control
    Me.optOpc_000.Checked = true
    Me.optOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optOpc_000.ForeColor = System.Drawing.SystemColors.ControlText
    Me.optOpc_000.Location = New System.Drawing.Point(12, 24)
    Me.optOpc_000.Name = "optOpc_000"
    Me.optOpc_000.Size = New System.Drawing.Size(117, 17)
    Me.optOpc_000.TabIndex = 1
    Me.optOpc_000.TabStop = true
    Me.optOpc_000.Text = "Todos"
    Me.optOpc_000.UseVisualStyleBackColor = false
    '
    'CRTBAR1
    '
    Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
    Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
    Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
    Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CRTBAR1.Location = New System.Drawing.Point(0, 45)
    Me.CRTBAR1.Name = "CRTBAR1"
    Me.CRTBAR1.Size = New System.Drawing.Size(258, 39)
    Me.CRTBAR1.TabIndex = 6
    '
    'f77ListaApuraImp
    '
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.AutoSize = true
    Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
    Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
    Me.ClientSize = New System.Drawing.Size(258, 191)
    Me.Controls.Add(Me.CRTBAR1)
    Me.Controls.Add(Me.Picture1)
    Me.Controls.Add(Me.Frame1)
    Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
    Me.Location = New System.Drawing.Point(152, 142)
    Me.MaxButton = false
    Me.MDIChild = true
    Me.MinButton = false
    Me.MinimizeBox = false
    Me.Name = "f77ListaApuraImp"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
    Me.Text = "Relatórios"
    CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit
    Me.Picture1.ResumeLayout(false)
    Me.Picture1.PerformLayout
    Me.Frame1.ResumeLayout(false)
    CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit
    Me.ResumeLayout(false)

  End Sub
  Public WithEvents Picture1 As VBLibrary.VB6PictureBox
  Public WithEvents Label12 As VBLibrary.VB6Label
  Public WithEvents lblTitulo As VBLibrary.VB6Label
  Public WithEvents Frame1 As VBLibrary.VB6Frame
  Public WithEvents optOpc_001 As VBLibrary.VB6OptionButton
  Public WithEvents optOpc_000 As VBLibrary.VB6OptionButton
  Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
End Class
