<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77CadLayoutDetalhe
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
        Me.frEdicao = New VBLibrary.VB6Frame()
        Me.txNroCampo = New VBLibrary.VB6TextBox()
        Me.txDescricao = New VBLibrary.VB6TextBox()
        Me.txPosicaoInicial = New VBLibrary.VB6TextBox()
        Me.txNroPosicoes = New VBLibrary.VB6TextBox()
        Me.cbSignificado = New VBLibrary.VB6ComboBox()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.picTitulo = New VBLibrary.VB6PictureBox()
        Me.lblTitulo = New VBLibrary.VB6Label()
        Me.lblSubtitulo = New VBLibrary.VB6Label()
        Me.grGrid = New VBLibrary.VB6MSFlexGrid()
        Me.lblTamReg = New VBLibrary.VB6Label()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.lblLayout = New VBLibrary.VB6Label()
        Me.frEdicao.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picTitulo.SuspendLayout()
        CType(Me.grGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frEdicao
        '
        Me.frEdicao.BackColor = System.Drawing.SystemColors.Control
        Me.frEdicao.Controls.Add(Me.txNroCampo)
        Me.frEdicao.Controls.Add(Me.txDescricao)
        Me.frEdicao.Controls.Add(Me.txPosicaoInicial)
        Me.frEdicao.Controls.Add(Me.txNroPosicoes)
        Me.frEdicao.Controls.Add(Me.cbSignificado)
        Me.frEdicao.Controls.Add(Me.Label2)
        Me.frEdicao.Controls.Add(Me.Label3)
        Me.frEdicao.Controls.Add(Me.Label4)
        Me.frEdicao.Controls.Add(Me.Label5)
        Me.frEdicao.Controls.Add(Me.Label1)
        Me.frEdicao.Enabled = False
        Me.frEdicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frEdicao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEdicao.Location = New System.Drawing.Point(8, 324)
        Me.frEdicao.Name = "frEdicao"
        Me.frEdicao.Size = New System.Drawing.Size(415, 137)
        Me.frEdicao.TabIndex = 7
        Me.frEdicao.TabStop = False
        Me.frEdicao.Text = "<...>"
        '
        'txNroCampo
        '
        Me.txNroCampo.Enabled = False
        Me.txNroCampo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNroCampo.Location = New System.Drawing.Point(80, 20)
        Me.txNroCampo.MaxLength = 5
        Me.txNroCampo.Name = "txNroCampo"
        Me.txNroCampo.Size = New System.Drawing.Size(56, 20)
        Me.txNroCampo.TabIndex = 12
        Me.txNroCampo.TabStop = False
        '
        'txDescricao
        '
        Me.txDescricao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDescricao.Location = New System.Drawing.Point(80, 48)
        Me.txDescricao.MaxLength = 70
        Me.txDescricao.Name = "txDescricao"
        Me.txDescricao.Size = New System.Drawing.Size(320, 20)
        Me.txDescricao.TabIndex = 11
        Me.txDescricao.TabStop = False
        '
        'txPosicaoInicial
        '
        Me.txPosicaoInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txPosicaoInicial.Location = New System.Drawing.Point(80, 76)
        Me.txPosicaoInicial.MaxLength = 5
        Me.txPosicaoInicial.Name = "txPosicaoInicial"
        Me.txPosicaoInicial.Size = New System.Drawing.Size(56, 20)
        Me.txPosicaoInicial.TabIndex = 10
        Me.txPosicaoInicial.TabStop = False
        '
        'txNroPosicoes
        '
        Me.txNroPosicoes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNroPosicoes.Location = New System.Drawing.Point(232, 76)
        Me.txNroPosicoes.MaxLength = 5
        Me.txNroPosicoes.Name = "txNroPosicoes"
        Me.txNroPosicoes.Size = New System.Drawing.Size(56, 20)
        Me.txNroPosicoes.TabIndex = 9
        Me.txNroPosicoes.TabStop = False
        '
        'cbSignificado
        '
        Me.cbSignificado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSignificado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSignificado.Location = New System.Drawing.Point(80, 104)
        Me.cbSignificado.Name = "cbSignificado"
        Me.cbSignificado.Size = New System.Drawing.Size(209, 21)
        Me.cbSignificado.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbSignificado.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(14, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Nro. Campo"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(22, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Descrição"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(2, 79)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Posição Inicial"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(155, 79)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Nro. Posições"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(23, 107)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Signicado"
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
        Me.CRTBAR1.Size = New System.Drawing.Size(432, 39)
        Me.CRTBAR1.TabIndex = 4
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
        Me.picTitulo.Size = New System.Drawing.Size(432, 49)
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
        Me.lblTitulo.Size = New System.Drawing.Size(114, 13)
        Me.lblTitulo.TabIndex = 2
        Me.lblTitulo.Text = "Registro de Layout"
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
        Me.lblSubtitulo.Size = New System.Drawing.Size(270, 13)
        Me.lblSubtitulo.TabIndex = 1
        Me.lblSubtitulo.Text = "Campos componentes do registro do layout selecionado"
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
        Me.grGrid.Location = New System.Drawing.Point(8, 136)
        Me.grGrid.Name = "grGrid"
        Me.grGrid.Redraw = False
        Me.grGrid.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grGrid.Size = New System.Drawing.Size(415, 181)
        Me.grGrid.TabIndex = 18
        '
        'lblTamReg
        '
        Me.lblTamReg.BackColor = System.Drawing.SystemColors.Control
        Me.lblTamReg.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblTamReg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTamReg.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblTamReg.Location = New System.Drawing.Point(374, 112)
        Me.lblTamReg.Name = "lblTamReg"
        Me.lblTamReg.Size = New System.Drawing.Size(48, 17)
        Me.lblTamReg.TabIndex = 6
        Me.lblTamReg.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(280, 113)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Tam. do Registro"
        '
        'lblLayout
        '
        Me.lblLayout.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblLayout.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblLayout.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLayout.ForeColor = System.Drawing.Color.Black
        Me.lblLayout.Location = New System.Drawing.Point(0, 88)
        Me.lblLayout.Name = "lblLayout"
        Me.lblLayout.Size = New System.Drawing.Size(431, 17)
        Me.lblLayout.TabIndex = 3
        '
        'f77CadLayoutDetalhe
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(432, 469)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.picTitulo)
        Me.Controls.Add(Me.frEdicao)
        Me.Controls.Add(Me.grGrid)
        Me.Controls.Add(Me.lblTamReg)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblLayout)
        Me.HelpContextID = 200403100
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77CadLayoutDetalhe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastros"
        Me.frEdicao.ResumeLayout(False)
        Me.frEdicao.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picTitulo.ResumeLayout(False)
        Me.picTitulo.PerformLayout()
        CType(Me.grGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents frEdicao As VBLibrary.VB6Frame
    Public WithEvents txNroCampo As VBLibrary.VB6TextBox
    Public WithEvents txDescricao As VBLibrary.VB6TextBox
    Public WithEvents txPosicaoInicial As VBLibrary.VB6TextBox
    Public WithEvents txNroPosicoes As VBLibrary.VB6TextBox
    Public WithEvents cbSignificado As VBLibrary.VB6ComboBox
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents picTitulo As VBLibrary.VB6PictureBox
    Public WithEvents lblTitulo As VBLibrary.VB6Label
    Public WithEvents lblSubtitulo As VBLibrary.VB6Label
    Public WithEvents grGrid As VBLibrary.VB6MSFlexGrid
    Public WithEvents lblTamReg As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents lblLayout As VBLibrary.VB6Label
End Class
