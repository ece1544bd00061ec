Option Strict Off
Option Explicit On

'=========================================================
'== Dia do cartão ponto (linha de CPA_IMAGEM_PONTO): data,
'== horário, as marcações em texto hh:mm e o controle de
'== cada uma. o77CartaoPonto lê e grava.
'=========================================================
Friend Class o77DiaPonto
    Public CodPessoa As Integer
    Public Competencia As Integer
    Public Indice As Short
    Public Processado As Short
    ' dd/mm/aaaa
    Public Data As String = ""
    Public CodHorario As String = ""
    Public T1Entrada As String = ""
    Public T1Saida As String = ""
    Public T2Entrada As String = ""
    Public T2Saida As String = ""
    Public TEEntrada As String = ""
    Public TESaida As String = ""
    Public T4Entrada As String = ""
    Public T4Saida As String = ""
    Public T5Entrada As String = ""
    Public T5Saida As String = ""
    Public T6Entrada As String = ""
    Public T6Saida As String = ""
    ' Um caractere por marcação (E1, S1 ... S6).
    Public Controle As String = ""
    Public Ciclo As Short
    Public Cracha As String = ""
    Public Feriado As Short
    Public Sindicato As String = ""
    Public Editada As Short
    Public CodLotacao As String = ""
    Public Faltas As Integer
End Class
