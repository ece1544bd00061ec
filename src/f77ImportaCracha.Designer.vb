<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77ImportaCracha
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
        Me.chkEscala = New VBLibrary.VB6CheckBox
        Me.CMDialog1_old = New VBLibrary.VB6CommonDialog
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.cmdArqOrigem = New VBLibrary.VB6CommandButton
        Me.lblArquivo = New VBLibrary.VB6Label
        Me.cmdImporta = New VBLibrary.VB6CommandButton
        Me.picTitulo = New VBLibrary.VB6PictureBox
        Me.Imprita = New VBLibrary.VB6Label
        Me.lblSubtitulo = New VBLibrary.VB6Label
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.Frame1.SuspendLayout()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picTitulo.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkEscala
        '
        Me.chkEscala.BackColor = System.Drawing.SystemColors.Control
        Me.chkEscala.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEscala.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEscala.Location = New System.Drawing.Point(16, 168)
        Me.chkEscala.Name = "chkEscala"
        Me.chkEscala.Size = New System.Drawing.Size(329, 17)
        Me.chkEscala.TabIndex = 8
        Me.chkEscala.Text = "Atualiza programações futuras de escala."
        Me.chkEscala.UseVisualStyleBackColor = False
        '
        'CMDialog1_old
        '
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
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cmdArqOrigem)
        Me.Frame1.Controls.Add(Me.lblArquivo)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(16, 96)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(545, 65)
        Me.Frame1.TabIndex = 5
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Caminho e Nome"
        '
        'cmdArqOrigem
        '
        Me.cmdArqOrigem.BackColor = System.Drawing.SystemColors.Control
        Me.cmdArqOrigem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdArqOrigem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdArqOrigem.Location = New System.Drawing.Point(504, 22)
        Me.cmdArqOrigem.Name = "cmdArqOrigem"
        Me.cmdArqOrigem.Size = New System.Drawing.Size(24, 24)
        Me.cmdArqOrigem.TabIndex = 6
        Me.cmdArqOrigem.Text = "..."
        Me.cmdArqOrigem.UseVisualStyleBackColor = False
        '
        'lblArquivo
        '
        Me.lblArquivo.BackColor = System.Drawing.SystemColors.Control
        Me.lblArquivo.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblArquivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArquivo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblArquivo.Location = New System.Drawing.Point(16, 24)
        Me.lblArquivo.Name = "lblArquivo"
        Me.lblArquivo.Size = New System.Drawing.Size(481, 21)
        Me.lblArquivo.TabIndex = 7
        '
        'cmdImporta
        '
        Me.cmdImporta.BackColor = System.Drawing.SystemColors.Control
        Me.cmdImporta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImporta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdImporta.Location = New System.Drawing.Point(472, 168)
        Me.cmdImporta.Name = "cmdImporta"
        Me.cmdImporta.Size = New System.Drawing.Size(89, 21)
        Me.cmdImporta.TabIndex = 4
        Me.cmdImporta.Text = "&Importa"
        Me.cmdImporta.UseVisualStyleBackColor = False
        '
        'picTitulo
        '
        Me.picTitulo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.picTitulo.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.picTitulo.Controls.Add(Me.Imprita)
        Me.picTitulo.Controls.Add(Me.lblSubtitulo)
        Me.picTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.picTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picTitulo.Location = New System.Drawing.Point(0, 0)
        Me.picTitulo.Name = "picTitulo"
        Me.picTitulo.Size = New System.Drawing.Size(576, 49)
        Me.picTitulo.TabIndex = 0
        '
        'Imprita
        '
        Me.Imprita.AutoSize = True
        Me.Imprita.BackColor = System.Drawing.SystemColors.Control
        Me.Imprita.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Imprita.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Imprita.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Imprita.Location = New System.Drawing.Point(12, 8)
        Me.Imprita.Name = "Imprita"
        Me.Imprita.Size = New System.Drawing.Size(70, 13)
        Me.Imprita.TabIndex = 1
        Me.Imprita.Text = "Importação"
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
        Me.lblSubtitulo.Size = New System.Drawing.Size(261, 13)
        Me.lblSubtitulo.TabIndex = 2
        Me.lblSubtitulo.Text = "Importação/Vinculação dos crachas de arquivo texto."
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
        Me.CRTBAR1.Size = New System.Drawing.Size(576, 39)
        Me.CRTBAR1.TabIndex = 3
        '
        'f77ImportaCracha
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(576, 200)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.picTitulo)
        Me.Controls.Add(Me.chkEscala)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdImporta)
        Me.HelpContextID = 200403000
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77ImportaCracha"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Utilitários"
        Me.Frame1.ResumeLayout(False)
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picTitulo.ResumeLayout(False)
        Me.picTitulo.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents chkEscala As VBLibrary.VB6CheckBox
    Public WithEvents CMDialog1_old As VBLibrary.VB6CommonDialog
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents cmdArqOrigem As VBLibrary.VB6CommandButton
    Public WithEvents lblArquivo As VBLibrary.VB6Label
    Public WithEvents cmdImporta As VBLibrary.VB6CommandButton
    Public WithEvents picTitulo As VBLibrary.VB6PictureBox
    Public WithEvents lblSubtitulo As VBLibrary.VB6Label
    Public WithEvents Imprita As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
End Class
