Option Strict Off
Option Explicit On

'=========================================================
'== Objeto de acesso à tabela CPA_OCORRENCIA_EMAIL: as
'== ocorrências que geram aviso por e-mail em cada
'== sindicato, com os minutos a partir dos quais se avisa.
'=========================================================
Friend Class o77CadOcorrenciaEmail

    Private Const ctObj As String = "o77CadOcorrenciaEmail:"
    Private Const ctErr As String = "HUMANUS"

    Private mCnx As ADODB.Connection
    Private mTipoBanco As Short = -1
    Private mOcorrencias As Collection

    Public Property BDConexao() As ADODB.Connection
        Get
            Return mCnx
        End Get
        Set(ByVal Value As ADODB.Connection)
            mCnx = Value
        End Set
    End Property

    Public WriteOnly Property BDClasse() As Short
        Set(ByVal Value As Short)
            mTipoBanco = Value
        End Set
    End Property

    ' Nothing quando o sindicato não tem aviso.
    Public ReadOnly Property Ocorrencias() As Collection
        Get
            Return mOcorrencias
        End Get
    End Property

    Private Sub sChecaConexao(ByVal pMetodo As String)
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & pMetodo, Nothing, ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & pMetodo, Nothing, ctErr)
    End Sub

    Public Sub Carrega(ByVal pSindicato As String)
        Dim oRs As ADODB.Recordset
        Dim oOcor As o77OcorrenciaEmail

        sChecaConexao("Carrega")
        mOcorrencias = Nothing
        oRs = fBDAbre(mCnx, "SELECT Sindicato, CodigoOcor, SindicatoOcor, TpPessoaOcor, Quantidade FROM CPA_OCORRENCIA_EMAIL" &
                      " WHERE Sindicato = ? ORDER BY CodigoOcor, SindicatoOcor, TpPessoaOcor", "" & pSindicato)
        Do While Not oRs.EOF
            If mOcorrencias Is Nothing Then mOcorrencias = New Collection
            oOcor = New o77OcorrenciaEmail
            With oOcor
                .Sindicato = "" & oRs.Fields("Sindicato").Value
                .Codigo = CShort(0 & oRs.Fields("CodigoOcor").Value)
                ' A ocorrência geral (sindicato XXX, tipo XX) aparece em branco na tela.
                .SindicatoOcor = Replace("" & oRs.Fields("SindicatoOcor").Value, "XXX", "")
                .TpPessoa = Replace("" & oRs.Fields("TpPessoaOcor").Value, "XX", "")
                .Quantidade = CDbl(0 & oRs.Fields("Quantidade").Value)
            End With
            mOcorrencias.Add(oOcor)
            oRs.MoveNext()
        Loop
        oRs.Close()
    End Sub

    ' A tela marca e desmarca a ocorrência com o mesmo clique: o aviso que já existe é
    ' retirado, o que não existe é incluído.
    Public Sub Salva(ByVal pOcor As o77OcorrenciaEmail)
        Const ctChave As String = " WHERE Sindicato = ? AND CodigoOcor = ? AND SindicatoOcor = ? AND TpPessoaOcor = ?"
        sChecaConexao("Salva")
        With pOcor
            ' A ocorrência geral, em branco na tela, é gravada como em CPA_OCORRENCIA: XXX e XX.
            Dim sSindOcor As String = If(.SindicatoOcor = "", "XXX", .SindicatoOcor)
            Dim sTpPessoa As String = If(.TpPessoa = "", "XX", .TpPessoa)
            If fBDValor(mCnx, "SELECT COUNT(*) FROM CPA_OCORRENCIA_EMAIL" & ctChave, .Sindicato, .Codigo, sSindOcor, sTpPessoa) > 0 Then
                sBDExecuta(mCnx, "DELETE FROM CPA_OCORRENCIA_EMAIL" & ctChave, .Sindicato, .Codigo, sSindOcor, sTpPessoa)
            Else
                sBDExecuta(mCnx, "INSERT INTO CPA_OCORRENCIA_EMAIL (Sindicato, CodigoOcor, SindicatoOcor, TpPessoaOcor, Quantidade) VALUES (?, ?, ?, ?, ?)",
                           .Sindicato, .Codigo, sSindOcor, sTpPessoa, .Quantidade)
            End If
        End With
    End Sub

End Class
