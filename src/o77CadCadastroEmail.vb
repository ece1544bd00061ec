Option Strict Off
Option Explicit On

'=========================================================
'== Objeto de acesso a Tabela EML_CADASTRO_EMAIL (tipos de
'== e-mail de aviso; o tipo é o código do aviso, como 13).
'=========================================================
Friend Class o77CadCadastroEmail

    Private mCnx As ADODB.Connection

    Public Sub New(ByVal pCnx As ADODB.Connection)
        mCnx = pCnx
    End Sub

    ' O tipo de e-mail, se está habilitado (cemHabilitado 0 ou nulo); senão Nothing.
    Public Function CarregaHabilitado(ByVal pTipoEmail As Integer) As o77CadastroEmail
        Dim oRs As ADODB.Recordset
        CarregaHabilitado = Nothing
        oRs = fBDAbre(mCnx, "SELECT cemCodEmailCorp FROM EML_CADASTRO_EMAIL WHERE cemTipoEmail = ? AND (cemHabilitado = 0 OR cemHabilitado IS NULL)", pTipoEmail)
        If Not oRs.EOF Then
            CarregaHabilitado = New o77CadastroEmail
            CarregaHabilitado.CodEmailCorp = CInt(0 & oRs.Fields("cemCodEmailCorp").Value)
        End If
        oRs.Close()
    End Function

End Class
