<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F77RelFaltas
    Inherits VBLibrary.VB6Form


    Public optQbr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public optAbrangencia As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents CRMATR1 As CRSelMat80.CRMATR
	Public WithEvents Frame1 As VBLibrary.VB6Frame
	Public WithEvents optQbr_000 As VBLibrary.VB6OptionButton
	Public WithEvents optQbr_001 As VBLibrary.VB6OptionButton
	Public WithEvents optQbr_003 As VBLibrary.VB6OptionButton
	Public WithEvents optQbr_002 As VBLibrary.VB6OptionButton
	Public WithEvents Frame7 As VBLibrary.VB6Frame
	Public WithEvents optAbrangencia_001 As VBLibrary.VB6OptionButton
	Public WithEvents optAbrangencia_000 As VBLibrary.VB6OptionButton
	Public WithEvents Frame6 As VBLibrary.VB6Frame
    Public WithEvents mskCompet As VBLibrary.VB6MaskEdBox
    Public WithEvents CRDater1 As CRDater80.CRDater
    Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        Me.optQbr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {Me.optQbr_000, Me.optQbr_001, Me.optQbr_003, Me.optQbr_002})
        Me.optAbrangencia = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {Me.optAbrangencia_001, Me.optAbrangencia_000})
        Me.ObjectIsInitializing = False
    End Sub
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F77RelFaltas))
        Me.CRMATR1 = New CRSelMat80.CRMATR
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.optQbr_000 = New VBLibrary.VB6OptionButton
        Me.optQbr_001 = New VBLibrary.VB6OptionButton
        Me.optQbr_003 = New VBLibrary.VB6OptionButton
        Me.optQbr_002 = New VBLibrary.VB6OptionButton
        Me.Frame7 = New VBLibrary.VB6Frame
        Me.optAbrangencia_001 = New VBLibrary.VB6OptionButton
        Me.optAbrangencia_000 = New VBLibrary.VB6OptionButton
        Me.Frame6 = New VBLibrary.VB6Frame
        Me.mskCompet = New VBLibrary.VB6MaskEdBox
        Me.CRDater1 = New CRDater80.CRDater
        Me.Label11 = New VBLibrary.VB6Label
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.Label8 = New VBLibrary.VB6Label
        Me.Label3 = New VBLibrary.VB6Label
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame6.SuspendLayout()
        CType(Me.CRDater1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CRMATR1
        '
        Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(3, 160)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR1.Name = "CRMATR1"
        Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR1.Size = New System.Drawing.Size(574, 76)
        Me.CRMATR1.TabIndex = 15
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.optQbr_000)
        Me.Frame1.Controls.Add(Me.optQbr_001)
        Me.Frame1.Controls.Add(Me.optQbr_003)
        Me.Frame1.Controls.Add(Me.optQbr_002)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(360, 96)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(215, 53)
        Me.Frame1.TabIndex = 10
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Opção de Quebra"
        '
        'optQbr_000
        '
        Me.optQbr_000.BackColor = System.Drawing.SystemColors.Control
        Me.optQbr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optQbr_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optQbr_000.Location = New System.Drawing.Point(16, -20)
        Me.optQbr_000.Name = "optQbr_000"
        Me.optQbr_000.Size = New System.Drawing.Size(67, 13)
        Me.optQbr_000.TabIndex = 14
        Me.optQbr_000.TabStop = True
        Me.optQbr_000.Text = "Global"
        Me.optQbr_000.UseVisualStyleBackColor = False
        '
        'optQbr_001
        '
        Me.optQbr_001.BackColor = System.Drawing.SystemColors.Control
        Me.optQbr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optQbr_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optQbr_001.Location = New System.Drawing.Point(9, 24)
        Me.optQbr_001.Name = "optQbr_001"
        Me.optQbr_001.Size = New System.Drawing.Size(70, 17)
        Me.optQbr_001.TabIndex = 13
        Me.optQbr_001.TabStop = True
        Me.optQbr_001.Text = "Empresa"
        Me.optQbr_001.UseVisualStyleBackColor = False
        '
        'optQbr_003
        '
        Me.optQbr_003.BackColor = System.Drawing.SystemColors.Control
        Me.optQbr_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optQbr_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optQbr_003.Location = New System.Drawing.Point(140, 24)
        Me.optQbr_003.Name = "optQbr_003"
        Me.optQbr_003.Size = New System.Drawing.Size(71, 17)
        Me.optQbr_003.TabIndex = 12
        Me.optQbr_003.TabStop = True
        Me.optQbr_003.Text = "Lotação"
        Me.optQbr_003.UseVisualStyleBackColor = False
        '
        'optQbr_002
        '
        Me.optQbr_002.BackColor = System.Drawing.SystemColors.Control
        Me.optQbr_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optQbr_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optQbr_002.Location = New System.Drawing.Point(86, 24)
        Me.optQbr_002.Name = "optQbr_002"
        Me.optQbr_002.Size = New System.Drawing.Size(50, 17)
        Me.optQbr_002.TabIndex = 11
        Me.optQbr_002.TabStop = True
        Me.optQbr_002.Text = "Filial"
        Me.optQbr_002.UseVisualStyleBackColor = False
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.optAbrangencia_001)
        Me.Frame7.Controls.Add(Me.optAbrangencia_000)
        Me.Frame7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(184, 96)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(167, 53)
        Me.Frame7.TabIndex = 7
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Opção de Abrangência"
        '
        'optAbrangencia_001
        '
        Me.optAbrangencia_001.BackColor = System.Drawing.SystemColors.Control
        Me.optAbrangencia_001.Checked = True
        Me.optAbrangencia_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAbrangencia_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optAbrangencia_001.Location = New System.Drawing.Point(83, 24)
        Me.optAbrangencia_001.Name = "optAbrangencia_001"
        Me.optAbrangencia_001.Size = New System.Drawing.Size(72, 17)
        Me.optAbrangencia_001.TabIndex = 9
        Me.optAbrangencia_001.TabStop = True
        Me.optAbrangencia_001.Text = "Empresa"
        Me.optAbrangencia_001.UseVisualStyleBackColor = False
        '
        'optAbrangencia_000
        '
        Me.optAbrangencia_000.BackColor = System.Drawing.SystemColors.Control
        Me.optAbrangencia_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAbrangencia_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optAbrangencia_000.Location = New System.Drawing.Point(12, 24)
        Me.optAbrangencia_000.Name = "optAbrangencia_000"
        Me.optAbrangencia_000.Size = New System.Drawing.Size(65, 17)
        Me.optAbrangencia_000.TabIndex = 8
        Me.optAbrangencia_000.TabStop = True
        Me.optAbrangencia_000.Text = "Global"
        Me.optAbrangencia_000.UseVisualStyleBackColor = False
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.mskCompet)
        Me.Frame6.Controls.Add(Me.CRDater1)
        Me.Frame6.Controls.Add(Me.Label11)
        Me.Frame6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(8, 96)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Size = New System.Drawing.Size(161, 53)
        Me.Frame6.TabIndex = 5
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Data de Pesquisa"
        '
        'mskCompet
        '
        Me.mskCompet.AllowPromptAsInput = False
        Me.mskCompet.AutoTab = True
        Me.mskCompet.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.mskCompet.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskCompet.HidePromptOnLeave = True
        Me.mskCompet.Location = New System.Drawing.Point(48, 20)
        Me.mskCompet.Name = "mskCompet"
        Me.mskCompet.ResetOnPrompt = False
        Me.mskCompet.ResetOnSpace = False
        Me.mskCompet.Size = New System.Drawing.Size(75, 20)
        Me.mskCompet.TabIndex = 0
        Me.mskCompet.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'CRDater1
        '
        Me.CRDater1.BackColor = System.Drawing.SystemColors.Control
        Me.CRDater1.BackgroundImage = CType(resources.GetObject("CRDater1.BackgroundImage"), System.Drawing.Image)
        Me.CRDater1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRDater1.Location = New System.Drawing.Point(128, 22)
        Me.CRDater1.Name = "CRDater1"
        Me.CRDater1.Size = New System.Drawing.Size(19, 19)
        Me.CRDater1.TabIndex = 16
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(12, 23)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(30, 13)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Data"
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.Picture1.Controls.Add(Me.Label8)
        Me.Picture1.Controls.Add(Me.Label3)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(585, 49)
        Me.Picture1.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(12, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Ausências"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(36, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(116, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Relatório de Ausências"
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(585, 39)
        Me.CRTBAR1.TabIndex = 4
        '
        'F77RelFaltas
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(585, 246)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.CRMATR1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame7)
        Me.Controls.Add(Me.Frame6)
        Me.HelpContextID = 60400000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, -3)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "F77RelFaltas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Relatórios"
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame7.ResumeLayout(False)
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        CType(Me.CRDater1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
