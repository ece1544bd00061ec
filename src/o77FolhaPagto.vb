Option Strict Off
Option Explicit On

'=========================================================
'== Folha de pagamento (TIPOFOLHA com a folha de
'== apropriação de TIPOFOLHA_APROPR), lida por
'== o77CadMovimentoApurado.BuscaFolha.
'=========================================================
Friend Class o77FolhaPagto
    Public CodFolha As String = ""
    Public CodFolhaAprop As String = ""
    Public DenominFolha As String = ""
    Public DenominRotina As String = ""
    Public FolhaConsolidadora As Short
    Public TipoFolha As Short
    Public ImprLiqZero As Short
    Public CalculaDesligados As Short
End Class
