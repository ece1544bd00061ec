Friend Partial Class f77CadEscDetalheNew
    Inherits VBLibrary.VB6Form

    Public WithEvents lblMes1 As VBLibrary.VB6Label
    Public WithEvents lblMes2 As VBLibrary.VB6Label
    Public WithEvents Frame2 As VBLibrary.VB6Frame
End Class
