Option Strict Off
Option Explicit On

'=========================================================
'== Ponto móvel (marcação fora do relógio) do colaborador:
'== a tela de pessoas só lhe entrega a conexão.
'=========================================================
Friend Class o77PontoMovel
    Public BDConexao As ADODB.Connection
    Public BDClasse As Short = -1
End Class
