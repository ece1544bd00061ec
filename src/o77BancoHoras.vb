Option Strict Off
Option Explicit On

'=========================================================
'== Banco de horas de uma pessoa na folha: as rubricas do
'== banco (saldo, realizado e pago, positivos e negativos,
'== dos parâmetros do ponto) que a ficha financeira
'== (FICHAFINANC_HEADER/DETALHE) da folha CodFolha tem na
'== competência (AAAAMM). Sem rubrica de banco nos
'== parâmetros, todas as rubricas da folha.
'=========================================================
Friend Class o77BancoHoras

    ''' <summary>
    ''' ctObj is joined to the method name for the error source, and ctErr is passed as the
    ''' help-file argument of Err.Raise.
    ''' </summary>
    Private Const ctObj As String = "o77BancoHoras:"
    Private Const ctErr As String = "HUMANUS"

    ''' <summary>
    ''' Must be set through BDConexao and BDClasse before BuscaRubricas, which raises 1002 or 1020
    ''' otherwise.
    ''' </summary>
    Private mCnx As ADODB.Connection
    Private mTipoBanco As Short = -1

    Public CodEmpresa As String = ""
    Public Competencia As Integer
    Public CodFolha As String = ""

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

    ''' <summary>
    ''' Returns a new Collection of o77RubricaPonto, one per rubric code, for pCodPessoa. An empty
    ''' result gives an empty collection, not Nothing.
    ''' </summary>
    Public Function BuscaRubricas(ByVal pCodPessoa As Integer) As Collection
        Dim oRs As ADODB.Recordset
        Dim oRub As o77RubricaPonto
        Dim lValores As New List(Of Object)
        Dim sRubricas As String = ""
        Dim vRub As Object

        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "BuscaRubricas", Nothing, ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "BuscaRubricas", Nothing, ctErr)

        ' These four fill the fixed placeholders in query order: company, person, CodFolha
        ' (matched against fihTipoFolhaSecund) and competence. Rubric codes are appended after
        ' them so they line up with the IN list that comes last.
        lValores.AddRange(New Object() {CodEmpresa, pCodPessoa, CodFolha, Competencia})
        With L_LIB.oRegParam
            ' Each of the six parameter fields whose value is above 0 adds one placeholder and one
            ' value. For example, if only the positive balance and positive paid fields are set,
            ' sRubricas becomes "?, ?" and lValores gets those two codes after the first four
            ' values.
            For Each vRub In New Object() {.BcoHorasSaldoNeg, .BcoHorasSaldoPos, .BcoHorasAtualNeg, .BcoHorasAtualPos, .BcoHorasPagoNeg, .BcoHorasPagoPos}
                ' Prefixing "" turns a Nothing field into "", so Val gives 0 and the field is
                ' skipped.
                If Val("" & vRub) > 0 Then
                    sRubricas &= If(sRubricas = "", "?", ", ?")
                    lValores.Add(CInt(Val(vRub)))
                End If
            Next
        End With

        BuscaRubricas = New Collection
        ' Header and detail rows are paired on their six key columns. The LEFT JOIN keeps a rubric
        ' code that has no RUBRICA row, with a null name. Values are summed per code over every
        ' matching ficha of the competence.
        oRs = fBDAbre(mCnx, "SELECT finCodigoRubrica, MAX(rubDenominacao) AS rubDenominacao, SUM(finValorReferencia) AS Referencia, SUM(finValor) AS Valor" &
                      " FROM FICHAFINANC_HEADER, FICHAFINANC_DETALHE LEFT JOIN RUBRICA ON rubCodigoRubrica = finCodigoRubrica" &
                      " WHERE fihCodPessoa = finCodPessoa AND fihTipoFolha = finTipoFolha AND fihTipoFolhaSecund = finTipoFolhaSecund" &
                      " AND fihDataCompet = finDataCompet AND fihDtInicVigencia = finDtInicVigencia AND fihCaracFolha = finCaracFolha" &
                      " AND fihCodEmpresa = ? AND fihCodPessoa = ? AND fihTipoFolhaSecund = ? AND fihDataCompet = ?" &
                      If(sRubricas = "", "", " AND finCodigoRubrica IN (" & sRubricas & ")") &
                      " GROUP BY finCodigoRubrica ORDER BY finCodigoRubrica", lValores.ToArray())
        Do While Not oRs.EOF
            oRub = New o77RubricaPonto
            With oRub
                .CodRubrica = CInt(oRs.Fields("finCodigoRubrica").Value)
                ' A null name becomes "".
                .Descricao = "" & oRs.Fields("rubDenominacao").Value
                ' A null sum becomes 0.
                .Referencia = If(IsDBNull(oRs.Fields("Referencia").Value), 0, CDbl(oRs.Fields("Referencia").Value))
                .Valor = If(IsDBNull(oRs.Fields("Valor").Value), 0, CDbl(oRs.Fields("Valor").Value))
            End With
            BuscaRubricas.Add(oRub)
            oRs.MoveNext()
        Loop
        oRs.Close()
    End Function

End Class
