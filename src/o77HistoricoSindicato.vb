Option Strict Off
Option Explicit On

'=========================================================
'== Entrada do histórico de sindicatos de uma pessoa
'== (linha de RGL_HISTORICO_SINDICATO): a partir de
'== DataAlteracao (dd/mm/aaaa) vale o sindicato CodSindicato.
'=========================================================
Friend Class o77HistoricoSindicato
    Public CodPessoa As Integer
    Public DataAlteracao As String = ""
    Public CodSindicato As String = ""
    Public Observacao As String = ""
End Class
