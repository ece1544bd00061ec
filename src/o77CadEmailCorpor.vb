Option Strict Off
Option Explicit On

'=========================================================
'== Objeto de acesso a Tabela EML_EMAIL_CORPOR (endereços
'== de e-mail corporativos). Cada item é um endereço.
'=========================================================
Friend Class o77CadEmailCorpor

    Private mCnx As ADODB.Connection
    Private mEmails As Collection

    Public Sub New(ByVal pCnx As ADODB.Connection)
        mCnx = pCnx
    End Sub

    Public ReadOnly Property EmailsCorpor() As Collection
        Get
            Return mEmails
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal pIndice As Short) As String
        Get
            Return CStr(mEmails.Item(pIndice))
        End Get
    End Property

    ' EmailsCorpor fica Nothing quando o código não tem endereço.
    Public Sub Carrega(ByVal pCodigo As Integer)
        Dim oRs As ADODB.Recordset
        mEmails = New Collection
        oRs = fBDAbre(mCnx, "SELECT ecoEmail FROM EML_EMAIL_CORPOR WHERE ecoCodigo = ?", pCodigo)
        Do While Not oRs.EOF
            mEmails.Add("" & oRs.Fields("ecoEmail").Value)
            oRs.MoveNext()
        Loop
        oRs.Close()
        If mEmails.Count = 0 Then mEmails = Nothing
    End Sub

End Class
