Option Strict Off
Option Explicit On

'=========================================================
'== Objeto de acesso a Tabela EML_SERVIDOR (servidores de
'== e-mail). CarregaHabilitado devolve o servidor
'== habilitado (esvHabilitado 0 ou nulo), ou Nothing.
'=========================================================
Friend Class o77CadServidor

    Private mCnx As ADODB.Connection

    Public Sub New(ByVal pCnx As ADODB.Connection)
        mCnx = pCnx
    End Sub

    Public Function CarregaHabilitado() As o77CadServidor
        CarregaHabilitado = Nothing
        If fBDValor(mCnx, "SELECT esvCodigo FROM EML_SERVIDOR WHERE esvHabilitado = 0 OR esvHabilitado IS NULL ORDER BY esvCodigo LIMIT 1") IsNot Nothing Then
            CarregaHabilitado = New o77CadServidor(mCnx)
        End If
    End Function

End Class
