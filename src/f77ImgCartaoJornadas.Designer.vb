<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77ImgCartaoJornadas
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

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.List3 = New VBLibrary.VB6ListBox()
        Me.SuspendLayout()
        '
        'List3
        '
        Me.List3.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List3.ItemHeight = 14
        Me.List3.Location = New System.Drawing.Point(4, 4)
        Me.List3.Name = "List3"
        Me.List3.Size = New System.Drawing.Size(441, 242)
        Me.List3.TabIndex = 0
        '
        'f77ImgCartaoJornadas
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.cbxFixedDouble
        Me.ClientSize = New System.Drawing.Size(451, 253)
        Me.Controls.Add(Me.List3)
        Me.MaxButton = False
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77ImgCartaoJornadas"
        Me.ShowInTaskbar = False
        Me.Text = "Jornadas do Horário:"
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents List3 As VBLibrary.VB6ListBox

End Class
