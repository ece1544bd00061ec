Option Strict Off
Option Explicit On

'=========================================================
'== Mensagem exibida por um dispositivo de ponto (linha de
'== CPA_DISPOSITIVO_MSG). TipoMensagem e Estilo são a
'== posição do item nas listas da tela f77CadDispMsg.
'=========================================================
Friend Class o77DispMsg
    Public CodDispositivo As Short
    Public CodGrupoMensagem As Short
    Public TipoMensagem As Short
    Public MsgLinha1 As String = ""
    Public MsgLinha2 As String = ""
    Public NroCaracteresUsados As Short
    Public Estilo As Short
    Public TempoExibicao As Short
End Class
