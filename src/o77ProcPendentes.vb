Option Strict Off
Option Explicit On

'=========================================================
'== Dia pendente de processamento (linha de
'== CPA_PROC_PENDENTE), como o77AFDGerenciador lista.
'=========================================================
Friend Class o77ProcPendentes
    Public Competencia As Integer
    Public CodPessoa As Integer
    Public Indice As Short
    ' dd/mm/aaaa
    Public DiaPendente As String = ""
    Public Origem As Short
End Class
