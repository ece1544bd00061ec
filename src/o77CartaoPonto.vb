Option Explicit On
Imports ADODB
Imports CRSql80.CRSql
Imports CRLgnMgr80.CRLgnMgr
Imports CRLibFAD80.CRLib77FAD
Imports CRCfgMgr80.CRCfgMgr
Imports CRSql80.CRSql.eSGBDP
Imports CRLib80.CRLib77
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6ArrayMethods

''' <summary>
''' Reads and writes one person's time-card data for a period ("competência"): the daily punch image
''' in CPA_IMAGEM_PONTO, its web copy in WEB_CPA_IMAGEM_PONTO, and the occurrences in
''' CPA_OCORRENCIA_PONTO. Before any data method, the caller must assign BDConexao and BDClasse,
''' because nearly every method checks both first. Most statements are built as text with markers
''' and passed to oSQL.CR_Traduz. The translated text in CR_SQLGerado is then run on mCnx.
''' </summary>
Friend Class o77CartaoPonto
    Implements IDisposable

    ''' <summary>
    ''' Prefix for the Source argument of every Err.Raise here. Each call appends the method name,
    ''' giving for example "o77CartaoPonto:Grava".
    ''' </summary>
    Private Const ctObj As String = "o77CartaoPonto:"
    ''' <summary>
    ''' Holds the same text that each Err.Raise in this class passes as a literal fourth argument,
    ''' which is the HelpFile slot of Err.Raise.
    ''' </summary>
    Private Const ctErr As String = "HUMANUS"

    ' Order of BuscaColabs' list: by name (0) or by registration.
    Public Enum eOrdemCPA
        ipPorNome = 0
    End Enum

    Private mCodErro As Integer
    Private mDescErro As String = ""

    Private mTipoErro As Short

    Private mCodEmpresa As String = ""
    Private mCnx As Connection = Nothing
    Private mOrdemSet As Short
    ''' <summary>
    ''' -1 means BDClasse has not been assigned yet. Every method that checks it raises error 1020
    ''' while it keeps this value. In the same way, a missing connection raises 1002, and a
    ''' CR_Traduz failure raises 1019.
    ''' </summary>
    Private mTipoBanco As Short = -1

    ''' <summary>
    ''' Occurrence filters read by BuscaColabs, filled one slot at a time by sVetor. Each slot holds
    ''' text already wrapped in "$[...]". Slot 0 is never read, because BuscaColabs loops from 1.
    ''' </summary>
    Private vOcor() As TD_PtoOcor
    ''' <summary>
    ''' Comma-separated person codes set by sCodPessoas. BuscaColabs uses them only when pTipo is
    ''' not 0. They stay in effect for later calls until replaced.
    ''' </summary>
    Private mCodPess As String = ""
    ''' <summary>
    ''' Class-level buffer where Grava collects translated statements, each ending in ";", for some
    ''' database classes. GravaDireto runs the batch and empties it. Local variables named sComando
    ''' in the methods shadow this field, so Grava reaches it through Me.sComando.
    ''' </summary>
    Dim sComando As New System.Text.StringBuilder()
    Private sComando2 As String = ""
    ''' <summary>
    ''' Builds one dynamic query over occurrences joined to person, job and external-registration
    ''' tables for the current company. With pTipo = 0 it returns one o77DiaOcorrencia per distinct
    ''' person, with only CodPessoa filled. Otherwise it returns one object per occurrence row, with
    ''' every occurrence column copied. The filters come from the parameters, from the vOcor slots
    ''' set through sVetor, from the user restriction level, and from the mCodPess list set through
    ''' sCodPessoas. Those setters must be called before this method.
    ''' </summary>
    Public Function BuscaColabs(ByVal pCompet As Integer, ByVal pIni As Short, ByVal pFim As Short, ByVal pFilial As String, _
                        ByVal pLot As String, ByVal pCargo As String, ByVal pTipo As Short, Optional ByVal pMenorQ As Short = 0, _
                        Optional ByVal pOrdem As Short = 0) As Collection

        Dim rs As New Recordset
        Dim cMatrics As Collection
        Dim oDO As o77DiaOcorrencia
        Dim sComando As String = ""
        Dim i As Short
        Dim iCont As Short
        Dim j As Short
        Dim arr() As String
        Dim vMat1 As String = ""
        Dim vMat2 As String = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "BuscaColabs", , "HUMANUS")
        End If

        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "BuscaColabs", , "HUMANUS")
        End If

        Err.Clear()

        If pTipo = 0 Then
            sComando = "SELECT distinct op.CodPessoa, mteNomeExtenso, mteNroMatrExterno "
        Else
            sComando = "SELECT CodPessoa, CodOcorrencia, Competencia, Indice, Justificativa, ValorAbonado, ValorOcorrencia, Sindicato, TpPessoa"
        End If

        sComando += " FROM CPA_OCORRENCIA_PONTO op, PESSOA_FIS_FUNC pff, PESSOA_PESS pp, PESSOA_FUNC pf, MATRICULA_EXTERNA mt"

        ' The index range is inclusive at both ends. For example, pIni 1 and pFim 31 keeps indices
        ' 1 through 31.
        sComando += " Where OP.Competencia = %" & pCompet
        sComando += " AND (OP.Indice >= %" & pIni
        sComando += " AND OP.Indice <= %" & pFim & ")"
        sComando += " AND op.CodPessoa = pff.pffCodPessoa"
        sComando += " AND op.CodPessoa = pp.pesCodPessoa"
        sComando += " AND op.CodPessoa = pf.pfuCodPessoa"
        sComando += " AND op.CodPessoa = mt.mteCodPessoa"
        ' The company filter uses HSIS.CodEmpresa, not the value stored through the CodEmpresa
        ' property.
        sComando += " AND mt.mteCodEmpresa = $[" & HSIS.CodEmpresa & "]"

        '-- ALTERAcäO 26/01/2009
        If pMenorQ > 0 Then
            ' pMenorQ 0 (the default) turns this cap off. With pMenorQ 10, only occurrences whose
            ' ValorOcorrencia is at most 10 remain.
            sComando += " AND op.ValorOcorrencia <= %" & pMenorQ
        End If

        ' Each filter slot from 1 to the upper bound adds one parenthesised alternative. The
        ' alternatives are joined with OR inside a single AND ( ... ) group, which the closing
        ' parenthesis after the loop ends.
        i = UBound6(vOcor, 1)

        For j = 1 To i
            If j = 1 Then
                sComando += " AND ("
            Else
                sComando += " OR "
            End If

            sComando += " (op.CodOcorrencia = " & vOcor(j).Ocor
            ' sVetor wraps its text in "$[...]", so passing "XXX" as the union or "XX" as the
            ' person type makes the slot match any value. The code compares against the wrapped
            ' forms here and then leaves that condition out.
            If vOcor(j).Sind <> "$[XXX]" Then sComando += " AND op.Sindicato = " & vOcor(j).Sind
            If vOcor(j).TpPes <> "$[XX]" Then sComando += " AND op.TpPessoa = " & vOcor(j).TpPes
            sComando += ")"
        Next
        sComando += ")"
        ' pCargo, pFilial and pLot are passed straight into "in list (...)". They must already be
        ' comma-separated values that CR_Traduz accepts. An empty string skips the filter.
        If pCargo <> "" Then
            sComando += " AND pff.pffCodCargo in list (" & pCargo & ")"
        End If

        If pFilial <> "" Then
            sComando += " AND mt.mteNroFilial in list (" & pFilial & ")"
        End If

        ' For restricted users, when the restriction type is by branch and lotação, pLot is read
        ' as consecutive pairs "branch,lotação" instead of a plain list. Each pair becomes one
        ' alternative.
        If HSIS.UsrNivel > 0 And oModObj.CR_TipoRestricao = crEnumTipoRestricao.FilialLotacao Then
            arr = Split6(pLot, ",", -1, CompareMethod.Binary)
            j = UBound6(arr, 1)
            i = 0

            Do While i <= j
                If i = 0 Then
                    sComando += " AND ("
                Else
                    sComando += " OR "
                End If

                sComando += " mt.mteNroFilial = " & arr(i)
                ' Example: pLot "1,10,2,20" gives "AND ( mteNroFilial = 1 AND pfuCodLotacao = 10
                ' OR mteNroFilial = 2 AND pfuCodLotacao = 20)". AND binds tighter than OR, so each
                ' pair is matched as a unit. The index moves by two per pass.
                sComando += " AND pf.pfuCodLotacao = " & (arr(i + 1))
                i += 1
                i += 1
            Loop
            sComando += ") "

        Else
            If pLot <> "" Then
                sComando += " AND pf.pfuCodLotacao in list (" & pLot & ")"
            End If
        End If

        If pTipo <> 0 Then
            If mCodPess <> "" Then
                arr = Split6(mCodPess, ",", -1, CompareMethod.Binary)
                ' When the person list has more than 991 entries, it is split into two halves
                ' joined by OR inside one parenthesised group. Shorter lists go into a single "in
                ' list".
                If UBound6(arr, 1) > 990 Then

                    ' Example: 1001 codes give an upper bound of 1000. i becomes 500, so vMat1
                    ' takes codes 0 to 500 (501 codes) and vMat2 takes codes 501 to 1000 (500
                    ' codes). Left(..., Len - 1) removes the trailing comma from each half.
                    i = UBound6(arr, 1) / 2
                    If UBound6(arr, 1) > i Then
                        vMat1 = ""
                        For iCont = 0 To i
                            vMat1 += arr(iCont) & ","
                        Next
                        vMat1 = Left(vMat1, Len6(vMat1) - 1)

                        vMat2 = ""
                        i = i + 1
                        For iCont = i To UBound6(arr, 1)
                            vMat2 += arr(iCont) & ","
                        Next
                        vMat2 = Left(vMat2, Len6(vMat2) - 1)
                    End If

                    If vMat1 <> "" Then
                        sComando += " AND (op.CodPessoa in list (" & vMat1 & ")"
                    End If

                    If vMat2 <> "" Then
                        sComando += " or op.CodPessoa in list (" & vMat2 & "))"
                    End If
                Else
                    'CONSULTA FILTRADA PELO USUARIO
                    sComando += " AND op.CodPessoa in list (" & mCodPess & ")"
                End If
            End If

            ' Detail rows come back grouped per person by name, with each person's days in index
            ' order.
            sComando += " Order By mteNomeExtenso, CodPessoa, indice"
        Else
            ' pOrdem 0 (eOrdemCPA.ipPorNome) sorts by name. Any other value sorts by external
            ' registration number.
            If pOrdem = eOrdemCPA.ipPorNome Then
                sComando += " order by mteNomeExtenso"
            Else
                sComando += " order by mteNroMatrExterno"
            End If
        End If

        ' CR_Traduz turns the marked-up text into SQL for the current database. On failure, the
        ' error message and the generated text go into the raised error 1019 so the failing
        ' statement can be seen.
        With oSQL
            If .CR_Traduz(sComando, False) Then
                rs = mCnx.Execute(.CR_SQLGerado)
            Else
                Call Err.Raise(1019, ctObj & "BuscaColabs", .CR_MsgErro & vbNewLine & .CR_SQLGerado, "HUMANUS")
            End If
        End With ' oSQL

        ' The Collection is created only when there is at least one row. With no rows the function
        ' returns Nothing, not an empty collection, so callers must test for Nothing.
        If rs.EOF = False Then
            cMatrics = New Collection
            Do While rs.EOF = False
                oDO = New o77DiaOcorrencia

                With oDO
                    .CodPessoa = rs.Fields("CodPessoa").Value

                    ' In the distinct-person mode the query selects none of the occurrence
                    ' columns, so only CodPessoa can be filled.
                    If pTipo <> 0 Then

                        .CodOcorrencia = rs.Fields("CodOcorrencia").Value
                        .Competencia = rs.Fields("Competencia").Value
                        .Indice = rs.Fields("Indice").Value
                        .Justificativa = "" & rs.Fields("Justificativa").Value
                        .ValorAbonado = rs.Fields("ValorAbonado").Value
                        .ValorOcorrencia = rs.Fields("ValorOcorrencia").Value
                        .Sindicato = rs.Fields("Sindicato").Value
                        .TpPessoa = rs.Fields("TpPessoa").Value
                    End If
                End With ' oDO
                cMatrics.Add(oDO)
                rs.MoveNext()
                DoEvents6()
            Loop
        End If

        rs.Close()

        rs = Nothing

        BuscaColabs = cMatrics
    End Function

    ''' <summary>
    ''' Grows vOcor to upper bound pv, keeping earlier slots, and stores the three filter values
    ''' wrapped in "$[...]" for BuscaColabs. Calling with a smaller pv than before drops the higher
    ''' slots. Slots are expected to be filled from 1 upward, because BuscaColabs reads 1 through
    ''' the upper bound.
    ''' </summary>
    Public Sub sVetor(ByVal pv As Short, ByVal pOcor As String, ByVal pSind As String, ByVal pTpPes As String)
        ReDim Preserve vOcor(pv)
        vOcor(pv).Ocor = "$[" & pOcor & "]"
        vOcor(pv).Sind = "$[" & pSind & "]"
        vOcor(pv).TpPes = "$[" & pTpPes & "]"
    End Sub

    ''' <summary>
    ''' Lists a person's occurrences for the period whose code is below 50 or above 599. Each
    ''' occurrence must also match a CPA_OCORRENCIA_TMP row for this workstation with CausaExcecao =
    ''' 1 and the given union and person type. Results come ordered by index, then by code, and an
    ''' empty result gives an empty collection. CodPessoa and Competencia are copied from the
    ''' parameters, and the remaining fields come from the row.
    ''' </summary>
    Public Function BuscaOcorrenciasExcecao(ByVal pCompet As Integer, ByVal pCodPessoa As Integer, ByVal pSind As String, ByVal pTpPes As String) As Collection
        '--------------------------------------------------------------------------------
        'Func?o     : BuscaOcorrenciasExcecao
        'Parametros : pCompet:
        '             pCodPessoa:
        '             pSind:
        '             pTpPes:
        'Retorno    : Collection de objetos o77DiaOcorrencia
        'Firebird_OK: AGO/2004
        '---------------------------------------------------------------------------------

        Dim rs As New Recordset
        Dim colDO As Collection
        Dim oDO As o77DiaOcorrencia
        Dim sComando As String = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "BuscaOcorrenciasExcecao", , "HUMANUS")
        End If

        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "BuscaOcorrenciasExcecao", , "HUMANUS")
        End If

        colDO = New Collection

        Err.Clear()

        sComando = "SELECT * FROM CPA_OCORRENCIA_PONTO OP, CPA_OCORRENCIA_TMP TMP"
        sComando += " WHERE OP.CodOcorrencia=TMP.Codigo"
        sComando += " AND OP.CodPessoa = %" & pCodPessoa
        sComando += " AND OP.Competencia = %" & pCompet
        ' Example: codes 6 and 600 pass this test, while 50, 300 and 599 are excluded.
        sComando += " AND (OP.CodOcorrencia < %50 or OP.CodOcorrencia > %599)"
        sComando += " AND TMP.CausaExcecao = %1"
        sComando += " AND TMP.NroEstacao=%" & HSIS.NroEstacao
        sComando += " AND OP.CodOcorrencia = TMP.Codigo"
        sComando += " AND TMP.Sindicato=$[" & pSind & "]"
        sComando += " AND TMP.TpPessoa=$[" & pTpPes & "]"
        sComando += " ORDER BY OP.Indice, OP.CodOcorrencia "

        With oSQL
            If .CR_Traduz(sComando, False) Then
                rs = mCnx.Execute(.CR_SQLGerado)
            Else
                Call Err.Raise(1019, ctObj & "BuscaOcorrenciasExcecao", .CR_MsgErro & vbNewLine & .CR_SQLGerado, "HUMANUS")
            End If
        End With ' oSQL

        Do While rs.EOF = False
            oDO = New o77DiaOcorrencia()
            With oDO
                .CodPessoa = pCodPessoa
                .Competencia = pCompet
                ' Prefixing "0" turns a database Null into "0", and a value such as 12 into "012".
                ' Either string then converts to the number 0 or 12 when assigned. The same idiom
                ' is used for numeric fields throughout the class.
                .Indice = 0 & rs.Fields("Indice").Value
                .CodOcorrencia = 0 & rs.Fields("CodOcorrencia").Value
                .ValorOcorrencia = 0 & rs.Fields("ValorOcorrencia").Value
                .ValorAbonado = 0 & rs.Fields("ValorAbonado").Value
                .Justificativa = "" & rs.Fields("Justificativa").Value
            End With ' oDO
            colDO.Add(oDO)

            rs.MoveNext()
            DoEvents6()
        Loop

        rs.Close()
        rs = Nothing

        BuscaOcorrenciasExcecao = colDO
    End Function

    ''' <summary>
    ''' Returns how many occurrence rows with code 6 the person has in the period. Returns 0 when
    ''' the count row is missing or Null.
    ''' </summary>
    Public Function ContaFaltas(ByVal pCompet As Integer, ByVal pCodPessoa As Integer) As Short

        Dim rs As New Recordset
        Dim sComando As String = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "ContaFaltas", , "HUMANUS")
        End If

        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "ContaFaltas", , "HUMANUS")
        End If

        Err.Clear()

        ContaFaltas = 0

        sComando = "SELECT Count(CodOcorrencia) AS CONT FROM CPA_OCORRENCIA_PONTO"
        sComando += " WHERE CodPessoa = %" & pCodPessoa
        sComando += " AND CodOcorrencia = %6"
        sComando += " AND Competencia =%" & pCompet

        With oSQL
            If .CR_Traduz(sComando, False) Then
                rs = mCnx.Execute(.CR_SQLGerado)
            Else
                Call Err.Raise(1019, ctObj & "ContaFaltas", .CR_MsgErro & vbNewLine & .CR_SQLGerado, "HUMANUS")
            End If
        End With ' oSQL

        ' The aggregate normally returns exactly one row, and a Null count becomes 0 through the
        ' "0 &" prefix.
        If rs.EOF = False Then ContaFaltas = 0 & rs.Fields("Cont").Value
        rs.Close()

        rs = Nothing

    End Function

    ''' <summary>
    ''' Deletes the person's occurrences for the period, either over an inclusive index range or for
    ''' a single index. CPA_IMAGEM_PONTO is not touched, so LimpaCartaoPonto must be called
    ''' separately to clear the day images.
    ''' </summary>
    Public Sub LimpaOcorrencias(ByVal pCompet As Integer, ByVal pCodPessoa As Integer, ByVal pInicio As Short, ByVal pFim As Short)
        '--------------------------------------------------------------------------------
        'Func?o     : LimpaOcorrencias
        'Parametros : pCompet:      Compet?ncia
        '             pCodPessoa:   C¢digo de Pessoa
        '             pInicio:      ?ndice Inicial
        '             pFim:         ?ndice Final
        'Retorno    : Nenhum
        'FirebirdOK : AGO/2004
        '---------------------------------------------------------------------------------

        '-- ALTERACAO EM 05/03/2008

        Dim sCmd As New System.Text.StringBuilder()

        If mCnx Is Nothing Then
            Call Err.Raise(1002, ctObj & "LimpaOcorrencias", , "HUMANUS")
        End If

        If mTipoBanco = -1 Then
            Call Err.Raise(1020, ctObj & "LimpaOcorrencias", , "HUMANUS")
        End If

        sCmd.Clear()
        sCmd.Append("DELETE FROM CPA_OCORRENCIA_PONTO")
        sCmd.Append(" WHERE CodPessoa = %" & pCodPessoa)
        sCmd.Append(" AND Competencia = %" & pCompet)

        ' pFim greater than 0 selects the range pInicio..pFim, so pInicio 5 with pFim 10 deletes
        ' indices 5 to 10. With pFim 0 or less, only index pInicio is deleted, so pInicio 5 with
        ' pFim 0 deletes index 5 alone.
        If pFim > 0 Then
            sCmd.Append(" AND Indice >= % " & pInicio)
            sCmd.Append(" AND Indice <= % " & pFim)
        Else
            sCmd.Append(" AND Indice = % " & pInicio)
        End If
        With oSQL
            If .CR_Traduz(sCmd.ToString, False) Then
                mCnx.Execute(.CR_SQLGerado, , -1)
            Else
                Call Err.Raise(1019, ctObj & "LimpaOcorrencias", .CR_MsgErro & vbNewLine & .CR_SQLGerado, "HUMANUS")
            End If
        End With ' oSQL
    End Sub

    ''' <summary>
    ''' The connection used by almost every data method. It must be set before any of them is
    ''' called, or error 1002 is raised. Some methods (AtualizaCodOcorrencia,
    ''' GravaJustificativaPortal) use HSIS.BDConexao instead.
    ''' </summary>
    Public Property BDConexao() As Connection
        '--------------------------------------------------------------------------------
        'Func?o     : BDConexao
        'Parametros : Objeto do tipo Connection, para acesso ao banco de dados
        'Retorno    : Nenhum
        'FirebirdOK : AGO/2004
        '---------------------------------------------------------------------------------

        Get
            Return mCnx
        End Get
        Set(ByVal vData As Connection)
            ' The object created on this line is replaced at once by the caller's connection, so
            ' the class keeps a reference to the shared connection. Class_Terminate_VB6 only drops
            ' this reference and never closes the connection.
            mCnx = New ADODB.Connection
            mCnx = vData
        End Set
    End Property

    ''' <summary>
    ''' Sets mTipoBanco. Grava and GravaDireto compare this value to choose between immediate
    ''' execution and batching. Other methods only check that it is no longer -1.
    ''' </summary>
    Public WriteOnly Property BDClasse() As Short
        '--------------------------------------------------------------------------------
        'Func?o     : BDClasse
        'Parametros : 0  - CR77LibCnx.crSGBDP_Access
        '             1  - CR77LibCnx.crSGBDP_Oracle
        '             2  - CR77LibCnx.crSGBDP_SQLServer
        '             3  - CR77LibCnx.crSGBDP_MySql 'DBMaker
        '             4  - CR77LibCnx.crSGBDP_Sybase
        '             5  - CR77LibCnx.crSGBDP_Firebird
        '             6  - CR77LibCnx.crSGBDP_DB2
        'Retorno    : Nenhum
        '---------------------------------------------------------------------------------

        Set(ByVal Data As Short)
            ' Any value other than -1 satisfies the precondition checks. No range check is made
            ' here.
            mTipoBanco = Data
        End Set
    End Property

    ''' <summary>
    ''' Stored only. The queries in this class take the company from HSIS.CodEmpresa.
    ''' </summary>
    Public WriteOnly Property CodEmpresa() As String
        '--------------------------------------------------------------------------------
        'Func?o     : EmprID/CodEmpresa
        'Parametros : Codigo da Empresa
        'Retorno    : Nenhum
        '---------------------------------------------------------------------------------
        Set(ByVal Data As String)
            mCodEmpresa = Data
        End Set
    End Property

    Public WriteOnly Property OrdemSet() As Short
        Set(ByVal Data As Short)    'TAG_ORDEMSET
            mOrdemSet = Data
        End Set
    End Property


    ''' <summary>
    ''' Returns the processed day images (Processado = 1) of one person and period as o77DiaPonto
    ''' objects. pIndice greater than 0 limits the result to that single day. Otherwise all days
    ''' come back ordered by index. Unlike BuscaJornada, this method does not fill Competencia,
    ''' CodLotacao or Feriado, and text fields that are Null become "".
    ''' </summary>
    Public Function MontaImagem(ByVal pCompet As Integer, ByVal pCodPessoa As Integer, ByVal pIndice As Short) As Collection
        '--------------------------------------------------------------------------------
        'Func?o     : MontaImagem
        'Parametros : pCompet:      Compet?ncia
        '             pCodPessoa:   C¢digo de pessoa
        '             pIndice:      ?ndice
        'Retorno    : Collection
        'Firebird_OK: AGO/2004
        '---------------------------------------------------------------------------------

        Dim rs As New Recordset
        Dim cDiaPont As Collection
        Dim oDP As o77DiaPonto
        Dim sComando As New System.Text.StringBuilder()

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "MontaImagem", , "HUMANUS")
        End If

        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "MontaImagem", , "HUMANUS")
        End If

        cDiaPont = New Collection

        Err.Clear()

        sComando.Clear()
        sComando.Append("SELECT * FROM CPA_IMAGEM_PONTO CP")
        sComando.Append(" WHERE CP.CodPessoa = %" & pCodPessoa)
        sComando.Append(" AND CP.Competencia = %" & pCompet)
        sComando.Append(" AND CP.Processado = %1")
        ' With pIndice 0, all days are returned in index order. With pIndice 3, only day 3 is
        ' returned, and only if it is already processed.
        If pIndice > 0 Then
            sComando.Append(" AND CP.Indice = %" & pIndice)
        Else
            sComando.Append(" Order By CP.Indice ")
        End If

        With oSQL
            If .CR_Traduz(sComando.ToString, False) Then
                rs = mCnx.Execute(.CR_SQLGerado)
            Else
                Call Err.Raise(1019, ctObj & "MontaImagem", .CR_MsgErro & vbNewLine & .CR_SQLGerado, "HUMANUS")
            End If
        End With ' oSQL

        Do While rs.EOF = False

            oDP = New o77DiaPonto
            With oDP
                .CodPessoa = 0 & rs.Fields("CodPessoa").Value
                .Indice = 0 & rs.Fields("Indice").Value
                .Processado = 0 & rs.Fields("Processado").Value
                .Data = "" & rs.Fields("DataMarcada").Value
                .CodHorario = "" & rs.Fields("CodHorario").Value
                .T1Entrada = "" & rs.Fields("T1Entrada").Value
                .T1Saida = "" & rs.Fields("T1Saida").Value
                .T2Entrada = "" & rs.Fields("T2Entrada").Value
                .T2Saida = "" & rs.Fields("T2Saida").Value
                .TEEntrada = "" & rs.Fields("TEEntrada").Value
                .TESaida = "" & rs.Fields("TESaida").Value
                .T4Entrada = "" & rs.Fields("T4Entrada").Value
                .T4Saida = "" & rs.Fields("T4Saida").Value
                .T5Entrada = "" & rs.Fields("T5Entrada").Value
                .T5Saida = "" & rs.Fields("T5Saida").Value
                .T6Entrada = "" & rs.Fields("T6Entrada").Value
                .T6Saida = "" & rs.Fields("T6Saida").Value
                .Controle = "" & rs.Fields("Controle").Value
                ' Ciclo goes through the same "0 &" idiom and is then converted explicitly to
                ' Short. Null becomes 0.
                .Ciclo = CShort(0 & rs.Fields("Ciclo").Value)
                .Cracha = "" & rs.Fields("Cracha").Value
                .Sindicato = "" & rs.Fields("Sindicato").Value
                .Editada = 0 & rs.Fields("Editada").Value
            End With ' oDP

            cDiaPont.Add(oDP)
            rs.MoveNext()
            DoEvents6()
        Loop
        rs.Close()

        rs = Nothing

        MontaImagem = cDiaPont

    End Function

    ''' <summary>
    ''' Reads one day image by person, period and index, with no Processado filter. Returns Nothing
    ''' when the day does not exist, so callers must test the result. The key fields are copied from
    ''' the parameters rather than read from the row.
    ''' </summary>
    Public Function BuscaJornada(ByVal pCompet As Integer, ByVal pCodPessoa As Integer, ByVal pIndice As Short) As o77DiaPonto
        '--------------------------------------------------------------------------------
        'Func?o     : BuscaJornada
        'Parametros : pCompet:      Compet?ncia
        '             pCodPessoa:   C¢digo de pessoa
        '             pIndice:      ?ndice
        'Retorno    : Objeto do tipo o77DiaPonto
        'Firebird_OK: AGO/2004
        '--------------------------------------------------------------------------------

        Dim rs As New Recordset
        Dim oDP As o77DiaPonto = Nothing
        Dim sComando As String = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "BuscaJornada", , "HUMANUS")
        End If

        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "BuscaJornada", , "HUMANUS")
        End If

        Err.Clear()

        sComando = "SELECT C.* FROM CPA_IMAGEM_PONTO C"
        sComando += " WHERE C.CodPessoa = %" & pCodPessoa
        sComando += " AND C.Competencia = %" & pCompet
        sComando += " AND C.Indice = %" & pIndice

        With oSQL
            If .CR_Traduz(sComando, False) Then
                rs = mCnx.Execute(.CR_SQLGerado)
            Else
                Call Err.Raise(1019, ctObj & "BuscaJornada", .CR_MsgErro & vbNewLine & .CR_SQLGerado, "HUMANUS")
            End If
        End With ' oSQL

        ' Only the first row is read. The filter covers the whole key (person, period, index), so
        ' at most one row is expected.
        If rs.EOF = False Then
            oDP = New o77DiaPonto
            With oDP

                .Competencia = pCompet
                .CodPessoa = pCodPessoa
                .Indice = pIndice
                .Processado = 0 & rs.Fields("Processado").Value
                .Data = "" & rs.Fields("DataMarcada").Value
                .CodHorario = "" & rs.Fields("CodHorario").Value
                .T1Entrada = "" & rs.Fields("T1Entrada").Value
                .T1Saida = "" & rs.Fields("T1Saida").Value
                .T2Entrada = "" & rs.Fields("T2Entrada").Value
                .T2Saida = "" & rs.Fields("T2Saida").Value
                .TEEntrada = "" & rs.Fields("TEEntrada").Value
                .TESaida = "" & rs.Fields("TESaida").Value
                .T4Entrada = "" & rs.Fields("T4Entrada").Value
                .T4Saida = "" & rs.Fields("T4Saida").Value
                .T5Entrada = "" & rs.Fields("T5Entrada").Value
                .T5Saida = "" & rs.Fields("T5Saida").Value
                .T6Entrada = "" & rs.Fields("T6Entrada").Value
                .T6Saida = "" & rs.Fields("T6Saida").Value
                .Controle = "" & rs.Fields("Controle").Value
                .Ciclo = CShort(0 & rs.Fields("Ciclo").Value)
                .Cracha = "" & rs.Fields("Cracha").Value
                .CodLotacao = "" & rs.Fields("CodLotacao").Value
                .Feriado = 0 & rs.Fields("Feriado").Value
                .Sindicato = "" & rs.Fields("Sindicato").Value

            End With ' oDP
        End If

        rs.Close()
        rs = Nothing

        BuscaJornada = oDP
    End Function

    ''' <summary>
    ''' Inserts or updates a single occurrence keyed by person, period, index and code. Mode 0
    ''' replaces the value, and any other mode adds it to the stored value. The whole method does
    ''' nothing during automatic import. For one custom installation it also does nothing when a
    ''' branch parameter starts with "S". Rows with a value of 0 or less, or an index of 0 or less,
    ''' are skipped, so an existing row is then left as it was rather than cleared.
    ''' </summary>
    Public Sub GravaOcorrencia(ByVal pDO As o77DiaOcorrencia, Optional ByVal pModo As Short = 0)

        '--------------------------------------------------------------------------------
        'Func?o     : GravaOcorrencia
        'Parametros : pDO: Objeto do tipo o77DiaOcorrencia
        '             pModo: 0 - Sobrepoe
        '                    1 - Soma
        'Retorno    : Nenhum
        'Firebird_OK: AGO/2004
        '---------------------------------------------------------------------------------

        Dim rs As Recordset
        Dim sComando As New System.Text.StringBuilder()
        Dim cTela As String = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "GravaOcorrencia", , "HUMANUS")
        End If

        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "GravaOcorrencia", , "HUMANUS")
        End If

        'CONVERS?O -- CASO PONTO
        If L_Main.bImportacaoAutomatica = False Then
            ' For this custom ID, parameter 5000 of the person's branch is read into cTela. The
            ' branch comes from oModObj.CR_fGetFilialPessoa. GravacaoBloqueada repeats this same
            ' test for AtualizaCodOcorrencia.
            If HSIS.CustomID = "CST0027" Then
                Call oFAD.CR_fGetParametrosSistema(CRLibFAD80.crEnumFAD_TipoGEF.crEnumGEF, HSIS.CodEmpresa, oModObj.CR_fGetFilialPessoa(pDO.CodPessoa), 5000, cTela)
                ' The text is trimmed and uppercased before its first character is taken, so "
                ' sim" and "S" both block the write, while "" or "N" lets it go on.
                If Left(Trim(UCase(cTela)), 1) = "S" Then
                    Exit Sub
                End If
            End If

            With pDO
                ' Both conditions must hold. For example, ValorOcorrencia 0 at index 4 writes
                ' nothing, and ValorOcorrencia 30 at index 0 writes nothing as well.
                If .ValorOcorrencia > 0 AndAlso .Indice > 0 Then

                    sComando.Clear()
                    sComando.Append("SELECT CodPessoa FROM CPA_OCORRENCIA_PONTO")
                    sComando.Append(" WHERE CodPessoa = %" & .CodPessoa)
                    sComando.Append(" AND Competencia = %" & .Competencia)
                    sComando.Append(" AND Indice = %" & .Indice)
                    sComando.Append(" AND CodOcorrencia = %" & .CodOcorrencia)

                    With oSQL
                        If .CR_Traduz(sComando.ToString, False) Then
                            rs = mCnx.Execute(.CR_SQLGerado)
                        Else
                            Call Err.Raise(1019, ctObj & "GravaOcorrencia", .CR_MsgErro & vbNewLine & .CR_SQLGerado, "HUMANUS")
                        End If
                    End With ' oSQL

                    ' No row with this key means an INSERT of every field. Otherwise one of the
                    ' two UPDATE forms is used.
                    If rs.EOF Then
                        sComando.Clear()
                        sComando.Append("INSERT INTO CPA_OCORRENCIA_PONTO(")
                        sComando.Append("CodPessoa,")
                        sComando.Append("Competencia,")
                        sComando.Append("Indice,")
                        sComando.Append("CodOcorrencia,")
                        sComando.Append("ValorOcorrencia,")
                        sComando.Append("ValorAbonado,")
                        sComando.Append("Justificativa,")
                        sComando.Append("Sindicato,")
                        sComando.Append("TpPessoa)")

                        sComando.Append(" VALUES (")
                        With pDO
                            sComando.Append("%" & .CodPessoa & ",")
                            sComando.Append("%" & .Competencia & ",")
                            sComando.Append("%" & .Indice & ",")
                            sComando.Append("%" & .CodOcorrencia & ",")
                            sComando.Append("%" & .ValorOcorrencia & ",")
                            sComando.Append("%" & .ValorAbonado & ",")
                            sComando.Append("$[" & .Justificativa & "],")
                            sComando.Append("$[" & .Sindicato & "],")
                            sComando.Append("$[" & .TpPessoa & "])")
                        End With ' pDO

                    Else
                        ' Example with 30 stored and pDO.ValorOcorrencia 15: mode 0 leaves 15, and
                        ' mode 1 leaves 45. In both modes ValorAbonado, Justificativa, Sindicato
                        ' and TpPessoa are overwritten with pDO's values.
                        If pModo = 0 Then   'SOBREPOE
                            With pDO
                                sComando.Clear()
                                sComando.Append("UPDATE CPA_OCORRENCIA_PONTO SET ")
                                sComando.Append("ValorOcorrencia = %" & .ValorOcorrencia & ",")
                                sComando.Append("ValorAbonado = %" & .ValorAbonado & ",")
                                sComando.Append("Justificativa = $[" & .Justificativa & "],")
                                sComando.Append("Sindicato = $[" & .Sindicato & "],")
                                sComando.Append("TpPessoa = $[" & .TpPessoa & "]")
                                sComando.Append(" WHERE CodPessoa = %" & .CodPessoa)
                                sComando.Append(" AND Competencia = %" & .Competencia)
                                sComando.Append(" AND Indice = %" & .Indice)
                                sComando.Append(" AND CodOcorrencia = %" & .CodOcorrencia)
                            End With ' pDO
                        Else                'SOMA OCORRENCIAS
                            With pDO
                                sComando.Clear()
                                sComando.Append("UPDATE CPA_OCORRENCIA_PONTO SET ")
                                sComando.Append("ValorOcorrencia = ValorOcorrencia + %" & .ValorOcorrencia & ",")
                                sComando.Append("ValorAbonado = %" & .ValorAbonado & ",")
                                sComando.Append("Justificativa = $[" & .Justificativa & "],")
                                sComando.Append("Sindicato = $[" & .Sindicato & "],")
                                sComando.Append("TpPessoa = $[" & .TpPessoa & "]")
                                sComando.Append(" WHERE CodPessoa = %" & .CodPessoa)
                                sComando.Append(" AND Competencia = %" & .Competencia)
                                sComando.Append(" AND Indice = %" & .Indice)
                                sComando.Append(" AND CodOcorrencia = %" & .CodOcorrencia)
                            End With ' pDO
                        End If
                    End If

                    ' The INSERT or UPDATE goes through CR_Traduz and runs at once. It does not
                    ' use the Grava batch buffer.
                    With oSQL
                        If .CR_Traduz(sComando.ToString, False) Then
                            mCnx.Execute(.CR_SQLGerado, , -1)
                        Else
                            Call Err.Raise(1019, ctObj & "GravaOcorrencia", .CR_MsgErro & vbNewLine & .CR_SQLGerado, "HUMANUS")
                        End If
                    End With ' oSQL
                    rs.Close()
                    rs = Nothing
                End If
            End With ' pDO
        End If '-- IF L_Main.bImportacaoAutomatica

    End Sub

    ''' <summary>
    ''' Returns True when occurrence writes must be skipped. That happens during automatic import,
    ''' or for the custom ID whose branch parameter 5000 starts with "S". This matches the gates at
    ''' the top of GravaOcorrencia.
    ''' </summary>
    Private Function GravacaoBloqueada(ByVal pCodPessoa As Integer) As Boolean
        Dim cTela As String = ""
        If L_Main.bImportacaoAutomatica Then Return True
        If HSIS.CustomID = "CST0027" Then
            Call oFAD.CR_fGetParametrosSistema(crEnumFAD_TipoGEF.crEnumGEF, HSIS.CodEmpresa, oModObj.CR_fGetFilialPessoa(pCodPessoa), 5000, cTela)
            If Left(Trim(UCase(cTela)), 1) = "S" Then Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Folds the day's occurrences with codes 8 to 15 and 31 into a single code 53 occurrence
    ''' holding their total, then deletes the source rows. pDO is passed ByRef, and its
    ''' ValorOcorrencia and CodOcorrencia are overwritten, so the caller's object ends up describing
    ''' the code 53 row. It needs an index greater than 0.
    ''' </summary>
    Public Sub AtualizaCodOcorrencia(ByRef pDO As o77DiaOcorrencia)
        Dim rs As Recordset
        Dim sComando As New System.Text.StringBuilder
        Dim i As Integer

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "AtualizaCodOcorrencia", , "HUMANUS")
        End If

        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "AtualizaCodOcorrencia", , "HUMANUS")
        End If

        If pDO.Indice > 0 Then
            With pDO
                sComando.Clear()
                ' This query is plain SQL run on HSIS.BDConexao without CR_Traduz. The numbers are
                ' therefore inserted bare, without the "%" marker.
                sComando.Append("select sum(ValorOcorrencia) soma from CPA_OCORRENCIA_PONTO")
                sComando.Append(" WHERE CodPessoa = " & .CodPessoa)
                sComando.Append(" AND Competencia = " & .Competencia)
                sComando.Append(" AND Indice = " & .Indice)
                sComando.Append(" AND CodOcorrencia in (8,9,10,11,12,13,14,15,31)")

                rs = HSIS.BDConexao.Execute(sComando.ToString)
                If rs.EOF Then
                    i = 0
                    rs.Close()
                    Exit Sub
                Else
                    ' The sum is Null when no source row exists, and "0 &" turns that into 0.
                    ' Example: source values 10 and 5 give "015", which becomes 15.
                    i = Val(0 & rs.Fields("Soma").Value)
                    rs.Close()
                End If

                ' A total of 0, or a blocked write, leaves the table unchanged. The delete below
                ' only runs after the total has been written.
                If i <> 0 AndAlso Not GravacaoBloqueada(.CodPessoa) Then
                    pDO.ValorOcorrencia = i
                    pDO.CodOcorrencia = 53 'Atrasos Anteriores

                    ' Mode 1 adds the total to an existing code 53 row for the same day. Example:
                    ' a stored 53 of 20 plus a new total of 15 gives 35.
                    Call GravaOcorrencia(pDO, 1)

                    sComando.Clear()
                    ' Removes the source rows whose values were just carried into code 53, so the
                    ' same minutes are not counted twice.
                    sComando.Append("Delete from CPA_OCORRENCIA_PONTO")
                    sComando.Append(" WHERE CodPessoa = " & .CodPessoa)
                    sComando.Append(" AND Competencia = " & .Competencia)
                    sComando.Append(" AND Indice = " & .Indice)
                    sComando.Append(" AND CodOcorrencia in (8,9,10,11,12,13,14,15,31)")

                    HSIS.BDConexao.Execute(sComando.ToString)
                End If
            End With
        End If

    End Sub

    ''' <summary>
    ''' Same insert-or-update as GravaOcorrencia, with the same two modes. It has no
    ''' automatic-import or custom-parameter gate and no index check, so index 0 rows are written
    ''' too. It only requires ValorOcorrencia greater than 0.
    ''' </summary>
    Public Sub GravaOcorrenciaRALLELIX(ByVal pDO As o77DiaOcorrencia, Optional ByVal pModo As Short = 0)

        '--------------------------------------------------------------------------------
        'Func?o     : GravaOcorrenciaRALLELIX
        'Parametros : pDO: Objeto do tipo o77DiaOcorrencia
        '             pModo: 0 - Sobrepoe
        '                    1 - Soma
        'Retorno    : Nenhum
        'Firebird_OK: AGO/2004
        '---------------------------------------------------------------------------------

        Dim rs As Recordset
        Dim sComando As String = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "GravaOcorrenciaRALLELIX", , "HUMANUS")
        End If

        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "GravaOcorrenciaRALLELIX", , "HUMANUS")
        End If
        With pDO
            ' Example: ValorOcorrencia 0 writes nothing, while ValorOcorrencia 5 at index 0 is
            ' inserted or updated.
            If .ValorOcorrencia > 0 Then
                sComando = "SELECT * FROM CPA_OCORRENCIA_PONTO"
                sComando += " WHERE CodPessoa = %" & .CodPessoa
                sComando += " AND Competencia = %" & .Competencia
                sComando += " AND Indice = %" & .Indice
                sComando += " AND CodOcorrencia = %" & .CodOcorrencia

                With oSQL
                    If .CR_Traduz(sComando, False) Then
                        rs = mCnx.Execute(.CR_SQLGerado)

                    Else
                        Call Err.Raise(1019, ctObj & "GravaOcorrenciaRALLELIX", .CR_MsgErro & vbNewLine & .CR_SQLGerado, "HUMANUS")
                    End If
                End With ' oSQL

                If rs.EOF Then
                    sComando = "INSERT INTO CPA_OCORRENCIA_PONTO("
                    sComando += "CodPessoa,"
                    sComando += "Competencia,"
                    sComando += "Indice,"
                    sComando += "CodOcorrencia,"
                    sComando += "ValorOcorrencia,"
                    sComando += "ValorAbonado,"
                    sComando += "Justificativa,"
                    sComando += "Sindicato,"
                    sComando += "TpPessoa)"

                    sComando += " VALUES ("
                    With pDO
                        sComando += "%" & .CodPessoa & ","
                        sComando += "%" & .Competencia & ","
                        sComando += "%" & .Indice & ","
                        sComando += "%" & .CodOcorrencia & ","
                        sComando += "%" & .ValorOcorrencia & ","
                        sComando += "%" & .ValorAbonado & ","
                        sComando += "$[" & .Justificativa & "],"
                        sComando += "$[" & .Sindicato & "],"
                        sComando += "$[" & .TpPessoa & "])"
                    End With

                Else

                    If pModo = 0 Then   'SOBREPOE
                        With pDO
                            sComando = "UPDATE CPA_OCORRENCIA_PONTO SET "
                            sComando += "ValorOcorrencia = %" & .ValorOcorrencia & ","
                            sComando += "ValorAbonado = %" & .ValorAbonado & ","
                            sComando += "Justificativa = $[" & .Justificativa & "],"
                            sComando += "Sindicato = $[" & .Sindicato & "],"
                            sComando += "TpPessoa = $[" & .TpPessoa & "]"
                            sComando += " WHERE CodPessoa = %" & .CodPessoa
                            sComando += " AND Competencia = %" & .Competencia
                            sComando += " AND Indice = %" & .Indice
                            sComando += " AND CodOcorrencia = %" & .CodOcorrencia
                        End With ' pDO

                    Else                'SOMA OCORRENCIAS
                        With pDO
                            sComando = "UPDATE CPA_OCORRENCIA_PONTO SET "
                            sComando += "ValorOcorrencia = ValorOcorrencia + %" & .ValorOcorrencia & ","
                            sComando += "ValorAbonado = %" & .ValorAbonado & ","
                            sComando += "Justificativa = $[" & .Justificativa & "],"
                            sComando += "Sindicato = $[" & .Sindicato & "],"
                            sComando += "TpPessoa = $[" & .TpPessoa & "]"
                            sComando += " WHERE CodPessoa = %" & .CodPessoa
                            sComando += " AND Competencia = %" & .Competencia
                            sComando += " AND Indice = %" & .Indice
                            sComando += " AND CodOcorrencia = %" & .CodOcorrencia
                        End With ' pDO
                    End If
                End If

                With oSQL
                    If .CR_Traduz(sComando, False) Then
                        mCnx.Execute(.CR_SQLGerado, , -1)
                    Else
                        Call Err.Raise(1019, ctObj & "GravaOcorrenciaRALLELIX", .CR_MsgErro & vbNewLine & .CR_SQLGerado, "HUMANUS")
                    End If
                End With ' oSQL
                rs = Nothing

            End If
        End With ' pDO

    End Sub


    ''' <summary>
    ''' Lists a person's occurrences for the period, each with the lotação of its day image and the
    ''' code description from CPA_OCORRENCIA_TMP for this workstation. The result is ordered by
    ''' index and then by code, and an empty result gives an empty collection.
    ''' </summary>
    Public Function BuscaOcorrencias(ByVal pCompet As Integer, ByVal pCodPessoa As Integer, _
                                     ByVal pIndice As Short, ByVal pCodOcor As Short) As Collection

        '--------------------------------------------------------------------------------
        'Func?o     : BuscaOcorrencias
        'Parametros : pCompet:      Compet?ncia
        '             pCodPessoa:   C¢digo de Pessoa
        '             pIndice:      ?ndice
        '             pCodOcor:     C¢digo da ocorrˆncia
        'Retorno    : Collection de objetos o77DiaOcorrencia
        'Firebird_OK: AGO/2004
        '---------------------------------------------------------------------------------

        Dim rs As New Recordset
        Dim cOcorr As Collection
        Dim oDO As o77DiaOcorrencia
        Dim sComando As String = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "BuscaOcorrencias", , "HUMANUS")
        End If

        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "BuscaOcorrencias", , "HUMANUS")
        End If

        cOcorr = New Collection

        Err.Clear()

        sComando = "SELECT CPA_OCORRENCIA_PONTO.*, CPA_IMAGEM_PONTO.CodLotacao, CPA_OCORRENCIA_TMP.Descricao"
        sComando += " FROM CPA_OCORRENCIA_PONTO, CPA_IMAGEM_PONTO, CPA_OCORRENCIA_TMP"
        sComando += " WHERE CPA_OCORRENCIA_PONTO.CodPessoa = %" & pCodPessoa
        sComando += " AND CPA_OCORRENCIA_PONTO.Competencia = %" & pCompet
        ' These are inner joins. An occurrence with no day image, or with no description row
        ' matching code, union, person type and workstation, is left out of the result.
        sComando += " AND CPA_OCORRENCIA_PONTO.CodPessoa = CPA_IMAGEM_PONTO.CodPessoa"
        sComando += " AND CPA_OCORRENCIA_PONTO.Competencia = CPA_IMAGEM_PONTO.Competencia"
        sComando += " AND CPA_OCORRENCIA_PONTO.Indice = CPA_IMAGEM_PONTO.Indice"
        sComando += " And CPA_OCORRENCIA_PONTO.CodOcorrencia = CPA_OCORRENCIA_TMP.Codigo "
        sComando += " And CPA_OCORRENCIA_PONTO.Sindicato = CPA_OCORRENCIA_TMP.Sindicato "
        sComando += " And CPA_OCORRENCIA_PONTO.TpPessoa = CPA_OCORRENCIA_TMP.TpPessoa "
        sComando += " And CPA_OCORRENCIA_TMP.NroEstacao = %" & HSIS.NroEstacao

        ' A code greater than 0 filters both index and code, even when pIndice is 0. Otherwise an
        ' index greater than 0 filters by index only, and with both at 0 the whole period is
        ' returned.
        If pCodOcor > 0 Then
            sComando += " AND CPA_OCORRENCIA_PONTO.Indice = %" & pIndice
            sComando += " AND CPA_OCORRENCIA_PONTO.Codocorrencia = %" & pCodOcor
        ElseIf pIndice > 0 Then
            sComando += " AND CPA_OCORRENCIA_PONTO.Indice = %" & pIndice
        End If

        sComando += " Order By CPA_OCORRENCIA_PONTO.Indice, CPA_OCORRENCIA_PONTO.CodOcorrencia"

        With oSQL
            If .CR_Traduz(sComando, False) Then
                rs = mCnx.Execute(.CR_SQLGerado)

            Else
                Call Err.Raise(1019, ctObj & "BuscaOcorrencias", .CR_MsgErro & vbNewLine & .CR_SQLGerado, "HUMANUS")
            End If
        End With ' oSQL

        Do While rs.EOF = False
            oDO = New o77DiaOcorrencia()
            With oDO
                .CodPessoa = pCodPessoa
                .Competencia = pCompet
                .Indice = 0 & rs.Fields("Indice").Value
                .CodOcorrencia = 0 & rs.Fields("CodOcorrencia").Value
                .ValorOcorrencia = 0 & rs.Fields("ValorOcorrencia").Value
                .ValorAbonado = 0 & rs.Fields("ValorAbonado").Value
                .Justificativa = "" & rs.Fields("Justificativa").Value
                .CodLotacao = "" & rs.Fields("CodLotacao").Value
                .Sindicato = "" & rs.Fields("Sindicato").Value
                .TpPessoa = "" & rs.Fields("TpPessoa").Value
                .Descricao = "" & rs.Fields("Descricao").Value
            End With ' oDO

            cOcorr.Add(oDO)

            rs.MoveNext()
            DoEvents6()

        Loop

        rs.Close()

        rs = Nothing

        BuscaOcorrencias = cOcorr

    End Function

    ''' <summary>
    ''' Writes one day image, inserting when BuscaChave finds no row with the same person, period
    ''' and index and updating otherwise. The lotação columns are written only under the rateio or
    ''' coverage settings checked below. For the database classes checked at the end, the statement
    ''' is only queued in the class buffer, and nothing reaches the database until GravaDireto is
    ''' called.
    ''' </summary>
    Public Sub Grava(ByVal pObjeto As o77DiaPonto)

        '--------------------------------------------------------------------------------
        'Func?o     : Grava
        'Parametros : pObjeto: Objeto o77DiaPonto com o conte?do do registro 77Diaria
        'Retorno    : Nenhum
        'Firebird_OK: AGO/2004
        'exerc?cio/compet?ncia, a solu??o seria colocar a chamada dessa
        '    fun??o em uma transa??o ("Cnx.BeginTrans") -------------------- qui, 18/07/2002
        '---------------------------------------------------------------------------------

        Dim sComando As New System.Text.StringBuilder()

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Grava", , "HUMANUS")
        End If

        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Grava", , "HUMANUS")
        End If

        With pObjeto
            ' BuscaChave runs its own query on mCnx at once. A day already queued in the buffer
            ' but not yet sent by GravaDireto therefore still looks absent and is queued as an
            ' INSERT again.
            If BuscaChave(.Competencia, .CodPessoa, .Indice) = False Then

                sComando.Clear()
                sComando.Append("INSERT INTO CPA_IMAGEM_PONTO(")
                sComando.Append("CodPessoa,")
                sComando.Append("Competencia,")
                sComando.Append("Indice,")
                sComando.Append("Processado,")
                sComando.Append("DataMarcada,")
                sComando.Append("CodHorario,")
                sComando.Append("T1Entrada,")
                sComando.Append("T1Saida,")
                sComando.Append("T2Entrada,")
                sComando.Append("T2Saida,")
                sComando.Append("TEEntrada,")
                sComando.Append("TESaida,")
                sComando.Append("T4Entrada,")
                sComando.Append("T4Saida,")
                sComando.Append("T5Entrada,")
                sComando.Append("T5Saida,")
                sComando.Append("T6Entrada,")
                sComando.Append("T6Saida,")
                sComando.Append("Controle,")
                sComando.Append("Ciclo,")
                ' The lotação columns are added when UsaRateio is 1 or TipoAbragOcor is 2. The
                ' same test guards the VALUES part and the UPDATE below, so the column and value
                ' lists always stay aligned.
                If L_LIB.oRegParam.UsaRateio = 1 Or L_LIB.oRegParam.TipoAbragOcor = 2 Then
                    sComando.Append("CodLotacao,")
                    sComando.Append("CodEmpLotac,")
                End If
                sComando.Append("Cracha,")
                sComando.Append("Feriado,")
                sComando.Append("Sindicato")
                sComando.Append(",Editada")
                sComando.Append(") VALUES (")
                With pObjeto
                    '-- ALTERACAO EM 28/05/2008
                    sComando.Append("%" & .CodPessoa & ",")
                    sComando.Append("%" & .Competencia & ",")
                    sComando.Append("%" & .Indice & ",")
                    sComando.Append("%" & .Processado & ",")
                    ' The date uses the "@" marker, while numbers use "%" and text uses "$[...]".
                    ' CR_Traduz receives all three forms.
                    sComando.Append("@" & .Data & ",")
                    '--
                    sComando.Append("$[" & .CodHorario & "],")
                    sComando.Append("$[" & .T1Entrada & "],")
                    sComando.Append("$[" & .T1Saida & "],")
                    sComando.Append("$[" & .T2Entrada & "],")
                    sComando.Append("$[" & .T2Saida & "],")
                    sComando.Append("$[" & .TEEntrada & "],")
                    sComando.Append("$[" & .TESaida & "],")
                    sComando.Append("$[" & .T4Entrada & "],")
                    sComando.Append("$[" & .T4Saida & "],")
                    sComando.Append("$[" & .T5Entrada & "],")
                    sComando.Append("$[" & .T5Saida & "],")
                    sComando.Append("$[" & .T6Entrada & "],")
                    sComando.Append("$[" & .T6Saida & "],")
                    sComando.Append("$[" & .Controle & "],")
                    sComando.Append("%" & .Ciclo & ",")
                    If L_LIB.oRegParam.UsaRateio = 1 Or L_LIB.oRegParam.TipoAbragOcor = 2 Then
                        sComando.Append("$[" & .CodLotacao & "],")
                        ' The company of the lotação comes from P_EmpLotac, not from the
                        ' o77DiaPonto object.
                        sComando.Append("$[" & P_EmpLotac & "],")
                    End If
                    sComando.Append("$[" & .Cracha & "],")
                    sComando.Append("%" & .Feriado & ",")
                    sComando.Append("$[" & .Sindicato & "]")
                    sComando.Append(",%" & .Editada)
                    sComando.Append(")")
                End With

            Else
                sComando.Clear()
                sComando.Append("UPDATE CPA_IMAGEM_PONTO SET ")
                sComando.Append("Processado = %" & .Processado & ",")
                sComando.Append("DataMarcada = @" & .Data & ",")
                sComando.Append("CodHorario = $[" & .CodHorario & "],")
                sComando.Append("T1Entrada =$[" & .T1Entrada & "],")
                sComando.Append("T1Saida =$[" & .T1Saida & "],")
                sComando.Append("T2Entrada =$[" & .T2Entrada & "],")
                sComando.Append("T2Saida =$[" & .T2Saida & "],")
                sComando.Append("TEEntrada =$[" & .TEEntrada & "],")
                sComando.Append("TESaida =$[" & .TESaida & "],")
                sComando.Append("T4Entrada =$[" & .T4Entrada & "],")
                sComando.Append("T4Saida =$[" & .T4Saida & "],")
                sComando.Append("T5Entrada =$[" & .T5Entrada & "],")
                sComando.Append("T5Saida =$[" & .T5Saida & "],")
                sComando.Append("T6Entrada =$[" & .T6Entrada & "],")
                sComando.Append("T6Saida =$[" & .T6Saida & "],")
                sComando.Append("Controle =$[" & .Controle & "],")
                sComando.Append("Ciclo =%" & .Ciclo & ",")
                If L_LIB.oRegParam.UsaRateio = 1 Or L_LIB.oRegParam.TipoAbragOcor = 2 Then
                    sComando.Append("CodLotacao =$[" & .CodLotacao & "],")
                    sComando.Append("CodEmpLotac =$[" & P_EmpLotac & "],")
                End If
                sComando.Append("Cracha =$[" & .Cracha & "],")
                sComando.Append("Feriado =%" & .Feriado & ",")
                sComando.Append("Sindicato =$[" & .Sindicato & "]")
                sComando.Append(",Editada =%" & .Editada)
                sComando.Append(" WHERE CodPessoa = %" & .CodPessoa)
                sComando.Append(" AND Competencia = %" & .Competencia)
                sComando.Append(" AND Indice = %" & .Indice)
            End If
        End With ' pObjeto

        With oSQL
            If .CR_Traduz(sComando.ToString, False) Then
                '-- A PARTIR DE 05/2002, UTILIZAREMOS BEGIN END EM TODAS AS
                '-- ALTERACOES, INCLUSOES E CONSULTAS DO MODULO 77
                If mTipoBanco = eSGBDP.crEnumSGBDPl_Oracle Or mTipoBanco = 2 Then
                    Me.sComando.Append(.CR_SQLGerado & ";")
                Else
                    mCnx.Execute(.CR_SQLGerado, , -1)
                End If
            Else
                Call Err.Raise(1019, ctObj & "Grava", .CR_MsgErro & vbNewLine & .CR_SQLGerado, "HUMANUS")
            End If

        End With ' oSQL

    End Sub

    ''' <summary>
    ''' Sends the statements queued by Grava in a single Execute and then empties the buffer. For
    ''' Oracle the batch is wrapped in "BEGIN ... END;", and for other classes the semicolon-joined
    ''' text is sent as it is. A blank buffer does nothing. Because Clear follows Execute, a failed
    ''' Execute leaves the queued statements in place. There is no check of mCnx here.
    ''' </summary>
    Public Sub GravaDireto()

        Dim sCmd As String = ""

        If Trim(sComando.ToString) <> "" Then
            If mTipoBanco = eSGBDP.crEnumSGBDPl_Oracle Then
                sCmd = "BEGIN " & sComando.ToString & " END;"
            Else
                sCmd = sComando.ToString
            End If

            mCnx.Execute(sCmd, , -1)
            sComando.Clear()
        End If

    End Sub
    ''' <summary>
    ''' Returns True when a CPA_IMAGEM_PONTO row exists for the person, period and index. Grava uses
    ''' the result to choose between INSERT and UPDATE.
    ''' </summary>
    Public Function BuscaChave(ByVal pCompet As Integer, ByVal pCodPessoa As Integer, ByVal pIndice As Short) As Boolean

        '--------------------------------------------------------------------------------
        'Func?o     : BuscaChave
        'Parametros : pCompet:      Compet?ncia
        '             pCodPessoa:   C¢digo de Pessoa
        '             pIndice:      ?ndice
        'Retorno    : Booleano. True - Existe / False - Nao existe
        'Firebird_OK: AGO/2004
        '---------------------------------------------------------------------------------

        Dim rs As Recordset
        Dim sComando As New System.Text.StringBuilder()

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "BuscaChave", , "HUMANUS")
        End If

        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "BuscaChave", , "HUMANUS")
        End If

        sComando.Clear()
        sComando.Append("SELECT CodPessoa FROM CPA_IMAGEM_PONTO")
        sComando.Append(" WHERE CodPessoa = %" & pCodPessoa)
        sComando.Append(" AND Competencia = %" & pCompet)
        sComando.Append(" AND Indice = %" & pIndice)

        With oSQL
            If .CR_Traduz(sComando.ToString, False) Then
                rs = mCnx.Execute(.CR_SQLGerado)
            Else
                Call Err.Raise(1019, ctObj & "BuscaChave", .CR_MsgErro & vbNewLine & .CR_SQLGerado, "HUMANUS")
            End If
        End With ' oSQL

        If rs.EOF Then
            BuscaChave = False
        Else
            BuscaChave = True
        End If
        rs.Close()
        rs = Nothing

    End Function

    ''' <summary>
    ''' Deletes day images over an inclusive index range, or one index when pFim is 0 or less. It
    ''' then applies the same deletion to the web copy. Occurrences in CPA_OCORRENCIA_PONTO are
    ''' kept, and LimpaOcorrencias clears those.
    ''' </summary>
    Public Sub LimpaCartaoPonto(ByVal pCompet As Integer, _
                                ByVal pCodPessoa As Integer, ByVal pInicio As Short, ByVal pFim As Short)
        '--------------------------------------------------------------------------------
        'Func?o     : LimpaCartaoPonto
        'Parametros : pCompet:      Compet?ncia
        '             pCodPessoa:   C¢digo de Pessoa
        '             pInicio:      ?ndice Inicial
        '             pFim:         ?ndice Final
        'Retorno    : Nenhum
        'Firebird_OK: AGO/2004
        'exerc?cio/compet?ncia, a solu??o seria colocar a chamada dessa
        '    fun??o em uma transa??o ("Cnx.BeginTrans") -------------------- qui, 18/07/2002
        '---------------------------------------------------------------------------------

        Dim sComando As New System.Text.StringBuilder()

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "LimpaCartaoPonto", , "HUMANUS")
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "LimpaCartaoPonto", , "HUMANUS")
        End If

        sComando.Clear()
        sComando.Append("DELETE FROM CPA_IMAGEM_PONTO")
        sComando.Append(" WHERE CodPessoa = %" & pCodPessoa)
        sComando.Append(" AND Competencia = %" & pCompet)

        If pFim > 0 Then
            sComando.Append(" AND Indice >= % " & pInicio)
            sComando.Append(" AND Indice <= % " & pFim)
        Else
            sComando.Append(" AND Indice = % " & pInicio)
        End If

        With oSQL
            If .CR_Traduz(sComando.ToString, False) Then
                mCnx.Execute(.CR_SQLGerado, , -1)
            Else
                Call Err.Raise(1019, ctObj & "LimpaCartaoPonto", .CR_MsgErro & vbNewLine & .CR_SQLGerado, "HUMANUS")
            End If
        End With ' oSQL

        ' Runs after the main delete. If the main delete raises an error, this line is never
        ' reached, and the web copy keeps its rows.
        Call LimpaWebCartaoPonto(pCompet, pCodPessoa, pInicio, pFim)

    End Sub

    ''' <summary>
    ''' Deletes rows of WEB_CPA_IMAGEM_PONTO with the same range rule as LimpaCartaoPonto: pFim
    ''' greater than 0 gives pInicio..pFim, otherwise only pInicio. Example: pInicio 1, pFim 0
    ''' deletes day 1 only.
    ''' </summary>
    Public Sub LimpaWebCartaoPonto(ByVal pCompet As Integer, _
                                ByVal pCodPessoa As Integer, ByVal pInicio As Short, ByVal pFim As Short)
        '--------------------------------------------------------------------------------
        'Func?o     : LimpaWebCartaoPonto
        'Parametros : pCompet:      Compet?ncia
        '             pCodPessoa:   C¢digo de Pessoa
        '             pInicio:      ?ndice Inicial
        '             pFim:         ?ndice Final
        'Retorno    : Nenhum
        'Firebird_OK: AGO/2004
        'exerc?cio/compet?ncia, a solu??o seria colocar a chamada dessa
        '    fun??o em uma transa??o ("Cnx.BeginTrans") -------------------- qui, 18/07/2002
        '---------------------------------------------------------------------------------

        Dim sComando As New System.Text.StringBuilder()

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "LimpaWebCartaoPonto", , "HUMANUS")
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "LimpaWebCartaoPonto", , "HUMANUS")
        End If

        sComando.Clear()
        sComando.Append("DELETE FROM WEB_CPA_IMAGEM_PONTO")
        sComando.Append(" WHERE CodPessoa = %" & pCodPessoa)
        sComando.Append(" AND Competencia = %" & pCompet)

        If pFim > 0 Then
            sComando.Append(" AND Indice >= % " & pInicio)
            sComando.Append(" AND Indice <= % " & pFim)
        Else
            sComando.Append(" AND Indice = % " & pInicio)
        End If

        With oSQL
            If .CR_Traduz(sComando.ToString, False) Then
                mCnx.Execute(.CR_SQLGerado, , -1)
            Else
                Call Err.Raise(1019, ctObj & "LimpaWebCartaoPonto", .CR_MsgErro & vbNewLine & .CR_SQLGerado, "HUMANUS")
            End If
        End With ' oSQL

    End Sub

    ''' <summary>
    ''' Updates the value, abono and justification of one existing occurrence, keyed by person,
    ''' period, index and code. Union and person type are left unchanged. If no row matches, nothing
    ''' is inserted.
    ''' </summary>
    Public Sub GravaJustificativa(ByVal pDO As o77DiaOcorrencia)

        '--------------------------------------------------------------------------------
        'Func?o     : GravaJustificativa
        'Parametros : pDO: Objeto do tipo o77DiaOcorrencia com o conte?do para o registro
        'Retorno    : Nenhum
        'Firebird_OK: AGO/2004
        '---------------------------------------------------------------------------------

        Dim sComando As String = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "GravaJustificativa", , "HUMANUS")
        End If

        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "GravaJustificativa", , "HUMANUS")
        End If

        sComando = "UPDATE CPA_OCORRENCIA_PONTO SET "
        sComando += "ValorOcorrencia = %" & pDO.ValorOcorrencia & ","
        sComando += "ValorAbonado = %" & pDO.ValorAbonado & ","
        sComando += "Justificativa = $[" & pDO.Justificativa & "]"

        sComando += " WHERE CodPessoa = %" & pDO.CodPessoa
        sComando += " AND Competencia = %" & pDO.Competencia
        sComando += " AND Indice = %" & pDO.Indice
        sComando += " AND CodOcorrencia = %" & pDO.CodOcorrencia

        With oSQL
            If .CR_Traduz(sComando, False) Then
                mCnx.Execute(.CR_SQLGerado, , -1)
            Else
                Call Err.Raise(1019, ctObj & "GravaJustificativa", .CR_MsgErro & vbNewLine & .CR_SQLGerado, "HUMANUS")
            End If
        End With ' oSQL


    End Sub

    ''' <summary>
    ''' Sets the justification on one occurrence row of the given person, period and day, without
    ''' filtering by occurrence code, using HSIS.BDConexao and HSIS.BDClasse. The text is built
    ''' directly in SQL, with single quotes doubled, for example O'Neil becoming O''Neil. Each
    ''' database class gets its own form that limits the update to a single row.
    ''' </summary>
    Public Sub GravaJustificativaPortal(ByVal pDO As o77DiaOcorrencia)
        Dim sCmd As New System.Text.StringBuilder

        If HSIS.BDClasse = CR77LibCnx.crSGBDP_SQLServer Or HSIS.BDClasse = CR77LibCnx.crSGBDP_Sybase Then
            sCmd.Clear()
            ' SQL Server takes "top(1)" and Sybase takes "top 1". The If operator picks the form.
            sCmd.Append("update top" & If(HSIS.BDClasse = CR77LibCnx.crSGBDP_SQLServer, "(1)", " 1 ") & " CPA_OCORRENCIA_PONTO set Justificativa = '" & Replace(pDO.Justificativa, "'", "''") & "'")

            sCmd.Append(" Where Codpessoa = " & pDO.CodPessoa)
            sCmd.Append(" and Competencia = " & pDO.Competencia)
            sCmd.Append(" and Indice = " & pDO.Indice)
        ElseIf HSIS.BDClasse = CR77LibCnx.crSGBDP_MySql Then
            sCmd.Clear()
            ' The MySQL form joins the table with a subquery limited to one row of that day. The
            ' outer conditions then match that row's full key, including codocorrencia, so exactly
            ' that occurrence is updated.
            sCmd.Append("update CPA_OCORRENCIA_PONTO c, (select * from CPA_OCORRENCIA_PONTO")

            sCmd.Append(" Where Codpessoa = " & pDO.CodPessoa)
            sCmd.Append(" and Competencia = " & pDO.Competencia)
            sCmd.Append(" and Indice = " & pDO.Indice)
            sCmd.Append(" limit 1) sub ")
            sCmd.Append(" set c.Justificativa = '" & Replace(pDO.Justificativa, "'", "''") & "'")

            sCmd.Append(" Where c.Codpessoa = sub.CodPessoa")
            sCmd.Append(" and c.Competencia = sub.Competencia")
            sCmd.Append(" and c.Indice = sub.Indice")
            sCmd.Append(" and c.codocorrencia = sub.codocorrencia")
        Else
            '--
            sCmd.Clear()
            ' Every class not named above uses the rownum = 1 form.
            sCmd.Append("update CPA_OCORRENCIA_PONTO set Justificativa = '" & Replace(pDO.Justificativa, "'", "''") & "'")
            sCmd.Append(" Where Codpessoa = " & pDO.CodPessoa)
            sCmd.Append(" and Competencia = " & pDO.Competencia)
            sCmd.Append(" and Indice = " & pDO.Indice)
            sCmd.Append(" and rownum = 1")
        End If

        HSIS.BDConexao.Execute(sCmd.ToString, , -1)

    End Sub

    ''' <summary>
    ''' Deletes exactly one occurrence, identified by person, period, index and code. A missing row
    ''' is not an error.
    ''' </summary>
    Public Sub RemoveOcorrencia(ByVal pDO As o77DiaOcorrencia)
        '--------------------------------------------------------------------------------
        'Func?o     : RemoveOcorrencia
        'Parametros : pDO:    Objeto do tipo o77DiaOcorrencia
        'Retorno    : Nenhum
        'Firebird_OK: AGO/2004
        '---------------------------------------------------------------------------------

        Dim sComando As New System.Text.StringBuilder()

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "RemoveOcorrencia", , "HUMANUS")
        End If

        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "RemoveOcorrencia", , "HUMANUS")
        End If

        sComando.Clear()
        sComando.Append("DELETE FROM CPA_OCORRENCIA_PONTO")
        sComando.Append(" WHERE CodPessoa = %" & pDO.CodPessoa)
        sComando.Append(" AND Competencia = %" & pDO.Competencia)
        sComando.Append(" AND Indice = %" & pDO.Indice)
        sComando.Append(" AND CodOcorrencia = %" & pDO.CodOcorrencia)

        With oSQL
            If .CR_Traduz(sComando.ToString, False) Then
                mCnx.Execute(.CR_SQLGerado, , -1)
            Else
                Call Err.Raise(1019, ctObj & "RemoveOcorrencia", .CR_MsgErro & vbNewLine & .CR_SQLGerado, "HUMANUS")
            End If
        End With ' oSQL

    End Sub

    ''' <summary>
    ''' Updates the punches, control, badge, holiday and edited flags of an existing day image.
    ''' Processado, CodHorario, DataMarcada, Ciclo and Sindicato are not touched. No row is inserted
    ''' when the day is missing, so Grava should be used to create days.
    ''' </summary>
    Public Sub SalvaMarcacao(ByVal pDia As o77DiaPonto)
        '--------------------------------------------------------------------------------
        'Func?o     : SalvaMarcacao
        'Parametros : pDia: Objeto do tipo o77DiaPonto
        'Retorno    : Nenhum
        'Firebird_OK: AGO/2004
        '---------------------------------------------------------------------------------

        Dim sComando As String = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "SalvaMarcacao", , "HUMANUS")
        End If

        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "SalvaMarcacao", , "HUMANUS")
        End If

        With pDia
            sComando = "UPDATE CPA_IMAGEM_PONTO SET "
            sComando += "T1Entrada =$[" & .T1Entrada & "],"
            sComando += "T1Saida =$[" & .T1Saida & "],"
            sComando += "T2Entrada =$[" & .T2Entrada & "],"
            sComando += "T2Saida =$[" & .T2Saida & "],"
            sComando += "TEEntrada =$[" & .TEEntrada & "],"
            sComando += "TESaida =$[" & .TESaida & "],"
            sComando += "T4Entrada =$[" & .T4Entrada & "],"
            sComando += "T4Saida =$[" & .T4Saida & "],"
            sComando += "T5Entrada =$[" & .T5Entrada & "],"
            sComando += "T5Saida =$[" & .T5Saida & "],"
            sComando += "T6Entrada =$[" & .T6Entrada & "],"
            sComando += "T6Saida =$[" & .T6Saida & "],"
            sComando += "Controle = $[" & .Controle & "],"
            sComando += "Cracha =$[" & .Cracha & "]"
            ' Lotação is written only when UsaRateio is 1. Grava's wider test, which also accepts
            ' TipoAbragOcor = 2, is not applied here.
            If L_LIB.oRegParam.UsaRateio = 1 Then
                sComando += ",CodLotacao =$[" & .CodLotacao & "]"
                sComando += ",CodEmpLotac =$[" & P_EmpLotac & "]"
            End If
            sComando += ",Feriado = %" & .Feriado
            sComando += ",Editada = %" & .Editada

            sComando += " WHERE CodPessoa = %" & .CodPessoa
            sComando += " AND Competencia = %" & .Competencia
            sComando += " AND Indice = %" & .Indice

        End With ' pDia

        With oSQL
            If .CR_Traduz(sComando, False) Then
                mCnx.Execute(.CR_SQLGerado, , -1)

            Else
                Call Err.Raise(1019, ctObj & "SalvaMarcacao", .CR_MsgErro & vbNewLine & .CR_SQLGerado, "HUMANUS")
            End If
        End With ' oSQL

    End Sub

    ''' <summary>
    ''' Overwrites only the Controle text of one day image, identified by person, period and index.
    ''' </summary>
    Public Sub SalvaControle(ByVal pIUP As Integer, ByVal pCompet As Integer, ByVal pIndice As Short, ByVal pCtrl As String)

        Dim sComando As String = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "SalvaControle", , "HUMANUS")
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "SalvaControle", , "HUMANUS")
        End If

        sComando = "UPDATE CPA_IMAGEM_PONTO SET"
        sComando += " Controle = $[" & pCtrl & "]"
        sComando += " WHERE CodPessoa = %" & pIUP
        sComando += " AND Competencia = %" & pCompet
        sComando += " AND Indice = %" & pIndice

        With oSQL
            If .CR_Traduz(sComando, False) Then
                mCnx.Execute(.CR_SQLGerado, , -1)
            Else
                Call Err.Raise(1019, ctObj & "SalvaControle", .CR_MsgErro & vbNewLine & .CR_SQLGerado, "HUMANUS")
            End If
        End With '

    End Sub

    ''' <summary>
    ''' Stores pTique in ValorAbonado of one occurrence. TemOcorrenciaAbonada treats ValorAbonado =
    ''' 1 as abonado even when the code is outside 50..549.
    ''' </summary>
    Public Sub SetOcorrenciaAbonada(ByVal pIUP As Integer, ByVal pCompet As Integer, ByVal pIndice As Short, _
                                    ByVal pCodOcor As Short, ByVal pTique As Short)

        Dim sComando As String = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "SetOcorrenciaAbonada", , "HUMANUS")
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "SetOcorrenciaAbonada", , "HUMANUS")
        End If

        sComando = "UPDATE CPA_OCORRENCIA_PONTO SET "
        sComando += "ValorAbonado = %" & pTique
        sComando += " WHERE CodPessoa = %" & pIUP
        sComando += " AND Competencia = %" & pCompet
        sComando += " AND Indice = %" & pIndice
        sComando += " AND CodOcorrencia = %" & pCodOcor

        With oSQL
            If .CR_Traduz(sComando, False) Then
                mCnx.Execute(.CR_SQLGerado, , -1)
            Else
                Call Err.Raise(1019, ctObj & "SetOcorrenciaAbonada", .CR_MsgErro & vbNewLine & .CR_SQLGerado, "HUMANUS")
            End If
        End With '

    End Sub

    ''' <summary>
    ''' Totals a person's occurrences for the period, one object per combination of code, the day's
    ''' lotação and the day's union. The result is ordered by code descending, and each object has
    ''' Indice 0 and empty abono and justification. Example: code 6 on two days in the same lotação
    ''' with values 1 and 1 gives one object with 2, and with two different lotações it gives two
    ''' objects with 1 each.
    ''' </summary>
    Public Function SomaOcorrencias(ByVal pCompet As Integer, ByVal pCodPessoa As Integer) As Collection
        '--------------------------------------------------------------------------------
        'Func?o     : SomaOcorrencias
        'Parametros : pCompet:      Compet?ncia
        '             pCodPessoa:   C¢digo de Pessoa
        'Retorno    : Collection de objetos o77DiaOcorrencia
        'FirebirdOK : AGO/2004
        '---------------------------------------------------------------------------------

        Dim rs As New Recordset
        Dim cOcorr As Collection
        Dim oDO As o77DiaOcorrencia
        Dim sComando As String = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "SomaOcorrencias", , "HUMANUS")
        End If

        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "SomaOcorrencias", , "HUMANUS")
        End If

        cOcorr = New Collection

        Err.Clear()

        sComando = "SELECT CPA_OCORRENCIA_PONTO.CodOcorrencia, CPA_IMAGEM_PONTO.CodLotacao, CPA_IMAGEM_PONTO.Sindicato, SUM(ValorOcorrencia) AS SOMA "
        sComando += " FROM CPA_OCORRENCIA_PONTO, CPA_IMAGEM_PONTO"
        sComando += " WHERE CPA_OCORRENCIA_PONTO.CodPessoa = %" & pCodPessoa
        sComando += " AND CPA_OCORRENCIA_PONTO.Competencia = %" & pCompet
        sComando += " AND CPA_OCORRENCIA_PONTO.CodPessoa = CPA_IMAGEM_PONTO.CodPessoa"
        sComando += " AND CPA_OCORRENCIA_PONTO.Competencia = CPA_IMAGEM_PONTO.Competencia"
        sComando += " AND CPA_OCORRENCIA_PONTO.Indice = CPA_IMAGEM_PONTO.Indice"

        ' Every index of 0 or more takes part in the sum. The inner join with the day images drops
        ' occurrences with no matching image row.
        sComando += " AND CPA_OCORRENCIA_PONTO.Indice >= %0"
        sComando += " GROUP BY CPA_OCORRENCIA_PONTO.CodOcorrencia, CPA_IMAGEM_PONTO.CodLotacao, CPA_IMAGEM_PONTO.Sindicato"
        sComando += " Order By CPA_OCORRENCIA_PONTO.CodOcorrencia desc"

        With oSQL
            If .CR_Traduz(sComando, False) Then
                rs = mCnx.Execute(.CR_SQLGerado)
            Else
                Call Err.Raise(1019, ctObj & "SomaOcorrencias", .CR_MsgErro & vbNewLine & .CR_SQLGerado, "HUMANUS")
            End If
        End With ' 

        Do While rs.EOF = False
            oDO = New o77DiaOcorrencia()
            With oDO
                .CodPessoa = pCodPessoa
                .Competencia = pCompet
                .Indice = 0
                .CodOcorrencia = 0 & rs.Fields("CodOcorrencia").Value
                ' A Null sum becomes 0 through the "0 &" prefix.
                .ValorOcorrencia = 0 & rs.Fields("soma").Value
                .ValorAbonado = 0
                .Justificativa = ""
                .CodLotacao = "" & rs.Fields("CodLotacao").Value
                .Sindicato = "" & rs.Fields("Sindicato").Value
            End With ' oDO

            cOcorr.Add(oDO)

            rs.MoveNext()
            DoEvents6()
        Loop
        rs.Close()

        rs = Nothing

        SomaOcorrencias = cOcorr

    End Function

    ''' <summary>
    ''' Same totals as SomaOcorrencias, with the code description added from CPA_OCORRENCIA_TMP for
    ''' this workstation. Occurrences without a matching description row (same code, union and
    ''' person type) are left out, so totals can be lower than in SomaOcorrencias.
    ''' </summary>
    Public Function SomaOcorrenciasNew(ByVal pCompet As Integer, ByVal pCodPessoa As Integer) As Collection
        '--------------------------------------------------------------------------------
        'Func?o     : SomaOcorrenciasNew
        'Parametros : pCompet:      Compet?ncia
        '             pCodPessoa:   C¢digo de Pessoa
        'Retorno    : Collection de objetos o77DiaOcorrencia
        'FirebirdOK : AGO/2004
        '---------------------------------------------------------------------------------

        Dim rs As New Recordset
        Dim cOcorr As Collection
        Dim oDO As o77DiaOcorrencia
        Dim sComando As String = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "SomaOcorrenciasNew", , "HUMANUS")
        End If

        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "SomaOcorrenciasNew", , "HUMANUS")
        End If

        cOcorr = New Collection

        Err.Clear()

        sComando = "SELECT CPA_OCORRENCIA_PONTO.CodOcorrencia, CPA_IMAGEM_PONTO.CodLotacao, CPA_IMAGEM_PONTO.Sindicato, SUM(ValorOcorrencia) AS SOMA, CPA_OCORRENCIA_TMP.Descricao  "
        sComando += " FROM CPA_OCORRENCIA_PONTO, CPA_IMAGEM_PONTO, CPA_OCORRENCIA_TMP "
        sComando += " WHERE CPA_OCORRENCIA_PONTO.CodPessoa = %" & pCodPessoa
        sComando += " AND CPA_OCORRENCIA_PONTO.Competencia = %" & pCompet
        sComando += " AND CPA_OCORRENCIA_PONTO.CodPessoa = CPA_IMAGEM_PONTO.CodPessoa"
        sComando += " AND CPA_OCORRENCIA_PONTO.Competencia = CPA_IMAGEM_PONTO.Competencia"
        sComando += " AND CPA_OCORRENCIA_PONTO.Indice = CPA_IMAGEM_PONTO.Indice"

        sComando += " AND CPA_OCORRENCIA_PONTO.Indice >= %0"
        sComando += " And CPA_OCORRENCIA_PONTO.CodOcorrencia = CPA_OCORRENCIA_TMP.Codigo "
        sComando += " And CPA_OCORRENCIA_PONTO.Sindicato = CPA_OCORRENCIA_TMP.Sindicato "
        sComando += " And CPA_OCORRENCIA_PONTO.TpPessoa = CPA_OCORRENCIA_TMP.TpPessoa "
        sComando += " And CPA_OCORRENCIA_TMP.NroEstacao = %" & HSIS.NroEstacao
        ' Descricao is part of GROUP BY so it can be selected. Each code has one description per
        ' workstation, union and person type, so no group is split.
        sComando += " GROUP BY CPA_OCORRENCIA_PONTO.CodOcorrencia, CPA_IMAGEM_PONTO.CodLotacao, CPA_IMAGEM_PONTO.Sindicato, CPA_OCORRENCIA_TMP.Descricao "
        sComando += " Order By CPA_OCORRENCIA_PONTO.CodOcorrencia desc"

        With oSQL
            If .CR_Traduz(sComando, False) Then
                rs = mCnx.Execute(.CR_SQLGerado)
            Else
                Call Err.Raise(1019, ctObj & "SomaOcorrenciasNew", .CR_MsgErro & vbNewLine & .CR_SQLGerado, "HUMANUS")
            End If
        End With ' 

        Do While rs.EOF = False
            oDO = New o77DiaOcorrencia()
            With oDO
                .CodPessoa = pCodPessoa
                .Competencia = pCompet
                .Indice = 0
                .CodOcorrencia = 0 & rs.Fields("CodOcorrencia").Value
                .ValorOcorrencia = 0 & rs.Fields("soma").Value
                .ValorAbonado = 0
                .Justificativa = ""
                .CodLotacao = "" & rs.Fields("CodLotacao").Value
                .Sindicato = "" & rs.Fields("Sindicato").Value
                .Descricao = "" & rs.Fields("Descricao").Value
            End With ' oDO

            cOcorr.Add(oDO)

            rs.MoveNext()
            DoEvents6()
        Loop
        rs.Close()

        rs = Nothing

        SomaOcorrenciasNew = cOcorr

    End Function

    ''' <summary>
    ''' Returns True when the day has at least one occurrence with a code from 50 up to 549, or one
    ''' marked with ValorAbonado = 1. Example: code 53 gives True, while code 600 with ValorAbonado
    ''' 0 gives False. During automatic import it returns False before the connection checks run.
    ''' </summary>
    Public Function TemOcorrenciaAbonada(ByVal pIUP As Integer, ByVal pCompet As Integer, ByVal pIndice As Short) As Boolean
        '--------------------------------------------------------------------------------
        'Func?o     : TemOcorrenciaAbonada
        'Parametros : pIUP     : C¢digo de Pessoa
        '             pCompet  : Compet?ncia
        '             pIndice  : ?ndice
        'Retorno    : true ou false
        'Firebird_OK: AGO/2004
        '---------------------------------------------------------------------------------

        Dim rs As New Recordset
        Dim sComando As New System.Text.StringBuilder()
        Dim bRet As Boolean = False

        '-- Caso seja importação automática, nao gera justificativa
        If L_Main.bImportacaoAutomatica Then
            TemOcorrenciaAbonada = False
            Exit Function
        End If

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "TemOcorrenciaAbonada", , "HUMANUS")
        End If

        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "TemOcorrenciaAbonada", , "HUMANUS")
        End If

        Err.Clear()

        sComando.Clear()
        sComando.Append("SELECT OP.CodOcorrencia FROM CPA_OCORRENCIA_PONTO OP")
        sComando.Append(" WHERE OP.CodPessoa = %" & pIUP)
        sComando.Append(" AND OP.Competencia = %" & pCompet)
        sComando.Append(" AND OP.Indice = %" & pIndice)
        sComando.Append(" AND ((OP.CodOcorrencia >= %50 and OP.CodOcorrencia < %550)")
        sComando.Append(" OR OP.ValorAbonado = %1)")

        With oSQL
            If .CR_Traduz(sComando.ToString, False) Then
                rs = mCnx.Execute(.CR_SQLGerado)
            Else
                Call Err.Raise(1019, ctObj & "TemOcorrenciaAbonada", .CR_MsgErro & vbNewLine & .CR_SQLGerado, "HUMANUS")
            End If
        End With '

        If rs.EOF Then
            bRet = False
        Else
            bRet = True
        End If

        rs.Close()
        rs = Nothing

        TemOcorrenciaAbonada = bRet

    End Function

    ''' <summary>
    ''' Same test as TemOcorrenciaAbonada, restricted to days that have an image row. It also
    ''' returns that day's Controle through pControle, or "" when nothing matches. For one custom ID
    ''' with a DataDesconsiderada set, code 53 does not count.
    ''' </summary>
    Public Function TemOcorrenciaAbonadaEControle(ByVal pIUP As Integer, ByVal pCompet As Integer, ByVal pIndice As Short, ByRef pControle As String) As Boolean
        '--------------------------------------------------------------------------------
        'Func?o     : TemOcorrenciaAbonadaEControle
        'Parametros : pIUP     : C¢digo de Pessoa
        '             pCompet  : Compet?ncia
        '             pIndice  : ?ndice
        '             pControle: Controle do dia
        'Retorno    : true ou false
        'Firebird_OK: AGO/2004
        '---------------------------------------------------------------------------------

        Dim rs As New Recordset
        Dim sComando As New System.Text.StringBuilder()
        Dim bRet As Boolean = False

        '-- Caso seja importação automática, nao gera justificativa
        If L_Main.bImportacaoAutomatica Then
            TemOcorrenciaAbonadaEControle = False
            Exit Function
        End If

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "TemOcorrenciaAbonadaEControle", , "HUMANUS")
        End If

        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "TemOcorrenciaAbonadaEControle", , "HUMANUS")
        End If

        Err.Clear()

        sComando.Clear()
        sComando.Append("SELECT controle FROM  CPA_OCORRENCIA_PONTO OP, CPA_IMAGEM_PONTO ip")
        sComando.Append(" WHERE ip.CodPessoa = OP.CodPessoa")
        sComando.Append(" AND ip.Competencia = OP.Competencia")
        sComando.Append(" AND ip.Indice = OP.Indice")
        sComando.Append(" AND OP.CodPessoa = %" & pIUP)
        sComando.Append(" AND OP.Competencia = %" & pCompet)
        sComando.Append(" AND OP.Indice = %" & pIndice)
        sComando.Append(" AND ((OP.CodOcorrencia >= %50")
        ' With this extra condition, the first group reads "code >= 50 AND code <> 53 AND code <
        ' 550". A day whose only occurrence is 53 then gives False, unless that row has
        ' ValorAbonado = 1.
        If L_LIB.DataDesconsiderada <> "" And HSIS.CustomID = "CST0273" Then
            sComando.Append(" AND OP.CodOcorrencia <> %53")
        End If
        sComando.Append(" AND OP.CodOcorrencia < %550)")
        sComando.Append(" OR OP.ValorAbonado = %1)")

        With oSQL
            If .CR_Traduz(sComando.ToString, False) Then
                rs = mCnx.Execute(.CR_SQLGerado)
            Else
                Call Err.Raise(1019, ctObj & "TemOcorrenciaAbonadaEControle", .CR_MsgErro & vbNewLine & .CR_SQLGerado, "HUMANUS")
            End If
        End With '

        ' The whole expression is wrapped in parentheses, so the ValorAbonado alternative stays
        ' inside the person, period and day filter. Only the first matching row supplies Controle.
        If rs.EOF Then
            bRet = False
            pControle = ""
        Else
            bRet = True
            pControle = "" & rs.Fields("Controle").Value
        End If

        rs.Close()
        rs = Nothing

        TemOcorrenciaAbonadaEControle = bRet

    End Function

    Private Sub Class_Initialize_VB6()

        '--------------------------------------------------------------------------------
        'Func?o     : Class_Initialize
        'Parametros : Nenhum
        'Retorno    : Nenhum
        '---------------------------------------------------------------------------------

    End Sub

    ''' <summary>
    ''' Only drops the reference to the connection. The connection stays open for its owner.
    ''' </summary>
    Private Sub Class_Terminate_VB6()

        '--------------------------------------------------------------------------------
        'Func?o     : Class_Terminate
        'Parametros : Nenhum
        'Retorno    : Nenhum
        '---------------------------------------------------------------------------------

        On Error Resume Next
        mCnx = Nothing

    End Sub

    ''' <summary>
    ''' Returns the Ciclo of the highest index stored for the person in pCompAnt, or 0 when that
    ''' period has no days. The query groups by Ciclo and index and sorts by index descending, so
    ''' the first row belongs to the last day. Example: days 29, 30 and 31 with cycles 2, 3 and 1
    ''' return 1.
    ''' </summary>
    Public Function BuscaUltimoCiclo(ByVal pIUP As Integer, ByVal pCompAnt As String) As Short
        '--------------------------------------------------------------------------------
        'Func?o     : BuscaUltimoCiclo
        'Parametros : pIUP:     C¢digo de Pessoa
        '             pCompAnt: Compet?ncia anterior
        'Retorno    : Ciclo do ?ltimo dia da compet?ncia
        '---------------------------------------------------------------------------------

        Dim rs As New Recordset
        Dim sComando As String = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "BuscaUltimoCiclo", , "HUMANUS")
        End If

        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "BuscaUltimoCiclo", , "HUMANUS")
        End If

        Err.Clear()

        sComando = "SELECT Ciclo, MAX(indice) as MC FROM CPA_IMAGEM_PONTO C"

        sComando += " WHERE C.CodPessoa = %" & pIUP

        sComando += " AND C.Competencia = %" & pCompAnt

        sComando += " GROUP BY Ciclo,Indice"

        sComando += " order by indice desc"

        With oSQL
            If .CR_Traduz(sComando, False) Then
                rs = mCnx.Execute(.CR_SQLGerado)

            Else
                Call Err.Raise(1019, ctObj & "BuscaUltimoCiclo", .CR_MsgErro & vbNewLine & .CR_SQLGerado, "HUMANUS")
            End If
        End With '

        If rs.EOF = False Then
            BuscaUltimoCiclo = 0 & rs.Fields("Ciclo").Value
        Else
            BuscaUltimoCiclo = 0
        End If

        rs.Close()
        rs = Nothing

    End Function

    ''' <summary>
    ''' Reads the Ciclo and DataMarcada of the person's latest marked date in pCompAnt. The values
    ''' come back through pCiclo and pData, with return value 0. When nothing is found it returns -1
    ''' and clears both outputs. The one-row limit is written per database class, and the SQL is run
    ''' directly, without CR_Traduz.
    ''' </summary>
    Public Function BuscaUltimoCicloAux(ByVal pIUP As Integer, ByVal pCompAnt As Integer, ByRef pCiclo As Short, ByRef pData As String) As Short

        Dim rs As New Recordset
        Dim sComando As String = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "BuscaUltimoCicloAux", , "HUMANUS")
        End If

        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "BuscaUltimoCicloAux", , "HUMANUS")
        End If

        Err.Clear()

        ' The database class comes from HSIS.BDClasse, not from mTipoBanco.
        Select Case HSIS.BDClasse
            Case CR77LibCnx.crSGBDP_Access, CR77LibCnx.crSGBDP_SQLServer, CR77LibCnx.crSGBDP_Sybase
                sComando = "SELECT top 1 Ciclo, datamarcada FROM CPA_IMAGEM_PONTO "
                sComando += " Where CodPessoa = " & pIUP
                sComando += " AND Competencia = " & pCompAnt
                sComando += " order by datamarcada desc"
            Case CR77LibCnx.crSGBDP_Oracle
                sComando = "SELECT Ciclo, datamarcada FROM CPA_IMAGEM_PONTO "
                sComando += " Where CodPessoa = " & pIUP
                sComando += " AND Competencia = " & pCompAnt
                sComando += " and rownum < 2"
                sComando += " order by datamarcada desc"
            Case CR77LibCnx.crSGBDP_MySql
                sComando = "SELECT Ciclo, datamarcada FROM CPA_IMAGEM_PONTO "
                sComando += " Where CodPessoa = " & pIUP
                sComando += " AND Competencia = " & pCompAnt
                sComando += " order by datamarcada desc"
                sComando += " Limit 1"
        End Select

        rs = mCnx.Execute(sComando)
        ' Return value 0 means a day was found, and -1 means none was.
        If rs.EOF = False Then
            BuscaUltimoCicloAux = 0
            pCiclo = rs.Fields("Ciclo").Value
            pData = rs.Fields("DataMarcada").Value
        Else
            BuscaUltimoCicloAux = -1
            pCiclo = 0
            pData = ""
        End If
        rs.Close()
        rs = Nothing

    End Function

    ''' <summary>
    ''' Sets the person-code list that BuscaColabs uses in detail mode (pTipo not 0). The text must
    ''' be comma-separated. An empty string removes the filter.
    ''' </summary>
    Public Sub sCodPessoas(ByVal pCodPes As String)

        mCodPess = pCodPes

    End Sub

    ''' <summary>
    ''' Class_Initialize_VB6 does no work, so a new instance starts with no connection and with
    ''' mTipoBanco at -1.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Class_Initialize_VB6()
    End Sub

    ''' <summary>
    ''' Releases only the connection reference, through Class_Terminate_VB6. It does not close the
    ''' connection, and statements still queued for GravaDireto are left unsent.
    ''' </summary>
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' The disposing flag is ignored, so both dispose paths run the same code.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub

End Class
