Option Strict Off
Option Explicit On

'=========================================================
'== Local de acesso e marcação de ponto (linha de
'== CPA_LOCAL). TipoAcesso: 0 entrada, 1 saída, 2 ambos.
'=========================================================
Friend Class o77LocalAcesso
    Public CodEmpresa As String = ""
    Public Codigo As Short
    Public Denominacao As String = ""
    Public TipoUso As Short
    Public TipoAcesso As Short
End Class
