Option Strict Off
Option Explicit On

'=========================================================
'== Objeto de acesso à tabela CPA_OCORRENCIA_BH: a
'== valorização das ocorrências no banco de horas de cada
'== sindicato e as rubricas de pagamento, desconto e
'== compensação do sindicato (as mesmas em todas as suas
'== linhas).
'=========================================================
Friend Class o77CadValorizacaoHoras

    ''' <summary>
    ''' Prefixed to the method name to form the Source of the errors raised by sChecaConexao, such
    ''' as "o77CadValorizacaoHoras:Carrega".
    ''' </summary>
    Private Const ctObj As String = "o77CadValorizacaoHoras:"
    Private Const ctErr As String = "HUMANUS"

    Private mCnx As ADODB.Connection
    ''' <summary>
    ''' The value -1 means BDClasse was never set, and sChecaConexao refuses to query until a caller
    ''' assigns it.
    ''' </summary>
    Private mTipoBanco As Short = -1
    ''' <summary>
    ''' Carrega and CarregaRubricas share this field, and each call discards the previous result, so
    ''' read Ocorrencias before calling the other.
    ''' </summary>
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

    ' Nothing quando nada foi achado.
    Public ReadOnly Property Ocorrencias() As Collection
        Get
            Return mOcorrencias
        End Get
    End Property

    ''' <summary>
    ''' Raises 1002 when no connection was given and 1020 while BDClasse is still -1; Carrega,
    ''' CarregaRubricas and Salva call it before touching the database.
    ''' </summary>
    Private Sub sChecaConexao(ByVal pMetodo As String)
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & pMetodo, Nothing, ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & pMetodo, Nothing, ctErr)
    End Sub

    ' As ocorrências valorizadas do sindicato.
    Public Sub Carrega(ByVal pSindicato As String)
        Dim oRs As ADODB.Recordset
        Dim oVal As o77ValorizacaoHoras

        sChecaConexao("Carrega")
        ' Reset before querying, so a sindicato with no rows leaves Ocorrencias as Nothing rather
        ' than as an empty collection or the previous list.
        mOcorrencias = Nothing
        oRs = fBDAbre(mCnx, "SELECT * FROM CPA_OCORRENCIA_BH WHERE Sindicato = ? ORDER BY CodigoOcor, SindicatoOcor, TpPessoaOcor", "" & pSindicato)
        Do While Not oRs.EOF
            ' The collection is created only on the first row, which keeps the rule that an empty
            ' result stays Nothing.
            If mOcorrencias Is Nothing Then mOcorrencias = New Collection
            oVal = New o77ValorizacaoHoras
            With oVal
                .Sindicato = "" & oRs.Fields("Sindicato").Value
                ' Prefixing 0 turns a NULL column into "0", so the conversion yields 0, while a
                ' stored 12 becomes "012" and still converts to 12.
                .Codigo = CShort(0 & oRs.Fields("CodigoOcor").Value)
                .SindicatoOcor = "" & oRs.Fields("SindicatoOcor").Value
                .TpPessoa = "" & oRs.Fields("TpPessoaOcor").Value
                .Quantidade = CDbl(0 & oRs.Fields("Quantidade").Value)
                .Natureza = CShort(0 & oRs.Fields("Natureza").Value)
                .Pagamento = "" & oRs.Fields("Pagamento").Value
                .Desconto = "" & oRs.Fields("Desconto").Value
                .Compensacao = "" & oRs.Fields("Compensacao").Value
            End With
            ' Added without a key, so items are read by position in the ORDER BY order: occurrence
            ' code, then its sindicato, then person type.
            mOcorrencias.Add(oVal)
            oRs.MoveNext()
        Loop
        oRs.Close()
    End Sub

    ' Uma entrada por sindicato com as suas rubricas de pagamento, desconto e compensação.
    Public Sub CarregaRubricas()
        Dim oRs As ADODB.Recordset
        Dim oVal As o77ValorizacaoHoras

        sChecaConexao("CarregaRubricas")
        mOcorrencias = Nothing
        ' DISTINCT over the four columns gives one row per sindicato only while its lines agree on
        ' the three rubrics, and lines that differ each yield their own row.
        oRs = fBDAbre(mCnx, "SELECT DISTINCT Sindicato, Pagamento, Desconto, Compensacao FROM CPA_OCORRENCIA_BH ORDER BY Sindicato")
        Do While Not oRs.EOF
            If mOcorrencias Is Nothing Then mOcorrencias = New Collection
            oVal = New o77ValorizacaoHoras
            With oVal
                .Sindicato = "" & oRs.Fields("Sindicato").Value
                .Pagamento = "" & oRs.Fields("Pagamento").Value
                .Desconto = "" & oRs.Fields("Desconto").Value
                .Compensacao = "" & oRs.Fields("Compensacao").Value
            End With
            mOcorrencias.Add(oVal)
            oRs.MoveNext()
        Loop
        oRs.Close()
    End Sub

    ' A tela marca e desmarca a ocorrência com o mesmo clique: a linha que já existe é
    ' retirada, a que não existe é incluída.
    Public Sub Salva(ByVal pVal As o77ValorizacaoHoras)
        ' The four key columns identify one valued occurrence, and the same clause drives both the
        ' existence check and the delete.
        Const ctChave As String = " WHERE Sindicato = ? AND CodigoOcor = ? AND SindicatoOcor = ? AND TpPessoaOcor = ?"
        sChecaConexao("Salva")
        With pVal
            ' COUNT(*) always returns one row, so fBDValor yields a number here and never Nothing.
            If fBDValor(mCnx, "SELECT COUNT(*) FROM CPA_OCORRENCIA_BH" & ctChave, .Sindicato, .Codigo, .SindicatoOcor, .TpPessoa) > 0 Then
                ' The delete ignores Quantidade, Natureza and the rubrics of pVal, because only
                ' the key matters.
                sBDExecuta(mCnx, "DELETE FROM CPA_OCORRENCIA_BH" & ctChave, .Sindicato, .Codigo, .SindicatoOcor, .TpPessoa)
            Else
                sBDExecuta(mCnx, "INSERT INTO CPA_OCORRENCIA_BH (Sindicato, CodigoOcor, SindicatoOcor, TpPessoaOcor, Quantidade, Natureza, Pagamento, Desconto, Compensacao)" &
                           " VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)", .Sindicato, .Codigo, .SindicatoOcor, .TpPessoa, .Quantidade, .Natureza, .Pagamento, .Desconto, .Compensacao)
            End If
        End With
    End Sub

End Class
