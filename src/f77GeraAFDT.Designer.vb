<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77GeraAFDT
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        Me.ObjectIsInitializing = False
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public WithEvents cmdBusca As VBLibrary.VB6CommandButton
    Public WithEvents cmdGera As VBLibrary.VB6CommandButton
    Public WithEvents CMDialog1_old As VBLibrary.VB6CommonDialog
    Public WithEvents picTitulo As VBLibrary.VB6PictureBox
    Public WithEvents lblTitulo As VBLibrary.VB6Label
    Public WithEvents lblSubtitulo As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents stBar As VBLibrary.VB6StatusBar
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents lstFilial As VBLibrary.VB6ListBox
    Public WithEvents Command3 As VBLibrary.VB6CommandButton
    Public WithEvents Command4 As VBLibrary.VB6CommandButton
    Public WithEvents CRDater2 As CRDater80.CRDater
    Public WithEvents CRDater1 As CRDater80.CRDater
    Public WithEvents txDataFinal As VBLibrary.VB6MaskEdBox
    Public WithEvents txDataInicial As VBLibrary.VB6MaskEdBox
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents lblArquivo As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents stBar_Control As System.Windows.Forms.StatusStrip
    Public WithEvents stBar_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77GeraAFDT))
        Me.cmdBusca = New VBLibrary.VB6CommandButton()
        Me.cmdGera = New VBLibrary.VB6CommandButton()
        Me.CMDialog1_old = New VBLibrary.VB6CommonDialog()
        Me.picTitulo = New VBLibrary.VB6PictureBox()
        Me.lblTitulo = New VBLibrary.VB6Label()
        Me.lblSubtitulo = New VBLibrary.VB6Label()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.stBar = New VBLibrary.VB6StatusBar()
        Me.stBar_Control = New System.Windows.Forms.StatusStrip()
        Me.stBar_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.lstFilial = New VBLibrary.VB6ListBox()
        Me.Command3 = New VBLibrary.VB6CommandButton()
        Me.Command4 = New VBLibrary.VB6CommandButton()
        Me.CRDater2 = New CRDater80.CRDater()
        Me.CRDater1 = New CRDater80.CRDater()
        Me.txDataFinal = New VBLibrary.VB6MaskEdBox()
        Me.txDataInicial = New VBLibrary.VB6MaskEdBox()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.lblArquivo = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picTitulo.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stBar_Control.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.CRDater2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRDater1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdBusca
        '
        Me.cmdBusca.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBusca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBusca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBusca.Location = New System.Drawing.Point(488, 147)
        Me.cmdBusca.Name = "cmdBusca"
        Me.cmdBusca.Size = New System.Drawing.Size(24, 21)
        Me.cmdBusca.TabIndex = 4
        Me.cmdBusca.Text = "..."
        Me.cmdBusca.UseVisualStyleBackColor = False
        '
        'cmdGera
        '
        Me.cmdGera.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGera.Enabled = False
        Me.cmdGera.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGera.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGera.Location = New System.Drawing.Point(427, 188)
        Me.cmdGera.Name = "cmdGera"
        Me.cmdGera.Size = New System.Drawing.Size(86, 21)
        Me.cmdGera.TabIndex = 8
        Me.cmdGera.Text = "&Gera arquivo"
        Me.cmdGera.UseVisualStyleBackColor = False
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
        'picTitulo
        '
        Me.picTitulo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.picTitulo.BorderStyle = VBLibrary.VB6BorderStyleConstants.Solid
        Me.picTitulo.Controls.Add(Me.lblTitulo)
        Me.picTitulo.Controls.Add(Me.lblSubtitulo)
        Me.picTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.picTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picTitulo.Location = New System.Drawing.Point(0, 0)
        Me.picTitulo.Name = "picTitulo"
        Me.picTitulo.Size = New System.Drawing.Size(524, 49)
        Me.picTitulo.TabIndex = 10
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitulo.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitulo.Location = New System.Drawing.Point(12, 8)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(243, 13)
        Me.lblTitulo.TabIndex = 12
        Me.lblTitulo.Text = "Gerador de Arquivos AFDT (AFD Tratado)"
        '
        'lblSubtitulo
        '
        Me.lblSubtitulo.AutoSize = True
        Me.lblSubtitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblSubtitulo.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblSubtitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubtitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSubtitulo.Location = New System.Drawing.Point(28, 28)
        Me.lblSubtitulo.Name = "lblSubtitulo"
        Me.lblSubtitulo.Size = New System.Drawing.Size(324, 13)
        Me.lblSubtitulo.TabIndex = 11
        Me.lblSubtitulo.Text = "Gera o arquivo AFDT a partir do processamento do AFD importado."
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
        Me.CRTBAR1.Size = New System.Drawing.Size(524, 39)
        Me.CRTBAR1.TabIndex = 9
        '
        'stBar
        '
        Me.stBar.Location = New System.Drawing.Point(0, 459)
        Me.stBar.Name = "stBar"
        Me.stBar.Size = New System.Drawing.Size(2, 2)
        Me.stBar.StatusStrip = Me.stBar_Control
        '
        'stBar_Control
        '
        Me.stBar_Control.BackColor = System.Drawing.SystemColors.Control
        Me.stBar_Control.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Control.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stBar_Panel1})
        Me.stBar_Control.Location = New System.Drawing.Point(0, 459)
        Me.stBar_Control.Name = "stBar_Control"
        Me.stBar_Control.ShowItemToolTips = True
        Me.stBar_Control.Size = New System.Drawing.Size(524, 22)
        Me.stBar_Control.TabIndex = 15
        '
        'stBar_Panel1
        '
        Me.stBar_Panel1.AutoSize = False
        Me.stBar_Panel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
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
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.lstFilial)
        Me.Frame1.Controls.Add(Me.Command3)
        Me.Frame1.Controls.Add(Me.Command4)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 224)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(505, 225)
        Me.Frame1.TabIndex = 16
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Filial"
        '
        'lstFilial
        '
        Me.lstFilial.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFilial.ItemDataValues = "lstFilial\r0"
        Me.lstFilial.ItemHeight = 14
        Me.lstFilial.Location = New System.Drawing.Point(16, 24)
        Me.lstFilial.Name = "lstFilial"
        Me.lstFilial.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstFilial.Size = New System.Drawing.Size(475, 158)
        Me.lstFilial.TabIndex = 5
        '
        'Command3
        '
        Me.Command3.BackColor = System.Drawing.SystemColors.Control
        Me.Command3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Location = New System.Drawing.Point(387, 192)
        Me.Command3.Name = "Command3"
        Me.Command3.Size = New System.Drawing.Size(105, 22)
        Me.Command3.TabIndex = 7
        Me.Command3.Text = "Seleciona Todas"
        Me.Command3.UseVisualStyleBackColor = False
        '
        'Command4
        '
        Me.Command4.BackColor = System.Drawing.SystemColors.Control
        Me.Command4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command4.Location = New System.Drawing.Point(267, 192)
        Me.Command4.Name = "Command4"
        Me.Command4.Size = New System.Drawing.Size(105, 22)
        Me.Command4.TabIndex = 6
        Me.Command4.Text = "Desmarca Todos"
        Me.Command4.UseVisualStyleBackColor = False
        '
        'CRDater2
        '
        Me.CRDater2.AutoRedraw = True
        Me.CRDater2.BackColor = System.Drawing.SystemColors.Control
        Me.CRDater2.BackgroundImage = CType(resources.GetObject("CRDater2.BackgroundImage"), System.Drawing.Image)
        Me.CRDater2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRDater2.Location = New System.Drawing.Point(344, 98)
        Me.CRDater2.Name = "CRDater2"
        Me.CRDater2.Size = New System.Drawing.Size(19, 19)
        Me.CRDater2.TabIndex = 3
        '
        'CRDater1
        '
        Me.CRDater1.AutoRedraw = True
        Me.CRDater1.BackColor = System.Drawing.SystemColors.Control
        Me.CRDater1.BackgroundImage = CType(resources.GetObject("CRDater1.BackgroundImage"), System.Drawing.Image)
        Me.CRDater1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRDater1.Location = New System.Drawing.Point(160, 98)
        Me.CRDater1.Name = "CRDater1"
        Me.CRDater1.Size = New System.Drawing.Size(19, 19)
        Me.CRDater1.TabIndex = 1
        '
        'txDataFinal
        '
        Me.txDataFinal.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txDataFinal.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txDataFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDataFinal.HidePromptOnLeave = True
        Me.txDataFinal.Location = New System.Drawing.Point(260, 96)
        Me.txDataFinal.Mask = "##/##/####"
        Me.txDataFinal.Name = "txDataFinal"
        Me.txDataFinal.ResetOnPrompt = False
        Me.txDataFinal.ResetOnSpace = False
        Me.txDataFinal.Size = New System.Drawing.Size(75, 20)
        Me.txDataFinal.TabIndex = 2
        Me.txDataFinal.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txDataInicial
        '
        Me.txDataInicial.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txDataInicial.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txDataInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDataInicial.HidePromptOnLeave = True
        Me.txDataInicial.Location = New System.Drawing.Point(76, 96)
        Me.txDataInicial.Mask = "##/##/####"
        Me.txDataInicial.Name = "txDataInicial"
        Me.txDataInicial.ResetOnPrompt = False
        Me.txDataInicial.ResetOnSpace = False
        Me.txDataInicial.Size = New System.Drawing.Size(75, 20)
        Me.txDataInicial.TabIndex = 0
        Me.txDataInicial.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(200, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Data Final"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(12, 99)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Data Inicial"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(12, 184)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(396, 33)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Para cada CNPJ é gerado um arquivo com as informações conforme determina a Portari" & _
            "a. Será acrescido ao final do nome do arquivo a empresa e a filial."
        '
        'lblArquivo
        '
        Me.lblArquivo.BackColor = System.Drawing.SystemColors.Control
        Me.lblArquivo.BorderStyle = VBLibrary.VB6BorderStyleConstants.Solid
        Me.lblArquivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArquivo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblArquivo.Location = New System.Drawing.Point(12, 148)
        Me.lblArquivo.Name = "lblArquivo"
        Me.lblArquivo.Size = New System.Drawing.Size(468, 19)
        Me.lblArquivo.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(9, 132)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(163, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Caminho do arquivo a ser gerado"
        '
        'f77GeraAFDT
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
        Me.ClientSize = New System.Drawing.Size(524, 481)
        Me.Controls.Add(Me.stBar)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.picTitulo)
        Me.Controls.Add(Me.cmdBusca)
        Me.Controls.Add(Me.cmdGera)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.CRDater2)
        Me.Controls.Add(Me.CRDater1)
        Me.Controls.Add(Me.txDataFinal)
        Me.Controls.Add(Me.txDataInicial)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblArquivo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.stBar_Control)
        Me.HelpContextID = 200305500
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77GeraAFDT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Operação"
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picTitulo.ResumeLayout(False)
        Me.picTitulo.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stBar_Control.ResumeLayout(False)
        Me.stBar_Control.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        CType(Me.CRDater2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRDater1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
