Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = VBLibrary.VB6Methods
Partial Friend Class F77RelEspelhoPontoNew
	Inherits VBLibrary.VB6Form
	
    Public Function fConvCents2Min(ByVal pValor As Double) As Integer
        Dim VHora, VMin As Integer
        VHora = Int(pValor)
        VMin = VB6.Format6(100 * CDbl(VB6.Format6((pValor - VHora), "##0.00", 0, 0)), "##0", 0, 0)
        ' Hundredths of an hour become minutes: 8.50 gives 8*60 + 30 = 510.
        VHora = (VHora * 60) + CDbl(VB6.Format6((VMin / 100 * 60), "0", 0, 0))
        fConvCents2Min = VHora
    End Function

    Public Function fConvHoras2Min(ByVal pValor As Double) As Short
        Dim VHora, VMin As Short
        VHora = Int(pValor)
        VMin = VB6.Format6(100 * CDbl(VB6.Format6((pValor - VHora), "##0.00", 0, 0)), "##0", 0, 0)
        ' The two digits after the point are already minutes: 8.30 gives 8*60 + 30 = 510.
        VHora = (VHora * 60) + VMin
        fConvHoras2Min = VHora
    End Function


End Class
