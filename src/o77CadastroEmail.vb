Option Strict Off
Option Explicit On

'=========================================================
'== Tipo de e-mail de aviso (linha de EML_CADASTRO_EMAIL):
'== CodEmailCorp é o e-mail corporativo que o envia.
'=========================================================
Friend Class o77CadastroEmail
    Public CodEmailCorp As Integer
End Class
