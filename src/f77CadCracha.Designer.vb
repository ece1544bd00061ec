<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class f77CadCracha
    Inherits VBLibrary.VB6Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
        AddHandler CRTBAR1.Clicado, AddressOf CRTBAR1_Clicado
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        MyBase.ObjectIsInitializing = False
    End Sub

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.List2 = New VBLibrary.VB6ListBox
        Me.List1 = New VBLibrary.VB6ListBox
        Me.cmdBusca = New VBLibrary.VB6CommandButton
        Me.txCracha = New VBLibrary.VB6TextBox
        Me.frEdicao = New VBLibrary.VB6Frame
        Me.chkEmUso = New VBLibrary.VB6CheckBox
        Me.cbVia = New VBLibrary.VB6ComboBox
        Me.chkHabilitado = New VBLibrary.VB6CheckBox
        Me.txCodigo = New VBLibrary.VB6TextBox
        Me.lblDV = New VBLibrary.VB6Label
        Me.Label1 = New VBLibrary.VB6Label
        Me.Label0 = New VBLibrary.VB6Label
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.picTitulo = New VBLibrary.VB6PictureBox
        Me.lblTitulo = New VBLibrary.VB6Label
        Me.lblSubtitulo = New VBLibrary.VB6Label
        Me.Label3 = New VBLibrary.VB6Label
        Me.Label2 = New VBLibrary.VB6Label
        Me.lblDVAtivo = New VBLibrary.VB6Label
        Me.lblNroDigitos = New VBLibrary.VB6Label
        Me.frEdicao.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picTitulo.SuspendLayout()
        Me.SuspendLayout()
        '
        'List2
        '
        Me.List2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List2.ItemHeight = 14
        Me.List2.Location = New System.Drawing.Point(4, 120)
        Me.List2.Name = "List2"
        Me.List2.Size = New System.Drawing.Size(277, 298)
        Me.List2.TabIndex = 19
        Me.List2.Visible = False
        '
        'List1
        '
        Me.List1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List1.ItemHeight = 14
        Me.List1.Location = New System.Drawing.Point(4, 108)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(277, 298)
        Me.List1.TabIndex = 16
        '
        'cmdBusca
        '
        Me.cmdBusca.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBusca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBusca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBusca.Location = New System.Drawing.Point(501, 155)
        Me.cmdBusca.Name = "cmdBusca"
        Me.cmdBusca.Size = New System.Drawing.Size(24, 22)
        Me.cmdBusca.TabIndex = 15
        Me.cmdBusca.Text = "..."
        Me.cmdBusca.UseVisualStyleBackColor = False
        '
        'txCracha
        '
        Me.txCracha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCracha.Location = New System.Drawing.Point(328, 156)
        Me.txCracha.MaxLength = 10
        Me.txCracha.Name = "txCracha"
        Me.txCracha.Size = New System.Drawing.Size(169, 20)
        Me.txCracha.TabIndex = 14
        '
        'frEdicao
        '
        Me.frEdicao.BackColor = System.Drawing.SystemColors.Control
        Me.frEdicao.Controls.Add(Me.chkEmUso)
        Me.frEdicao.Controls.Add(Me.cbVia)
        Me.frEdicao.Controls.Add(Me.chkHabilitado)
        Me.frEdicao.Controls.Add(Me.txCodigo)
        Me.frEdicao.Controls.Add(Me.lblDV)
        Me.frEdicao.Controls.Add(Me.Label1)
        Me.frEdicao.Controls.Add(Me.Label0)
        Me.frEdicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frEdicao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEdicao.Location = New System.Drawing.Point(288, 184)
        Me.frEdicao.Name = "frEdicao"
        Me.frEdicao.Size = New System.Drawing.Size(237, 97)
        Me.frEdicao.TabIndex = 4
        Me.frEdicao.TabStop = False
        Me.frEdicao.Text = "<...>"
        '
        'chkEmUso
        '
        Me.chkEmUso.BackColor = System.Drawing.SystemColors.Control
        Me.chkEmUso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEmUso.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEmUso.Location = New System.Drawing.Point(144, 72)
        Me.chkEmUso.Name = "chkEmUso"
        Me.chkEmUso.Size = New System.Drawing.Size(69, 17)
        Me.chkEmUso.TabIndex = 18
        Me.chkEmUso.Text = "Em uso"
        Me.chkEmUso.UseVisualStyleBackColor = False
        '
        'cbVia
        '
        Me.cbVia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbVia.Location = New System.Drawing.Point(48, 44)
        Me.cbVia.Name = "cbVia"
        Me.cbVia.Size = New System.Drawing.Size(57, 21)
        Me.cbVia.TabIndex = 9
        Me.cbVia.Text = "Combo1"
        '
        'chkHabilitado
        '
        Me.chkHabilitado.BackColor = System.Drawing.SystemColors.Control
        Me.chkHabilitado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHabilitado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHabilitado.Location = New System.Drawing.Point(48, 72)
        Me.chkHabilitado.Name = "chkHabilitado"
        Me.chkHabilitado.Size = New System.Drawing.Size(89, 17)
        Me.chkHabilitado.TabIndex = 6
        Me.chkHabilitado.Text = "Habilitado"
        Me.chkHabilitado.UseVisualStyleBackColor = False
        '
        'txCodigo
        '
        Me.txCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodigo.Location = New System.Drawing.Point(48, 20)
        Me.txCodigo.MaxLength = 10
        Me.txCodigo.Name = "txCodigo"
        Me.txCodigo.Size = New System.Drawing.Size(180, 20)
        Me.txCodigo.TabIndex = 5
        Me.txCodigo.TabStop = False
        '
        'lblDV
        '
        Me.lblDV.BackColor = System.Drawing.SystemColors.Control
        Me.lblDV.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblDV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDV.Location = New System.Drawing.Point(160, 43)
        Me.lblDV.Name = "lblDV"
        Me.lblDV.Size = New System.Drawing.Size(25, 21)
        Me.lblDV.TabIndex = 11
        Me.lblDV.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(22, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Via"
        '
        'Label0
        '
        Me.Label0.AutoSize = True
        Me.Label0.BackColor = System.Drawing.SystemColors.Control
        Me.Label0.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label0.Location = New System.Drawing.Point(4, 23)
        Me.Label0.Name = "Label0"
        Me.Label0.Size = New System.Drawing.Size(40, 13)
        Me.Label0.TabIndex = 7
        Me.Label0.Text = "Codigo"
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
        Me.CRTBAR1.Size = New System.Drawing.Size(533, 39)
        Me.CRTBAR1.TabIndex = 3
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
        Me.picTitulo.Size = New System.Drawing.Size(533, 49)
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
        Me.lblTitulo.Size = New System.Drawing.Size(125, 13)
        Me.lblTitulo.TabIndex = 2
        Me.lblTitulo.Text = "Cadastro de Crachás"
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
        Me.lblSubtitulo.Size = New System.Drawing.Size(162, 13)
        Me.lblSubtitulo.TabIndex = 1
        Me.lblSubtitulo.Text = "Cadastro de Crachás do sistema."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(5, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(177, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Nro. Crachá                      Habilitado"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(288, 159)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Busca"
        '
        'lblDVAtivo
        '
        Me.lblDVAtivo.BackColor = System.Drawing.SystemColors.Control
        Me.lblDVAtivo.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblDVAtivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDVAtivo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDVAtivo.Location = New System.Drawing.Point(288, 128)
        Me.lblDVAtivo.Name = "lblDVAtivo"
        Me.lblDVAtivo.Size = New System.Drawing.Size(237, 17)
        Me.lblDVAtivo.TabIndex = 12
        Me.lblDVAtivo.Visible = False
        '
        'lblNroDigitos
        '
        Me.lblNroDigitos.BackColor = System.Drawing.SystemColors.Control
        Me.lblNroDigitos.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblNroDigitos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNroDigitos.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblNroDigitos.Location = New System.Drawing.Point(288, 108)
        Me.lblNroDigitos.Name = "lblNroDigitos"
        Me.lblNroDigitos.Size = New System.Drawing.Size(237, 17)
        Me.lblNroDigitos.TabIndex = 10
        Me.lblNroDigitos.Text = "Número de dígitos: 10"
        '
        'f77CadCracha
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(533, 421)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.picTitulo)
        Me.Controls.Add(Me.List2)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.cmdBusca)
        Me.Controls.Add(Me.txCracha)
        Me.Controls.Add(Me.frEdicao)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblDVAtivo)
        Me.Controls.Add(Me.lblNroDigitos)
        Me.HelpContextID = 200105000
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77CadCracha"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastros"
        Me.frEdicao.ResumeLayout(False)
        Me.frEdicao.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picTitulo.ResumeLayout(False)
        Me.picTitulo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents List2 As VBLibrary.VB6ListBox
    Public WithEvents List1 As VBLibrary.VB6ListBox
    Public WithEvents cmdBusca As VBLibrary.VB6CommandButton
    Public WithEvents txCracha As VBLibrary.VB6TextBox
    Public WithEvents frEdicao As VBLibrary.VB6Frame
    Public WithEvents chkEmUso As VBLibrary.VB6CheckBox
    Public WithEvents cbVia As VBLibrary.VB6ComboBox
    Public WithEvents chkHabilitado As VBLibrary.VB6CheckBox
    Public WithEvents txCodigo As VBLibrary.VB6TextBox
    Public WithEvents lblDV As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label0 As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents picTitulo As VBLibrary.VB6PictureBox
    Public WithEvents lblTitulo As VBLibrary.VB6Label
    Public WithEvents lblSubtitulo As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents lblDVAtivo As VBLibrary.VB6Label
    Public WithEvents lblNroDigitos As VBLibrary.VB6Label
End Class
