Option Strict Off
Option Explicit On

'=========================================================
'== Dispositivo de marcação de ponto / REP (linha de
'== CPA_DISPOSITIVO). Os tipos, modos e velocidades são a
'== posição do item nas listas da tela f77CadDispositivo.
'== Situacao 1 = desabilitado.
'=========================================================
Friend Class o77Dispositivo
    Public Codigo As Short
    Public Denominacao As String = ""
    Public TipoComunicacao As Short
    Public ModoComunicacao As Short
    Public Catraca As Short
    Public COMNroDispositivo As String = ""
    Public COMPorta As String = ""
    Public COMVelocidade As Short
    Public Situacao As Short
    Public CodLocal As Short
    Public EndIP As String = ""
    Public PortaTCP As String = ""
    Public NroFabREP As String = ""
    Public CodLotacao As String = ""
    Public CodFabricante As Short
End Class
