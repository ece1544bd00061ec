<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77ImportaNaoAFD
#Region "Windows Form Designer generated code "
	Inherits VBLibrary.VB6Form
	
    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub
	'O Windows Form Designer requer o seguinte procedimento
	Private components As System.ComponentModel.IContainer
	'Pode ser modificado usando o Windows Form Designer.  
	'Não o modifique usando o editor de códigos.
    Public WithEvents chkInterrompe As VBLibrary.VB6CheckBox
    Public WithEvents chkLimpaTudo As VBLibrary.VB6CheckBox
    Public WithEvents List1 As VBLibrary.VB6ListBox
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents cmdLayout As VBLibrary.VB6CommandButton
    Public WithEvents cmdArqOrigem As VBLibrary.VB6CommandButton
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents lblLayout As VBLibrary.VB6Label
    Public WithEvents lblNomeEquip As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents lblArquivo As VBLibrary.VB6Label
    Public WithEvents lblDataArq As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents lblNroRegs As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents lblTamArq As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents CMDialog1_old As VBLibrary.VB6CommonDialog
    Public WithEvents cmdConverte As VBLibrary.VB6CommandButton
    Public WithEvents picTitulo As VBLibrary.VB6PictureBox
    Public WithEvents Imprita As VBLibrary.VB6Label
    Public WithEvents lblSubtitulo As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents stBar As VBLibrary.VB6StatusBar
    Public WithEvents txCompetencia As VBLibrary.VB6MaskEdBox
    Public WithEvents Label0 As VBLibrary.VB6Label
    Public WithEvents stBar_Control As System.Windows.Forms.StatusStrip
    Public WithEvents stBar_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    'ATENÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.chkInterrompe = New VBLibrary.VB6CheckBox()
        Me.chkLimpaTudo = New VBLibrary.VB6CheckBox()
        Me.List1 = New VBLibrary.VB6ListBox()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.lblArquivo = New VBLibrary.VB6Label()
        Me.cmdLayout = New VBLibrary.VB6CommandButton()
        Me.cmdArqOrigem = New VBLibrary.VB6CommandButton()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.lblLayout = New VBLibrary.VB6Label()
        Me.lblNomeEquip = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.lblDataArq = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.lblNroRegs = New VBLibrary.VB6Label()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.lblTamArq = New VBLibrary.VB6Label()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.CMDialog1_old = New VBLibrary.VB6CommonDialog()
        Me.cmdConverte = New VBLibrary.VB6CommandButton()
        Me.picTitulo = New VBLibrary.VB6PictureBox()
        Me.Imprita = New VBLibrary.VB6Label()
        Me.lblSubtitulo = New VBLibrary.VB6Label()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.stBar = New VBLibrary.VB6StatusBar()
        Me.stBar_Control = New System.Windows.Forms.StatusStrip()
        Me.stBar_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txCompetencia = New VBLibrary.VB6MaskEdBox()
        Me.Label0 = New VBLibrary.VB6Label()
        Me.Frame1.SuspendLayout()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picTitulo.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stBar_Control.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkInterrompe
        '
        Me.chkInterrompe.BackColor = System.Drawing.SystemColors.Control
        Me.chkInterrompe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInterrompe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkInterrompe.Location = New System.Drawing.Point(201, 248)
        Me.chkInterrompe.Name = "chkInterrompe"
        Me.chkInterrompe.Size = New System.Drawing.Size(166, 16)
        Me.chkInterrompe.TabIndex = 25
        Me.chkInterrompe.Text = "Interrompe em caso de erro"
        Me.chkInterrompe.UseVisualStyleBackColor = False
        '
        'chkLimpaTudo
        '
        Me.chkLimpaTudo.BackColor = System.Drawing.SystemColors.Control
        Me.chkLimpaTudo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLimpaTudo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLimpaTudo.Location = New System.Drawing.Point(8, 248)
        Me.chkLimpaTudo.Name = "chkLimpaTudo"
        Me.chkLimpaTudo.Size = New System.Drawing.Size(189, 16)
        Me.chkLimpaTudo.TabIndex = 24
        Me.chkLimpaTudo.Text = "Remove importações anteriores"
        Me.chkLimpaTudo.UseVisualStyleBackColor = False
        '
        'List1
        '
        Me.List1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List1.Location = New System.Drawing.Point(8, 272)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(573, 134)
        Me.List1.TabIndex = 23
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.lblArquivo)
        Me.Frame1.Controls.Add(Me.cmdLayout)
        Me.Frame1.Controls.Add(Me.cmdArqOrigem)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.lblLayout)
        Me.Frame1.Controls.Add(Me.lblNomeEquip)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.lblDataArq)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.lblNroRegs)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.lblTamArq)
        Me.Frame1.Controls.Add(Me.Label6)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 116)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(573, 121)
        Me.Frame1.TabIndex = 9
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Arquivo original (não REP)"
        '
        'lblArquivo
        '
        Me.lblArquivo.BackColor = System.Drawing.SystemColors.Control
        Me.lblArquivo.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.lblArquivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArquivo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblArquivo.Location = New System.Drawing.Point(8, 36)
        Me.lblArquivo.Name = "lblArquivo"
        Me.lblArquivo.Size = New System.Drawing.Size(425, 17)
        Me.lblArquivo.TabIndex = 17
        '
        'cmdLayout
        '
        Me.cmdLayout.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLayout.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLayout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLayout.Location = New System.Drawing.Point(144, 95)
        Me.cmdLayout.Name = "cmdLayout"
        Me.cmdLayout.Size = New System.Drawing.Size(24, 19)
        Me.cmdLayout.TabIndex = 2
        Me.cmdLayout.Text = "..."
        Me.cmdLayout.UseVisualStyleBackColor = False
        '
        'cmdArqOrigem
        '
        Me.cmdArqOrigem.BackColor = System.Drawing.SystemColors.Control
        Me.cmdArqOrigem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdArqOrigem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdArqOrigem.Location = New System.Drawing.Point(436, 35)
        Me.cmdArqOrigem.Name = "cmdArqOrigem"
        Me.cmdArqOrigem.Size = New System.Drawing.Size(24, 19)
        Me.cmdArqOrigem.TabIndex = 1
        Me.cmdArqOrigem.Text = "..."
        Me.cmdArqOrigem.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(40, 98)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Layout"
        '
        'lblLayout
        '
        Me.lblLayout.BackColor = System.Drawing.SystemColors.Control
        Me.lblLayout.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.lblLayout.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLayout.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblLayout.Location = New System.Drawing.Point(84, 96)
        Me.lblLayout.Name = "lblLayout"
        Me.lblLayout.Size = New System.Drawing.Size(57, 17)
        Me.lblLayout.TabIndex = 21
        '
        'lblNomeEquip
        '
        Me.lblNomeEquip.BackColor = System.Drawing.SystemColors.Control
        Me.lblNomeEquip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeEquip.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblNomeEquip.Location = New System.Drawing.Point(168, 99)
        Me.lblNomeEquip.Name = "lblNomeEquip"
        Me.lblNomeEquip.Size = New System.Drawing.Size(285, 13)
        Me.lblNomeEquip.TabIndex = 20
        Me.lblNomeEquip.Text = "Layout"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(5, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Caminho e nome"
        '
        'lblDataArq
        '
        Me.lblDataArq.BackColor = System.Drawing.SystemColors.Control
        Me.lblDataArq.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.lblDataArq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataArq.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDataArq.Location = New System.Drawing.Point(84, 56)
        Me.lblDataArq.Name = "lblDataArq"
        Me.lblDataArq.Size = New System.Drawing.Size(117, 17)
        Me.lblDataArq.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(5, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Data/tamanho"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(6, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Nro. Registros"
        '
        'lblNroRegs
        '
        Me.lblNroRegs.BackColor = System.Drawing.SystemColors.Control
        Me.lblNroRegs.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.lblNroRegs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNroRegs.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblNroRegs.Location = New System.Drawing.Point(84, 76)
        Me.lblNroRegs.Name = "lblNroRegs"
        Me.lblNroRegs.Size = New System.Drawing.Size(117, 17)
        Me.lblNroRegs.TabIndex = 13
        Me.lblNroRegs.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(205, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Tamanho"
        '
        'lblTamArq
        '
        Me.lblTamArq.BackColor = System.Drawing.SystemColors.Control
        Me.lblTamArq.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.lblTamArq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTamArq.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblTamArq.Location = New System.Drawing.Point(260, 56)
        Me.lblTamArq.Name = "lblTamArq"
        Me.lblTamArq.Size = New System.Drawing.Size(73, 17)
        Me.lblTamArq.TabIndex = 11
        Me.lblTamArq.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label6.Location = New System.Drawing.Point(344, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "(bytes)"
        '
        'CMDialog1_old
        '
        Me.CMDialog1_old.CancelError = True
        Me.CMDialog1_old.ColorDialog = Nothing
        Me.CMDialog1_old.FontDialog = Nothing
        Me.CMDialog1_old.FontSize = 8.0!
        Me.CMDialog1_old.Name = "CMDialog1"
        Me.CMDialog1_old.Name6 = "CMDialog1"
        Me.CMDialog1_old.OpenFileDialog = Nothing
        Me.CMDialog1_old.ParentForm = Me
        Me.CMDialog1_old.PrintDialog = Nothing
        Me.CMDialog1_old.SaveFileDialog = Nothing
        '
        'cmdConverte
        '
        Me.cmdConverte.BackColor = System.Drawing.SystemColors.Control
        Me.cmdConverte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConverte.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdConverte.Location = New System.Drawing.Point(493, 244)
        Me.cmdConverte.Name = "cmdConverte"
        Me.cmdConverte.Size = New System.Drawing.Size(89, 22)
        Me.cmdConverte.TabIndex = 3
        Me.cmdConverte.Text = "&Converte"
        Me.cmdConverte.UseVisualStyleBackColor = False
        '
        'picTitulo
        '
        Me.picTitulo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.picTitulo.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.picTitulo.Controls.Add(Me.Imprita)
        Me.picTitulo.Controls.Add(Me.lblSubtitulo)
        Me.picTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.picTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picTitulo.Location = New System.Drawing.Point(0, 0)
        Me.picTitulo.Name = "picTitulo"
        Me.picTitulo.Size = New System.Drawing.Size(589, 49)
        Me.picTitulo.TabIndex = 4
        '
        'Imprita
        '
        Me.Imprita.AutoSize = True
        Me.Imprita.BackColor = System.Drawing.SystemColors.Control
        Me.Imprita.BackStyle = CType(0, VBLibrary.VB6BackStyleConstants)
        Me.Imprita.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Imprita.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Imprita.Location = New System.Drawing.Point(12, 8)
        Me.Imprita.Name = "Imprita"
        Me.Imprita.Size = New System.Drawing.Size(178, 13)
        Me.Imprita.TabIndex = 6
        Me.Imprita.Text = "Conversão para o padrão AFD"
        '
        'lblSubtitulo
        '
        Me.lblSubtitulo.AutoSize = True
        Me.lblSubtitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblSubtitulo.BackStyle = CType(0, VBLibrary.VB6BackStyleConstants)
        Me.lblSubtitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubtitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSubtitulo.Location = New System.Drawing.Point(28, 28)
        Me.lblSubtitulo.Name = "lblSubtitulo"
        Me.lblSubtitulo.Size = New System.Drawing.Size(394, 13)
        Me.lblSubtitulo.TabIndex = 5
        Me.lblSubtitulo.Text = "Converte marcações em arquivo texto não padronizado pela Portaria N. 1.510/09."
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = CType(1, VBLibrary.VBRUN.AlignConstants)
        Me.CRTBAR1.AutoRedraw = True
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(589, 39)
        Me.CRTBAR1.TabIndex = 7
        '
        'stBar
        '
        Me.stBar.Location = New System.Drawing.Point(0, 411)
        Me.stBar.Name = "stBar"
        Me.stBar.Size = New System.Drawing.Size(2, 2)
        Me.stBar.StatusStrip = Me.stBar_Control
        '
        'stBar_Control
        '
        Me.stBar_Control.BackColor = System.Drawing.SystemColors.Control
        Me.stBar_Control.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Control.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stBar_Panel1})
        Me.stBar_Control.Location = New System.Drawing.Point(0, 412)
        Me.stBar_Control.Name = "stBar_Control"
        Me.stBar_Control.ShowItemToolTips = True
        Me.stBar_Control.Size = New System.Drawing.Size(589, 22)
        Me.stBar_Control.TabIndex = 8
        '
        'stBar_Panel1
        '
        Me.stBar_Panel1.AutoSize = False
        Me.stBar_Panel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stBar_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel1.DoubleClickEnabled = True
        Me.stBar_Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel1.Name = "stBar_Panel1"
        Me.stBar_Panel1.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel1.Tag = "AutoSize" & Global.Microsoft.VisualBasic.ChrW(13) & "1" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel1.ToolTipText = "Barra de mensagens"
        '
        'txCompetencia
        '
        Me.txCompetencia.ClipMode = CType(1, VBLibrary.MSMask.ClipModeConstants)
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
        'Label0
        '
        Me.Label0.AutoSize = True
        Me.Label0.BackColor = System.Drawing.SystemColors.Control
        Me.Label0.BackStyle = CType(0, VBLibrary.VB6BackStyleConstants)
        Me.Label0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label0.Location = New System.Drawing.Point(8, 95)
        Me.Label0.Name = "Label0"
        Me.Label0.Size = New System.Drawing.Size(69, 13)
        Me.Label0.TabIndex = 19
        Me.Label0.Text = "Competência"
        '
        'f77ImportaNaoAFD
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.BorderStyle = CType(1, VBLibrary.VBRUN.FormBorderStyleConstants)
        Me.ClientSize = New System.Drawing.Size(589, 434)
        Me.Controls.Add(Me.stBar)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.picTitulo)
        Me.Controls.Add(Me.chkInterrompe)
        Me.Controls.Add(Me.chkLimpaTudo)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdConverte)
        Me.Controls.Add(Me.txCompetencia)
        Me.Controls.Add(Me.Label0)
        Me.Controls.Add(Me.stBar_Control)
        Me.HelpContextID = 200404000
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77ImportaNaoAFD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Utilitários"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picTitulo.ResumeLayout(False)
        Me.picTitulo.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stBar_Control.ResumeLayout(False)
        Me.stBar_Control.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

  End Sub
#End Region 
End Class
