' Reads and writes occurrence records in CPA_OCORRENCIA, and in its per-station copy
' CPA_OCORRENCIA_TMP, over an ADO connection the caller supplies through BDConexao, with BDClasse
' also set. Every public operation raises error 1002 when there is no connection and 1020 while
' the database class is still -1. Each query is built as text and passed through oSQL.CR_Traduz;
' its generated SQL is run on the connection, and if translation fails, error 1019 is raised with
' the message and the SQL. The loader methods replace the shared mOcorrencias collection, which
' Ocorrencias, Item and Contador expose. Salva picks UPDATE or INSERT by asking BuscaChave about
' the key Codigo, Sindicato and TpPessoa, and Consiste uses Salva to seed predefined and
' absence-type codes.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBRUN = Microsoft.VisualBasic
Friend Class o77CadOcorrenciaNew
    Implements IDisposable
    '=========================================================
    '== Objeto de acesso a Tabela CPA_OCORRENCIA
    '==
    '== Criação : Fev/07
    '=========================================================
    Private Const ctObj As String = "o77CadOcorrenciaNew:"
    Private Const ctErr As String = "HUMANUS"

    '== Propriedades e Objetos Locais
    Private mCnx As ADODB.Connection
    ''' <summary>
    ''' Scratch recordset used only by CarregaDetalhe and CarregaDetalheNew; each of them recreates
    ''' it, then closes it and sets it to Nothing before returning.
    ''' </summary>
    Private mDset As ADODB.Recordset
    ''' <summary>
    ''' Filled by Carrega, CarregaDetalhe and CarregaDetalheNew. Each loader first sets it to
    ''' Nothing and creates a new Collection only when the query returns rows, so after an empty
    ''' result it stays Nothing.
    ''' </summary>
    Private mOcorrencias As Collection
    Private mOrdemSet As Short
    ''' <summary>
    ''' New sets this to -1 (database type not specified), and every query method refuses to run
    ''' with error 1020 until BDClasse assigns another value.
    ''' </summary>
    Private mTipoBanco As Short
    ''' <summary>
    ''' Second description captured by BuscaChave when L_Main.sDescrAfast already holds one; a key
    ''' miss in BuscaChave clears both.
    ''' </summary>
    Dim sDescrAfast2 As String = ""

    Public Property BDConexao() As ADODB.Connection
        Get
            Return mCnx
        End Get
        Set(ByVal Value As ADODB.Connection)
            mCnx = New ADODB.Connection
            mCnx = Value
        End Set
    End Property
    Public WriteOnly Property BDClasse() As Short
        Set(ByVal Value As Short)
            mTipoBanco = Value
        End Set
    End Property

    ''' <summary>
    ''' Seeds CPA_OCORRENCIA with any missing predefined occurrences and with one occurrence per
    ''' absence type numbered 51 to 99. Every row is created through Salva as a generic XXX/XX row
    ''' with zero options, duration and rubric.
    ''' </summary>
    Public Sub Consiste()
        Dim objOcorr As o77Ocorrencia
        Dim objSet As ADODB.Recordset
        Dim sSQL As String = ""
        Dim codigo As Short
        Dim codigoOutro As Short
        Dim I As Short
        Dim nroOcorrPreDef As Short

        objOcorr = New o77Ocorrencia
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Consiste", Nothing, ctErr, Nothing)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Consiste", Nothing, ctErr, Nothing)
        End If

        Err.Clear()

        nroOcorrPreDef = objOcorr.NroOcorrPreDefinidas

        ' Counts the distinct codes already present in the predefined ranges 1–49 and 600 and
        ' above. The count plus one is taken as the first missing predefined number, so this
        ' relies on those codes having been filled in order from 1 with no gaps.
        sSQL = "SELECT Count(CODIGO) As C FROM ("
        sSQL &= "SELECT distinct CODIGO FROM CPA_OCORRENCIA"
        sSQL &= " WHERE (Codigo >= 1"
        sSQL &= " AND Codigo <= 49) "
        sSQL &= " or Codigo >= 600 "
        sSQL &= " ) sap"

        With oSQL
            If .CR_Traduz(sSQL, True) Then
                objSet = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "Consiste", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr, Nothing)
            End If
        End With

        If objSet.EOF Then
            codigoOutro = 1
        Else
            codigoOutro = objSet.Fields("c").Value + 1
        End If

        ' Worked example: with 10 distinct predefined codes stored and NroOcorrPreDefinidas = 55,
        ' codigoOutro = 11 and the loop creates numbers 11 to 55. Numbers 11–49 keep their value,
        ' and numbers 50–55 become codes 600–605. If the stored count already reaches the
        ' predefined total, nothing is created.
        If codigoOutro <= nroOcorrPreDef Then
            objOcorr = New o77Ocorrencia
            For I = codigoOutro To nroOcorrPreDef
                With objOcorr
                    ' Predefined numbers from 50 up are moved 550 higher (50 becomes 600), so that
                    ' they never collide with user codes, which start at 50 and stay below 550.
                    If I >= 50 Then
                        codigo = I + 550 'parametro para gerar as ocorrencias 50, 51, 52...
                    Else
                        codigo = I
                    End If

                    .Codigo = codigo
                    .Descricao = objOcorr.GetNomeOcorrPreDefinida(codigo)
                    .Opcional = 0
                    .Duracao = 0
                    .CodRubrica = 0
                    .CausaExcecao = 0
                    ' XXX and XX are the generic markers for "any union" and "any person type";
                    ' the loaders read them back as "no filter".
                    .Sindicato = "XXX"
                    .TpPessoa = "XX"
                    .VeNoPortal = 0
                    ' Salva looks the key up with BuscaChave first, so an existing generic row
                    ' with this code is updated instead of duplicated.
                    Salva(objOcorr)
                End With
            Next
            VBLibrary.VB6Methods.DoEvents6()
        End If
        objSet.Close()
        objSet = Nothing

        ' Second pass: each absence type becomes an occurrence in the 551–599 band.
        sSQL = "Select * from tipo_afastamento order by tafTipoAfastamento"

        With oSQL
            If .CR_Traduz(sSQL, True) Then
                objSet = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "Consiste", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr, Nothing)
            End If
        End With
        While Not objSet.EOF
            ' Both bounds are exclusive, so types 50 and 100 or above are skipped. Worked example:
            ' type 60 gives I = 560. Val returns 0 for a non-numeric type, which then fails the
            ' test.
            If Val(objSet.Fields("tafTipoAfastamento").Value) > 50 And Val(objSet.Fields("tafTipoAfastamento").Value) < 100 Then
                I = 500 + Val(objSet.Fields("tafTipoAfastamento").Value)
                sSQL = "SELECT * FROM CPA_OCORRENCIA where codigo = " & I
                ' The existence check runs raw SQL, without CR_Traduz, on the connection held by
                ' CR77LibLogin.HSIS rather than on mCnx. It matches on code alone, so a row for
                ' any union or person type blocks the insert.
                With CR77LibLogin.HSIS
                    Dim oSetExiste As ADODB.Recordset = .BDConexao.Execute(sSQL, , 0)
                    Dim bNaoExiste As Boolean = oSetExiste.EOF
                    oSetExiste.Close()
                    If bNaoExiste Then
                        objOcorr = New o77Ocorrencia
                        objOcorr.Codigo = I
                        ' Only the first 40 characters of the absence denomination are kept,
                        ' trimmed.
                        objOcorr.Descricao = Trim(Left(objSet.Fields("tafDenominacao").Value, 40))
                        objOcorr.Opcional = 0
                        objOcorr.Duracao = 0
                        objOcorr.CodRubrica = 0
                        objOcorr.CausaExcecao = 0
                        objOcorr.Sindicato = "XXX"
                        objOcorr.TpPessoa = "XX"
                        objOcorr.VeNoPortal = 0
                        Salva(objOcorr)
                    End If
                End With
            End If
            objSet.MoveNext()
        End While
        VBLibrary.VB6Methods.DoEvents6()
    End Sub

    Public WriteOnly Property OrdemSet() As Short
        Set(ByVal Value As Short)
            mOrdemSet = Value
        End Set
    End Property

    Public ReadOnly Property Ocorrencias() As Collection
        Get
            Ocorrencias = mOcorrencias
        End Get
    End Property

    ''' <summary>
    ''' Collection indexes start at 1. When the last load returned no rows, mOcorrencias is Nothing,
    ''' so Item and Contador fail; check Ocorrencias first.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal pIndice As Short) As o77Ocorrencia
        Get
            Item = mOcorrencias.Item(pIndice)
        End Get
    End Property

    Public ReadOnly Property Contador() As Short
        Get
            Contador = mOcorrencias.Count
        End Get
    End Property

    ''' <summary>
    ''' Loads occurrences from CPA_OCORRENCIA into mOcorrencias. A pCodFinal of 0 or less means no
    ''' upper bound, and an empty pSind or pTpPes is replaced by the XXX/XX marker, which means the
    ''' column is not filtered.
    ''' </summary>
    Public Sub Carrega(ByVal pCodInicial As Short, ByVal pCodFinal As Short, ByVal pSind As String, ByVal pTpPes As String, Optional ByVal pHabilitada As Boolean = False)
        '-----
        ' PADRONIZACAO
        '   SINDICATO
        '   TIPO DE PESSOA
        Dim oOcorr As o77Ocorrencia
        Dim oSet As ADODB.Recordset
        Dim sSQL As String = ""

        oOcorr = New o77Ocorrencia
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Carrega", Nothing, ctErr, Nothing)
        End If
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "Carrega", Nothing, ctErr, Nothing)

        oSet = New ADODB.Recordset
        ' The previous collection is dropped before the query runs, so a failed or empty load
        ' never leaves stale items behind.
        If Not mOcorrencias Is Nothing Then mOcorrencias = Nothing
        If pSind = "" Then
            pSind = "XXX"
        End If
        If pTpPes = "" Then
            pTpPes = "XX"
        End If
        Err.Clear()

        sSQL = "SELECT * FROM CPA_OCORRENCIA"
        ' A start of exactly 50 is the user-code range, so the query is capped below 550 to leave
        ' out the absence-type codes (551–599) and the shifted predefined codes (600 and up). Any
        ' other start has no such cap.
        If pCodInicial = 50 Then
            sSQL = sSQL & " WHERE Codigo >= " & CStr(pCodInicial) & " and codigo < 550"
        Else
            sSQL = sSQL & " WHERE Codigo >= " & CStr(pCodInicial)
        End If
        If pCodFinal > 0 Then
            sSQL = sSQL & " AND Codigo <= " & CStr(pCodFinal)
        End If
        If pSind <> "XXX" Then
            ' The text is inserted as a literal directly into the SQL, so single quotes are
            ' doubled here; the other methods instead wrap values in the $[...] marker for
            ' CR_Traduz.
            sSQL = sSQL & " AND Sindicato = '" & Replace(pSind, "'", "''") & "'"
        End If
        If pTpPes <> "XX" Then
            sSQL = sSQL & " AND TpPessoa = '" & Replace(pTpPes, "'", "''") & "'"
        End If
        'Alteração para considerar apenas cadastros habilitados
        If pHabilitada Then
            ' Habilitado = 0 selects enabled rows (see the comment in OcorrenciasAssociadas), so
            ' the column holds a "disabled" flag, which Desabilitada mirrors.
            sSQL = sSQL & " AND Habilitado = 0"
        End If

        ' Within each code, the order of union and person-type rows depends on the database class
        ' held by CR77LibLogin.HSIS and on oRegParam.TipoAbragOcor. Values 0 and 2 group rows by
        ' union first; any other value groups them by person type first.
        If CR77LibLogin.HSIS.BDClasse = 1 Then
            If oRegParam.TipoAbragOcor = 0 Or oRegParam.TipoAbragOcor = 2 Then
                sSQL = sSQL & " ORDER BY Codigo, Sindicato, (case  when TPPESSOA = 'XX' then 0  else 1 end)"
            Else
                sSQL = sSQL & " ORDER BY Codigo, TpPessoa desc, Sindicato"
            End If
        Else
            If oRegParam.TipoAbragOcor = 0 Or oRegParam.TipoAbragOcor = 2 Then
                sSQL = sSQL & " ORDER BY Codigo, Sindicato desc, TpPessoa desc"
            Else
                sSQL = sSQL & " ORDER BY Codigo, TpPessoa desc, Sindicato desc"
            End If
        End If

        With oSQL
            If .CR_Traduz(sSQL, True) Then
                oSet = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "Carrega", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr, Nothing)
            End If
        End With
        VBLibrary.VB6Methods.DoEvents6()

        If Not oSet.EOF Then
            mOcorrencias = New Collection
            While Not oSet.EOF
                oOcorr = New o77Ocorrencia
                With oOcorr
                    ' Prefixing 0 with & turns a null column into "0" and a value such as 12 into
                    ' "012". Option Strict Off then converts the string back to a number, so nulls
                    ' load as 0; the "" prefixes below load null text as empty.
                    .Codigo = 0 & oSet.Fields("Codigo").Value
                    .Descricao = "" & oSet.Fields("Descricao").Value
                    .Opcional = 0 & oSet.Fields("Opcional").Value
                    .Duracao = 0 & oSet.Fields("Duracao").Value
                    .CodRubrica = 0 & oSet.Fields("CodRubrica").Value
                    .CausaExcecao = 0 & oSet.Fields("CausaExcecao").Value
                    .Sindicato = "" & oSet.Fields("Sindicato").Value
                    .TpPessoa = "" & oSet.Fields("TpPessoa").Value
                    .VeNoPortal = 0 & oSet.Fields("VisNoPortal").Value
                    ' Generic predefined rows (codes below 50 or from 550 up with XXX/XX) are
                    ' always shown as enabled, whatever their stored Habilitado value.
                    If (.Codigo < 50 Or .Codigo >= 550) And .Sindicato = "XXX" And .TpPessoa = "XX" Then
                        .Desabilitada = 0
                    Else
                        .Desabilitada = 0 & oSet.Fields("Habilitado").Value
                    End If
                End With
                mOcorrencias.Add(oOcorr)
                oSet.MoveNext()
                VBLibrary.VB6Methods.DoEvents6()
            End While
            VBLibrary.VB6Methods.DoEvents6()
        End If
        oSet.Close()
        oSet = Nothing
    End Sub

    ''' <summary>
    ''' Loads the station's working copy from CPA_OCORRENCIA_TMP into mOcorrencias using the same
    ''' filters as Carrega, but without the 550 cap, the enabled filter, VeNoPortal or Desabilitada.
    ''' </summary>
    Public Sub CarregaDetalhe(ByVal pCodInicial As Short, ByVal pCodFinal As Short, ByVal pSind As String, ByVal pTpPes As String)
        '-----
        ' PADRONIZACAO
        '   SINDICATO
        '   TIPO DE PESSOA
        Dim oOcorr As o77Ocorrencia
        Dim sSQL As New System.Text.StringBuilder

        oOcorr = New o77Ocorrencia
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Carrega", Nothing, ctErr, Nothing)
        End If
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "Carrega", Nothing, ctErr, Nothing)

        mDset = Nothing
        mDset = New ADODB.Recordset
        If Not mOcorrencias Is Nothing Then mOcorrencias = Nothing
        If pSind = "" Then
            pSind = "XXX"
        End If
        If pTpPes = "" Then
            pTpPes = "XX"
        End If
        Err.Clear()

        sSQL.Clear()
        sSQL.Append("SELECT Codigo, Descricao, Opcional, Duracao, CodRubrica, CausaExcecao, Sindicato, TpPessoa FROM CPA_OCORRENCIA_TMP")

        ' The % and $[...] markers are left for CR_Traduz to turn into the final numeric and text
        ' literals of the generated SQL.
        sSQL.Append(" WHERE Codigo >= %" & pCodInicial)

        If pCodFinal > 0 Then
            sSQL.Append(" AND Codigo <= %" & pCodFinal)
        End If
        If pSind <> "XXX" Then
            sSQL.Append(" AND Sindicato = $[" & pSind & "]")
        End If
        If pTpPes <> "XX" Then
            sSQL.Append(" AND TpPessoa = $[" & pTpPes & "]")
        End If

        ' Rows are limited to the current workstation number from CR77LibLogin.HSIS, so each
        ' station sees only its own temporary rows.
        sSQL.Append(" AND NroEstacao =%" & CR77LibLogin.HSIS.NroEstacao)
        sSQL.Append(" ORDER BY Codigo, Sindicato desc, TpPessoa desc")

        With oSQL
            If .CR_Traduz(sSQL.ToString, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "Carrega", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr, Nothing)
            End If
        End With

        If Not mDset.EOF Then
            mOcorrencias = New Collection
            While Not mDset.EOF
                oOcorr = New o77Ocorrencia
                oOcorr.Codigo = 0 & mDset.Fields("Codigo").Value
                oOcorr.Descricao = "" & mDset.Fields("Descricao").Value
                oOcorr.Opcional = 0 & mDset.Fields("Opcional").Value
                oOcorr.Duracao = 0 & mDset.Fields("Duracao").Value
                oOcorr.CodRubrica = 0 & mDset.Fields("CodRubrica").Value
                oOcorr.CausaExcecao = 0 & mDset.Fields("CausaExcecao").Value
                oOcorr.Sindicato = "" & mDset.Fields("Sindicato").Value
                oOcorr.TpPessoa = "" & mDset.Fields("TpPessoa").Value

                mOcorrencias.Add(oOcorr)
                mDset.MoveNext()
                VBLibrary.VB6Methods.DoEvents6()
            End While
        End If
        ' The recordset is closed and released, so mDset holds nothing between calls.
        mDset.Close()
        mDset = Nothing
    End Sub

    ''' <summary>
    ''' Same query and load as CarregaDetalhe, and it also fills mOcorrencias. The returned object
    ''' is the last row read in ORDER BY order, or an empty new o77Ocorrencia when no row matches.
    ''' </summary>
    Public Function CarregaDetalheNew(ByVal pCodInicial As Short, ByVal pCodFinal As Short, ByVal pSind As String, ByVal pTpPes As String) As o77Ocorrencia
        '-----
        ' PADRONIZACAO
        '   SINDICATO
        '   TIPO DE PESSOA
        Dim oOcorr As New o77Ocorrencia
        Dim sSQL As New System.Text.StringBuilder

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Carrega", Nothing, ctErr, Nothing)
        End If
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "Carrega", Nothing, ctErr, Nothing)

        mDset = Nothing
        mDset = New ADODB.Recordset
        If Not mOcorrencias Is Nothing Then mOcorrencias = Nothing
        If pSind = "" Then
            pSind = "XXX"
        End If
        If pTpPes = "" Then
            pTpPes = "XX"
        End If
        Err.Clear()

        sSQL.Clear()
        sSQL.Append("SELECT Codigo, Descricao, Opcional, Duracao, CodRubrica, CausaExcecao, Sindicato, TpPessoa " & _
                                                              " FROM CPA_OCORRENCIA_TMP")

        sSQL.Append(" WHERE Codigo >= %" & pCodInicial)

        If pCodFinal > 0 Then
            sSQL.Append(" AND Codigo <= %" & pCodFinal)
        End If
        If pSind <> "XXX" Then
            sSQL.Append(" AND Sindicato = $[" & pSind & "]")
        End If
        If pTpPes <> "XX" Then
            sSQL.Append(" AND TpPessoa = $[" & pTpPes & "]")
        End If

        sSQL.Append(" AND NroEstacao = %" & CR77LibLogin.HSIS.NroEstacao)
        sSQL.Append(" ORDER BY Codigo, Sindicato desc, TpPessoa desc")

        With oSQL
            If .CR_Traduz(sSQL.ToString, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "Carrega", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr, Nothing)
            End If
        End With

        If Not mDset.EOF Then
            mOcorrencias = New Collection
            While Not mDset.EOF
                oOcorr = New o77Ocorrencia
                oOcorr.Codigo = 0 & mDset.Fields("Codigo").Value
                oOcorr.Descricao = "" & mDset.Fields("Descricao").Value
                oOcorr.Opcional = 0 & mDset.Fields("Opcional").Value
                oOcorr.Duracao = 0 & mDset.Fields("Duracao").Value
                oOcorr.CodRubrica = 0 & mDset.Fields("CodRubrica").Value
                oOcorr.CausaExcecao = 0 & mDset.Fields("CausaExcecao").Value
                oOcorr.Sindicato = "" & mDset.Fields("Sindicato").Value
                oOcorr.TpPessoa = "" & mDset.Fields("TpPessoa").Value

                mOcorrencias.Add(oOcorr)
                mDset.MoveNext()
                VBLibrary.VB6Methods.DoEvents6()
            End While
        End If
        mDset.Close()
        mDset = Nothing

        Return oOcorr
    End Function

    ''' <summary>
    ''' Looks up one occurrence by code alone. When several union or person-type variants share the
    ''' code, the first row the database returns is used. When none exists, an empty new object
    ''' comes back, and Desabilitada is never filled.
    ''' </summary>
    Public Function BuscaOcorrencia(ByVal pCodigo As Short) As o77Ocorrencia
        '------
        ' PADRONIZACAO
        '   SINDICATO
        '   TIPO DE PESSOA
        Dim oSet As ADODB.Recordset
        Dim sSQL As String = ""
        Dim oOcorr As o77Ocorrencia

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "BuscaOcorrencia", Nothing, ctErr, Nothing)
        End If
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "BuscaOcorrencia", Nothing, ctErr, Nothing)

        Err.Clear()

        oOcorr = New o77Ocorrencia
        sSQL = "SELECT * FROM CPA_OCORRENCIA"
        sSQL = sSQL & " WHERE Codigo = %" & pCodigo
        With oSQL
            If .CR_Traduz(sSQL, False) Then
                oSet = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "BuscaOcorrencia", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr, Nothing)
            End If
        End With

        If Not oSet.EOF Then
            oOcorr.Codigo = 0 & oSet.Fields("Codigo").Value
            oOcorr.Descricao = "" & oSet.Fields("Descricao").Value
            oOcorr.Opcional = 0 & oSet.Fields("Opcional").Value
            oOcorr.Duracao = 0 & oSet.Fields("Duracao").Value
            oOcorr.CodRubrica = 0 & oSet.Fields("CodRubrica").Value
            oOcorr.CausaExcecao = 0 & oSet.Fields("CausaExcecao").Value
            oOcorr.Sindicato = "" & oSet.Fields("Sindicato").Value
            oOcorr.TpPessoa = "" & oSet.Fields("TpPessoa").Value
            oOcorr.VeNoPortal = 0 & oSet.Fields("VisNoPortal").Value
        End If
        oSet.Close()
        oSet = Nothing
        BuscaOcorrencia = oOcorr
    End Function

    ''' <summary>
    ''' Writes one occurrence. The key is Codigo, Sindicato and TpPessoa, so the same code can exist
    ''' once per union and person-type combination.
    ''' </summary>
    Public Sub Salva(ByVal pObjeto As o77Ocorrencia)
        'Valida - Nao feito pois validacao eh baseada no sindicato,
        'tipo de pessoa e data vigencia, que serao feitas no DB
        '----
        ' PADRONIZACAO
        '   SINDICATO
        '   TIPO DE PESSOA
        Dim sSQL As New System.Text.StringBuilder

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Inclui", Nothing, ctErr, Nothing)
        End If
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "Inclui", Nothing, ctErr, Nothing)

        ' BuscaChave also updates L_Main.sDescrAfast and sDescrAfast2, so every Salva call changes
        ' those shared descriptions as a side effect.
        If BuscaChave(pObjeto.Codigo, pObjeto.Sindicato, pObjeto.TpPessoa) Then
            With pObjeto
                sSQL.Clear()
                sSQL.Append("UPDATE CPA_OCORRENCIA SET ")
                ' The closing bracket of this $[...] marker starts the next Append, so the pieces
                ' must be kept together when fields are reordered.
                sSQL.Append("Descricao =$[" & .Descricao)
                sSQL.Append("],CodRubrica = %" & .CodRubrica)
                sSQL.Append(",Opcional = %" & .Opcional)
                sSQL.Append(",Duracao = %" & .Duracao)
                sSQL.Append(",CausaExcecao = %" & .CausaExcecao)
                sSQL.Append(",VisNoPortal = %" & .VeNoPortal)
                ' Desabilitada is written to the Habilitado column, where 0 means enabled.
                sSQL.Append(",Habilitado = %" & .Desabilitada)
                sSQL.Append(" WHERE Codigo = %" & .Codigo)
                sSQL.Append(" AND Sindicato = $[" & .Sindicato & "]")
                sSQL.Append(" AND TpPessoa = $[" & .TpPessoa & "]")
            End With
        Else
            With pObjeto
                sSQL.Clear()
                sSQL.Append("INSERT INTO CPA_OCORRENCIA(")
                sSQL.Append("Codigo,")
                sSQL.Append("Sindicato,")
                sSQL.Append("TpPessoa,")
                sSQL.Append("Descricao,")
                sSQL.Append("Opcional,")
                sSQL.Append("Duracao,")
                sSQL.Append("CodRubrica,")
                sSQL.Append("CausaExcecao,")
                sSQL.Append("VisNoPortal,")
                sSQL.Append("Habilitado)")
                sSQL.Append(" VALUES (")
                sSQL.Append("%" & .Codigo & ",")
                sSQL.Append("$[" & .Sindicato & "],")
                sSQL.Append("$[" & .TpPessoa & "],")
                sSQL.Append("$[" & .Descricao & "],")
                sSQL.Append("%" & .Opcional & ",")
                sSQL.Append("%" & .Duracao & ",")
                sSQL.Append("%" & .CodRubrica & ",")
                sSQL.Append("%" & .CausaExcecao & ",")
                sSQL.Append("%" & .VeNoPortal & ",")
                sSQL.Append("%" & .Desabilitada & ")")
            End With
        End If

        With oSQL
            If .CR_Traduz(((sSQL.ToString)), False) Then
                mCnx.Execute(.CR_SQLGerado, , ADODB.CommandTypeEnum.adCmdUnspecified)
            Else
                Err.Raise(1019, ctObj & "Inclui", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr, Nothing)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Returns True when a row with exactly this code, union and person type exists. Callers must
    ''' pass the real XXX/XX markers, because empty strings are not replaced here.
    ''' </summary>
    Public Function BuscaChave(ByVal pCodigo As Short, ByVal pSind As String, ByVal pTpPes As String) As Boolean
        '------
        ' PADRONIZACAO
        '   SINDICATO
        '   TIPO DE PESSOA
        Dim oSet As ADODB.Recordset
        Dim sSQL As New System.Text.StringBuilder

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "BuscaChave", Nothing, ctErr, Nothing)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "BuscaChave", Nothing, ctErr, Nothing)
        End If

        sSQL.Clear()
        sSQL.Append("SELECT Descricao FROM CPA_OCORRENCIA")
        sSQL.Append(" WHERE Codigo = %" & pCodigo)
        sSQL.Append(" AND Sindicato = $[" & pSind & "]")
        sSQL.Append(" AND TpPessoa = $[" & pTpPes & "]")

        With oSQL
            If .CR_Traduz(sSQL.ToString, False) Then
                oSet = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "BuscaChave", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr, Nothing)
            End If
        End With

        ' A miss clears both shared descriptions. On a hit, the first hit fills
        ' L_Main.sDescrAfast, and later hits go to sDescrAfast2 until a miss clears them again.
        If oSet.EOF Then
            BuscaChave = False
            L_Main.sDescrAfast = ""
            sDescrAfast2 = ""
        Else
            BuscaChave = True
            If L_Main.sDescrAfast = "" Then
                L_Main.sDescrAfast = oSet.Fields("Descricao").Value
            Else
                sDescrAfast2 = oSet.Fields("Descricao").Value
            End If
        End If
        oSet.Close()
        oSet = Nothing
    End Function

    ''' <summary>
    ''' Suggests the next free user code, which is always at least 50 and looks only at codes below
    ''' 550.
    ''' </summary>
    Public Function Proximo() As Integer
        Dim sSQL As String = ""
        Dim oSet As ADODB.Recordset
        Dim iCodigo As Short

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Proximo", Nothing, ctErr, Nothing)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Proximo", Nothing, ctErr, Nothing)
        End If
        'elimina as ocorrencias pre definidas
        iCodigo = 50
        sSQL = "SELECT MAX(Codigo) as M FROM CPA_OCORRENCIA where codigo < %550"

        With oSQL
            If .CR_Traduz(sSQL, False) Then
                oSet = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "Proximo", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr, Nothing)
            End If
        End With

        ' Worked examples: a maximum of 72 gives 73; a maximum of 10 gives 11, which is raised to
        ' 50; an empty table returns a null MAX and gives 50.
        If Not oSet.EOF Then
            If IsDBNull(oSet.Fields("m").Value) Then
                iCodigo = 50
            Else
                iCodigo = oSet.Fields("m").Value + 1
                If iCodigo < 50 Then iCodigo = 50
            End If
        End If
        oSet.Close()
        oSet = Nothing
        Proximo = iCodigo
    End Function

    ''' <summary>
    ''' Counts the occurrences whose CodRubrica is nonzero. The result is taken from that count when
    ''' it is zero and is False in every other branch.
    ''' </summary>
    Public Function TemOcorrenciaSemRubrica() As Boolean
        '----
        ' PADRONIZACAO
        '   SINDICATO
        '   TIPO DE PESSOA
        Dim oSet As ADODB.Recordset
        Dim sSQL As String = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "TemOcorrenciaSemRubrica", Nothing, ctErr, Nothing)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "TemOcorrenciaSemRubrica", Nothing, ctErr, Nothing)
        End If

        sSQL = "SELECT count(Codigo) as C FROM CPA_OCORRENCIA"
        sSQL = sSQL & " WHERE CodRubrica <> %0"

        With oSQL
            If .CR_Traduz(sSQL, False) Then
                oSet = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "TemOcorrenciaSemRubrica", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr, Nothing)
            End If
        End With

        If oSet.EOF Then
            TemOcorrenciaSemRubrica = False
        ElseIf Val(0 & oSet.Fields("c").Value) = 0 Then
            TemOcorrenciaSemRubrica = oSet.Fields("c").Value
        Else
            TemOcorrenciaSemRubrica = False
        End If
        oSet.Close()
        oSet = Nothing
    End Function

    ''' <summary>
    ''' Returns the enabled occurrences linked to one rubric, ordered by code. Only Codigo,
    ''' Descricao, Sindicato and TpPessoa are filled, and an empty Collection, never Nothing, comes
    ''' back when there are none.
    ''' </summary>
    Public Function OcorrenciasAssociadas(ByVal pCodRubrica As Short) As Collection
        '----
        ' METODO COM-DEFEITO :
        '   SEM ADEQUACAO DO MESmO
        Dim oSet As ADODB.Recordset
        Dim sSQL As String = ""
        Dim oOcorr As o77Ocorrencia
        Dim oCollection As New Collection

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "OcorrenciasAssociadas", Nothing, ctErr, Nothing)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "OcorrenciasAssociadas", Nothing, ctErr, Nothing)
        End If

        sSQL = "SELECT O.*  FROM CPA_OCORRENCIA O"
        sSQL = sSQL & " WHERE O.CodRubrica = %" & pCodRubrica
        sSQL = sSQL & " and Habilitado = %0" 'soh pode ser associada se ocorrencia for Habilitada
        sSQL = sSQL & " ORDER BY O.Codigo"

        With oSQL
            If .CR_Traduz(sSQL, False) Then
                oSet = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "OcorrenciasAssociadas", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr, Nothing)
            End If
        End With

        ' These fields are assigned without the 0/"" prefix used elsewhere, so null columns are
        ' not replaced by 0 or an empty string here.
        While Not oSet.EOF
            oOcorr = New o77Ocorrencia
            oOcorr.Codigo = oSet.Fields("Codigo").Value
            oOcorr.Descricao = oSet.Fields("Descricao").Value
            oOcorr.Sindicato = oSet.Fields("Sindicato").Value
            oOcorr.TpPessoa = oSet.Fields("TpPessoa").Value
            oCollection.Add(oOcorr)
            oSet.MoveNext()
            VBLibrary.VB6Methods.DoEvents6()
        End While
        oSet.Close()
        oSet = Nothing
        OcorrenciasAssociadas = oCollection
    End Function

    Private Sub Class_Initialize_VB6()
    End Sub

    ''' <summary>
    ''' Drops the references to the recordset and the connection; the connection is not closed here,
    ''' so its owner still controls it.
    ''' </summary>
    Private Sub Class_Terminate_VB6()
        On Error Resume Next
        mDset = Nothing
        mCnx = Nothing
        On Error GoTo 0
    End Sub

    ' Rotina referente ao projeto AFAStamento do INSS
    Public Function OcorrenciasRubricas() As Collection
        '----
        ' METODO COM-DEFEITO :
        '   SEM ADEQUACAO DO MESmO
        Dim oSet As ADODB.Recordset
        Dim sSQL As String = ""
        Dim oOcorr As o77Ocorrencia
        Dim oCollection As New Collection

        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "OcorrenciasRubricas", Nothing, ctErr, Nothing)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "OcorrenciasRubricas", Nothing, ctErr, Nothing)
        End If

        ' Lists each distinct rubric used by any occurrence, limited to company code 000. Each
        ' result is an o77Ocorrencia that carries only CodRubrica and the rubric's name in
        ' Descricao.
        sSQL = "SELECT DISTINCT R.RUBCODIGORUBRICA, R.RUBDENOMINACAO "
        sSQL = sSQL & " FROM CPA_OCORRENCIA C, RUBRICA R"
        sSQL = sSQL & " WHERE C.CodRubrica = R.RUBCODIGORUBRICA"
        sSQL = sSQL & " AND R.RUBCODEMPRESA = $[000]"
        sSQL = sSQL & " ORDER BY R.RUBCODIGORUBRICA"

        With oSQL
            If .CR_Traduz(sSQL, False) Then
                oSet = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "OcorrenciasRubricas", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr, Nothing)
            End If
        End With

        While Not oSet.EOF
            oOcorr = New o77Ocorrencia
            oOcorr.CodRubrica = oSet.Fields("rubCodigoRubrica").Value
            oOcorr.Descricao = oSet.Fields("rubDenominacao").Value
            oCollection.Add(oOcorr)
            oSet.MoveNext()
            VBLibrary.VB6Methods.DoEvents6()
        End While
        oSet.Close()
        oSet = Nothing
        OcorrenciasRubricas = oCollection
    End Function

    Public Sub New()
        MyBase.New()
        mCnx = Nothing
        mDset = Nothing
        ' -1 marks the database type as unset; it stays that way until BDClasse is assigned, and
        ' the query methods raise 1020 until then.
        mTipoBanco = -1
        ' SIS_TIPO_BANCO_NAO_ESPECIFICADO
        Class_Initialize_VB6()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' The disposing flag is ignored; both Dispose and any direct call run the same reference
    ''' cleanup in Class_Terminate_VB6.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        Class_Terminate_VB6()
    End Sub
End Class
