Option Strict Off
Option Explicit On

'=========================================================
'== Envio de e-mail de aviso do Ponto: os avisos recebem a
'== conexão dele; a fila de envio é a de HMailLlib.
'=========================================================
Friend Class o77EmailNovo
    Public BDConexao As ADODB.Connection
    Public BDClasse As Short = -1
End Class
