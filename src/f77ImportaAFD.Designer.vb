<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77ImportaAFD
    Inherits VBLibrary.VB6Form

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.cmdImp = New VBLibrary.VB6CommandButton()
        Me.chkInterrompe = New VBLibrary.VB6CheckBox()
        Me.chkLimpaTudo = New VBLibrary.VB6CheckBox()
        Me.List2 = New VBLibrary.VB6ListBox()
        Me.List1 = New VBLibrary.VB6ListBox()
        Me.CMDialog1_old = New VBLibrary.VB6CommonDialog()
        Me.cmdImporta = New VBLibrary.VB6CommandButton()
        Me.picTitulo = New VBLibrary.VB6PictureBox()
        Me.Imprita = New VBLibrary.VB6Label()
        Me.lblSubtitulo = New VBLibrary.VB6Label()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.txCompetencia = New VBLibrary.VB6MaskEdBox()
        Me.Label0 = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.cmdLimpa = New VBLibrary.VB6CommandButton()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picTitulo.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdImp
        '
        Me.cmdImp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdImp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdImp.Location = New System.Drawing.Point(512, 200)
        Me.cmdImp.Name = "cmdImp"
        Me.cmdImp.Size = New System.Drawing.Size(70, 23)
        Me.cmdImp.TabIndex = 13
        Me.cmdImp.Text = "&Importa"
        Me.cmdImp.UseVisualStyleBackColor = False
        '
        'chkInterrompe
        '
        Me.chkInterrompe.BackColor = System.Drawing.SystemColors.Control
        Me.chkInterrompe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInterrompe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkInterrompe.Location = New System.Drawing.Point(396, 116)
        Me.chkInterrompe.Name = "chkInterrompe"
        Me.chkInterrompe.Size = New System.Drawing.Size(171, 17)
        Me.chkInterrompe.TabIndex = 2
        Me.chkInterrompe.Text = "Interrompe em caso de erro"
        Me.chkInterrompe.UseVisualStyleBackColor = False
        '
        'chkLimpaTudo
        '
        Me.chkLimpaTudo.BackColor = System.Drawing.SystemColors.Control
        Me.chkLimpaTudo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLimpaTudo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLimpaTudo.Location = New System.Drawing.Point(396, 96)
        Me.chkLimpaTudo.Name = "chkLimpaTudo"
        Me.chkLimpaTudo.Size = New System.Drawing.Size(185, 17)
        Me.chkLimpaTudo.TabIndex = 1
        Me.chkLimpaTudo.Text = "Remove importações anteriores"
        Me.chkLimpaTudo.UseVisualStyleBackColor = False
        '
        'List2
        '
        Me.List2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List2.ItemHeight = 16
        Me.List2.Location = New System.Drawing.Point(8, 228)
        Me.List2.Name = "List2"
        Me.List2.Size = New System.Drawing.Size(573, 116)
        Me.List2.TabIndex = 11
        '
        'List1
        '
        Me.List1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List1.Location = New System.Drawing.Point(8, 140)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(573, 56)
        Me.List1.TabIndex = 8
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
        'cmdImporta
        '
        Me.cmdImporta.BackColor = System.Drawing.SystemColors.Control
        Me.cmdImporta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImporta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdImporta.Location = New System.Drawing.Point(324, 200)
        Me.cmdImporta.Name = "cmdImporta"
        Me.cmdImporta.Size = New System.Drawing.Size(70, 23)
        Me.cmdImporta.TabIndex = 3
        Me.cmdImporta.Text = "&Importa"
        Me.cmdImporta.UseVisualStyleBackColor = False
        Me.cmdImporta.Visible = False
        '
        'picTitulo
        '
        Me.picTitulo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.picTitulo.BorderStyle = VBLibrary.VB6BorderStyleConstants.OpaqueBorder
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
        Me.Imprita.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Imprita.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Imprita.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Imprita.Location = New System.Drawing.Point(12, 8)
        Me.Imprita.Name = "Imprita"
        Me.Imprita.Size = New System.Drawing.Size(70, 13)
        Me.Imprita.TabIndex = 6
        Me.Imprita.Text = "Importação"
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
        Me.lblSubtitulo.Size = New System.Drawing.Size(394, 13)
        Me.lblSubtitulo.TabIndex = 5
        Me.lblSubtitulo.Text = "Importação das marcações em arquivo texto (AFD) gerados por REP homologado."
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
        Me.CRTBAR1.Size = New System.Drawing.Size(589, 39)
        Me.CRTBAR1.TabIndex = 7
        '
        'txCompetencia
        '
        Me.txCompetencia.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txCompetencia.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txCompetencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCompetencia.HidePromptOnLeave = True
        Me.txCompetencia.Location = New System.Drawing.Point(80, 96)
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
        Me.Label0.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label0.Location = New System.Drawing.Point(8, 99)
        Me.Label0.Name = "Label0"
        Me.Label0.Size = New System.Drawing.Size(69, 13)
        Me.Label0.TabIndex = 12
        Me.Label0.Text = "Competência"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(5, 208)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Processamento da importação"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(5, 121)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(242, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Arquivo Fonte de Dados (AFD) - gerado pelo REP"
        '
        'cmdLimpa
        '
        Me.cmdLimpa.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLimpa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLimpa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLimpa.Location = New System.Drawing.Point(437, 350)
        Me.cmdLimpa.Name = "cmdLimpa"
        Me.cmdLimpa.Size = New System.Drawing.Size(145, 37)
        Me.cmdLimpa.TabIndex = 15
        Me.cmdLimpa.Text = "Exclui Marcações fora da Competência Informada"
        Me.cmdLimpa.UseVisualStyleBackColor = False
        '
        'f77ImportaAFD
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
        Me.ClientSize = New System.Drawing.Size(589, 392)
        Me.Controls.Add(Me.cmdLimpa)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.picTitulo)
        Me.Controls.Add(Me.cmdImp)
        Me.Controls.Add(Me.chkInterrompe)
        Me.Controls.Add(Me.chkLimpaTudo)
        Me.Controls.Add(Me.List2)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.cmdImporta)
        Me.Controls.Add(Me.txCompetencia)
        Me.Controls.Add(Me.Label0)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.HelpContextID = 200304000
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77ImportaAFD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Operação"
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picTitulo.ResumeLayout(False)
        Me.picTitulo.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents cmdImp As VBLibrary.VB6CommandButton
    Public WithEvents chkInterrompe As VBLibrary.VB6CheckBox
    Public WithEvents chkLimpaTudo As VBLibrary.VB6CheckBox
    Public WithEvents List2 As VBLibrary.VB6ListBox
    Public WithEvents List1 As VBLibrary.VB6ListBox
    Public WithEvents CMDialog1_old As VBLibrary.VB6CommonDialog
    Public WithEvents cmdImporta As VBLibrary.VB6CommandButton
    Public WithEvents picTitulo As VBLibrary.VB6PictureBox
    Public WithEvents Imprita As VBLibrary.VB6Label
    Public WithEvents lblSubtitulo As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents txCompetencia As VBLibrary.VB6MaskEdBox
    Public WithEvents Label0 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents cmdLimpa As VBLibrary.VB6CommandButton
End Class
