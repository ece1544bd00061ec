Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6ArrayMethods
Imports VBLibrary.VB6Support

Friend Class o77CadMovimentoApurado
	
	''' <summary>
	''' ctObj is not read by any member of this class; error sources below are built from literal
	''' strings instead.
	''' </summary>
	Const ctObj As String = "o77MovimentoApurado"
	''' <summary>
	''' Every Err.Raise below passes ctErr as its fourth argument, the HelpFile slot of Err.Raise.
	''' </summary>
	Const ctErr As String = "HUMANUS"
	
	''' <summary>
	''' Shared by every member except JaExisteMovimento and fSindicatoNumerico, which query
	''' HSIS.BDConexao instead; each public member that uses mCnx raises error 1002 when it is
	''' Nothing.
	''' </summary>
	Private mCnx As ADODB.Connection
	''' <summary>
	''' Each public member that uses mCnx raises error 1020 only when this holds -1; a class that
	''' never had BDClasse set keeps 0 and passes that check.
	''' </summary>
	Private mTipoBanco As Short
	
	Public WriteOnly Property BDClasse() As Short
		Set(ByVal Value As Short)
			mTipoBanco = Value
		End Set
	End Property
	
	''' <summary>
	''' The getter returns the stored reference, so callers and this class act on the same ADODB
	''' connection.
	''' </summary>
	Public Property BDConexao() As ADODB.Connection
		Get
			BDConexao = mCnx
		End Get
		Set(ByVal Value As ADODB.Connection)
			' The freshly created connection is replaced on the next line, so mCnx ends up
			' referring to the caller's object rather than to a copy.
			mCnx = New ADODB.Connection
			mCnx = Value
		End Set
	End Property
	
	''' <summary>
	''' Deletes every apurado row for one person in one competence; a zero in either argument makes
	''' the call do nothing, so it can never widen into a delete by a single key.
	''' </summary>
	Public Sub LimpaMovimento(ByVal pCompet As Integer, ByVal pIUP As Integer)
		Dim mSql As String
		
		mSql = ""
		
		If mCnx Is Nothing Then
			Err.Raise(1002, "o77MovimentoApuradoLimpaMovimento", vbNullString, ctErr, vbNullString)
		End If
		
		If mTipoBanco = -1 Then
			Err.Raise(1020, "o77MovimentoApuradoLimpaMovimento", vbNullString, ctErr, vbNullString)
		End If
		
		If pCompet = 0 Or pIUP = 0 Then
		Else
			' The % and $[ ] markers here and in later queries are passed to oSQL.CR_Traduz, whose
			' CR_SQLGerado text is what actually runs; on failure error 1019 carries CR_MsgErro
			' plus that text.
			mSql = "DELETE FROM CPA_MOVIMENTO_APURADO WHERE Competencia =%" & pCompet & " AND CodPessoa =%" & pIUP
			
			With oSQL
				If .CR_Traduz(mSql, False) Then
					mCnx.Execute(.CR_SQLGerado)
				Else
					Err.Raise(1019, "o77MovimentoApuradoLimpaMovimento", .CR_MsgErro & Chr(13) & Chr(10) & .CR_SQLGerado, ctErr, vbNullString)
				End If
			End With
		End If
	End Sub
	
	''' <summary>
	''' Upserts one row keyed by person, competence, rubric and lotação; pModo decides how an
	''' existing row is changed, while a missing row is always inserted with pMovim's values as
	''' given.
	''' </summary>
	Public Sub Salva(ByRef pMovim As o77MovimentoApurado, ByVal pModo As crEnumModoGravacaoMovim)
		Dim mRs As ADODB.Recordset
		Dim mSql As String
		
		mSql = ""
		
		If mCnx Is Nothing Then
			Err.Raise(1002, "o77MovimentoApuradoSalva", vbNullString, ctErr, vbNullString)
		End If
		
		If mTipoBanco = -1 Then
			Err.Raise(1020, "o77MovimentoApuradoSalva", vbNullString, ctErr, vbNullString)
		End If
		
		' An empty lotação is replaced by String6(17, "X") on pMovim itself (it is ByRef), so the
		' lookup, the insert and the update all use the same non-empty key value and the caller
		' sees the change.
		If pMovim.CodLotacao = "" Then
			pMovim.CodLotacao = String6(17, "X")
		End If
		mSql = "SELECT * FROM CPA_MOVIMENTO_APURADO WHERE CodPessoa =%" & pMovim.CodPessoa & " AND Competencia =%" & pMovim.Competencia & " AND CodRubrica =%" & pMovim.CodRubrica & " AND CodLotacao =$[" & pMovim.CodLotacao & "]"
		With oSQL
			If .CR_Traduz(mSql, False) Then
				mRs = mCnx.Execute(.CR_SQLGerado, , 0)
			Else
				Err.Raise(1019, "o77MovimentoApuradoSalva", .CR_MsgErro & Chr(13) & Chr(10) & .CR_SQLGerado, ctErr, vbNullString)
			End If
		End With
		Dim mCadHor As o77CadHorario
		Dim mHorNew As String
		Dim mHorOld As Double
		
		mCadHor = New o77CadHorario
		
		mHorNew = ""
		' No matching row means a plain INSERT; pModo is ignored in that case, so the first crSoma
		' or crSubtrai for a key simply stores the given Referencia and Valor.
		If mRs.EOF Then
			mSql = "INSERT INTO CPA_MOVIMENTO_APURADO (CodPessoa, Competencia, CodRubrica, CodLotacao, Referencia, Valor) VALUES (%" & pMovim.CodPessoa & ",%" & pMovim.Competencia & ",%" & pMovim.CodRubrica & ",$[" & pMovim.CodLotacao & "],#" & pMovim.Referencia & ",#" & pMovim.Valor & ")"
		Else
			' Referencia is read both as a Double here and, in the crSoma branch, reformatted as
			' text, because it holds hours and minutes in the form h.mm rather than a decimal
			' fraction of an hour.
			mHorOld = mRs.Fields.Item("Referencia").Value
			If pModo = crEnumModoGravacaoMovim.crSoma Then
				mHorNew = FncSomarHoras(Replace(Format6(mRs.Fields.Item("Referencia").Value, "00.00", 0, 0), ",", ":"), Replace(Format6(pMovim.Referencia, "00.00", 0, 0), ",", ":"))
				mSql = "UPDATE CPA_MOVIMENTO_APURADO SET"
				mSql = mSql & " Referencia = #" & Replace(CStr(mHorNew), ":", ",")
				' Valor is added in SQL to the stored value, while Referencia is overwritten with
				' the total computed in VB.
				mSql = mSql & " ,Valor = Valor + #" & pMovim.Valor
			Else
				' crSubtrai subtracts the new Referencia numerically and clamps at 0 (stored 1.30
				' minus 2.00 gives 0), but Valor is replaced rather than subtracted; any other
				' mode replaces both columns.
				If pModo = crEnumModoGravacaoMovim.crSubtrai Then
					mHorOld = mHorOld - pMovim.Referencia
					If mHorOld < 0 Then
						mHorOld = 0
					End If
					mSql = "UPDATE CPA_MOVIMENTO_APURADO SET Referencia = #" & mHorOld & ",Valor = #" & pMovim.Valor
				Else
					mSql = "UPDATE CPA_MOVIMENTO_APURADO SET Referencia = #" & pMovim.Referencia & ",Valor = #" & pMovim.Valor
				End If
			End If
			mSql = mSql & " WHERE CodPessoa =%" & pMovim.CodPessoa & " AND Competencia =%" & pMovim.Competencia & " AND CodRubrica =%" & pMovim.CodRubrica & " AND CodLotacao =$[" & pMovim.CodLotacao & "]"
		End If
		' The lookup recordset is closed before the write runs on the same connection.
		mRs.Close()
		With oSQL
			If .CR_Traduz(mSql, False) Then
				mCnx.Execute(.CR_SQLGerado)
			Else
				Err.Raise(1019, "o77MovimentoApuradoSalva", .CR_MsgErro & Chr(13) & Chr(10) & .CR_SQLGerado, ctErr, vbNullString)
			End If
		End With
	End Sub
	
	''' <summary>
	''' Removes one rubric for a person and competence across all lotações; unlike LimpaMovimento it
	''' does not skip zero arguments.
	''' </summary>
	Public Sub RemoveRubrica(ByVal pIUP As Integer, ByVal pCompet As Integer, ByVal pRubrica As Short)
		Dim mSql As String

		mSql = ""
		
		If mCnx Is Nothing Then
			Err.Raise(1002, "o77MovimentoApuradoRemoveRubrica", vbNullString, ctErr, vbNullString)
		End If
		
		If mTipoBanco = -1 Then
			Err.Raise(1020, "o77MovimentoApuradoRemoveRubrica", vbNullString, ctErr, vbNullString)
		End If

		mSql = "DELETE FROM CPA_MOVIMENTO_APURADO WHERE CodPessoa =%" & pIUP & " AND Competencia =%" & pCompet & " AND CodRubrica =%" & pRubrica
			
		With oSQL
			If .CR_Traduz(mSql, False) Then
				mCnx.Execute(.CR_SQLGerado)
			Else
				Err.Raise(1019, "o77MovimentoApuradoRemoveRubrica", .CR_MsgErro & Chr(13) & Chr(10) & .CR_SQLGerado, ctErr, vbNullString)
			End If
		End With
	End Sub
	
	''' <summary>
	''' Returns one o77MovimentoApurado per apurado row of the competence, joined to rubric names
	''' and person data, restricted to the current HSIS.CodEmpresa and narrowed by the optional
	''' filters below.
	''' </summary>
	Public Function Carrega(ByVal pCompet As Integer, ByVal pCracha As String, ByVal pCodRub As String, ByVal pTpPes As String, Optional ByVal pFilial As String = "", Optional ByVal pLotacao As String = "", Optional ByVal pIncluiDem As Boolean = False) As Collection
		Dim mRs As ADODB.Recordset
		Dim mSql As String
		Dim mLista() As String
		Dim mCont As Short
		
		Carrega = New Collection
		Dim Item As o77MovimentoApurado
		
		mSql = ""
		
		If mCnx Is Nothing Then
			Err.Raise(1002, "o77MovimentoApuradoCarrega", vbNullString, ctErr, vbNullString)
		End If
		
		If mTipoBanco = -1 Then
			Err.Raise(1020, "o77MovimentoApuradoCarrega", vbNullString, ctErr, vbNullString)
		End If
		
		mSql = "SELECT M.* , R.RUBDENOMINACAO"
		mSql = mSql & " FROM CPA_MOVIMENTO_APURADO M, RUBRICA R, CPA_PESSOA P, PESSOA_PESS PP, MATRICULA_EXTERNA MT, PESSOA_FUNC PF"
		mSql = mSql & " Where m.CodRubrica = rubCodigoRubrica"
		mSql = mSql & " AND M.CodPessoa = P.CodPessoa"
		mSql = mSql & " AND M.CodPessoa = MT.MTECODPESSOA"
		mSql = mSql & " AND M.CodPessoa = PF.PFUCODPESSOA"
		mSql = mSql & " AND M.CodPessoa = PP.pesCodPessoa"
		
		' Rows whose mteUltSituacao is 3 are excluded unless pIncluiDem is True.
		If pIncluiDem = False Then
			mSql = mSql & " AND MT.mteUltSituacao<>$[3]"
		End If
		
		mSql = mSql & " AND M.Competencia =%" & pCompet
		mSql = mSql & " AND MT.MteCodempresa = $[" & HSIS.CodEmpresa & "]"
		
		' For users with UsrNivel above 0, CR_TipoRestricao picks how filial and lotação are
		' filtered; with restriction 2 the filial list is also added again by the Else branch
		' below, giving two identical conditions.
		If HSIS.UsrNivel > 0 And oModObj.CR_TipoRestricao = 2 Then
			If pFilial <> "" Then
				mSql = mSql & " AND mt.mteNroFilial in list (" & pFilial & ")"
			End If
		End If
		If HSIS.UsrNivel > 0 And oModObj.CR_TipoRestricao = 3 Then
			' Restriction 3 reads pLotacao as pairs of filial and lotação: "1,10,2,20" yields "AND
			' ( mt.mteNroFilial = 1 AND pf.pfuCodLotacao = 10 OR mt.mteNroFilial = 2 AND
			' pf.pfuCodLotacao = 20) ", and pFilial is ignored.
			mLista = Split6(pLotacao, ",", -1, CompareMethod.Binary)
			
			For mCont = 0 To UBound6(mLista, 1)
				If mCont = 0 Then
					mSql = mSql & " AND ("
				Else
					mSql = mSql & " OR "
				End If
				mSql = mSql & " mt.mteNroFilial = " & mLista(mCont)
				mSql = mSql & " AND pf.pfuCodLotacao = " & mLista(mCont + 1)
				' Advancing the counter inside the loop, together with Next, steps through the
				' list two items at a time.
				mCont = mCont + 1
			Next 
			mSql = mSql & ") "
		Else
			If pFilial <> "" Then
				mSql = mSql & " AND MT.MTENROFILIAL IN LIST (" & pFilial & ")"
			End If
			If pLotacao <> "" Then
				mSql = mSql & " AND pf.pfuCodLotacao in list (" & pLotacao & ")"
			End If
		End If
		
		If pCodRub <> "" Then
			mSql = mSql & " AND M.CodRubrica IN LIST (" & pCodRub & ")"
		End If
		
		' A badge filter takes precedence over the person list and person type; with a person list
		' no ORDER BY is appended, otherwise rows come ordered by person and rubric.
		If pCracha <> "" Then
			mSql = mSql & " AND P.Cracha =$[" & pCracha & "]"
			mSql = mSql & " ORDER BY M.CodRubrica"
		Else
			If Not P_sListaCodPessoa = "" Then
				mSql = mSql & " and MT.mteCodPessoa in list (" & P_sListaCodPessoa & ")"
			Else
				If ((Trim(pTpPes) <> "") And (pTpPes <> "TODOS")) Then
					mSql = mSql & " AND PP.pesTipoPessoa in list (" & pTpPes & ")"
				End If
				mSql = mSql & " ORDER BY M.CodPessoa, M.CodRubrica"
			End If
		End If
		
		With oSQL
			If .CR_Traduz(mSql, False) Then
				mRs = mCnx.Execute(.CR_SQLGerado, , 0)
			Else
				Err.Raise(1019, "o77MovimentoApuradoCarrega", .CR_MsgErro & Chr(13) & Chr(10) & .CR_SQLGerado, ctErr, vbNullString)
			End If
		End With
		
		Do While Not mRs.EOF
			Item = New o77MovimentoApurado
			With Item
				.CodPessoa = mRs.Fields.Item("CodPessoa").Value
				.CodRubrica = mRs.Fields.Item("CodRubrica").Value
				' Concatenating with "" turns a Null column into an empty string instead of
				' failing the assignment.
				.NomeRubrica = "" & mRs.Fields.Item("rubDenominacao").Value
				.CodLotacao = "" & mRs.Fields.Item("CodLotacao").Value
				.Referencia = mRs.Fields.Item("Referencia").Value
				.Valor = mRs.Fields.Item("Valor").Value
			End With
			Carrega.Add(Item)
			mRs.MoveNext()
			' DoEvents6 is called after each row so the interface keeps handling events during
			' long loads.
			DoEvents6()
		Loop 
		mRs.Close()
		Item = Nothing
	End Function
	
	''' <summary>
	''' Returns only distinct person codes that have ocorrência rows in the period; pCodRub is not
	''' applied, and each returned item has only CodPessoa set.
	''' </summary>
	Public Function CarregaColabs(ByVal pCompet As Integer, ByVal pCracha As String, ByVal pCodRub As String, ByVal pTpPes As String, Optional ByVal pEmpresa As String = "", Optional ByVal pFilial As String = "", Optional ByVal pLotacao As String = "", Optional ByVal pIncluiDem As Boolean = False, Optional ByVal pCompetIni As Integer = 0, Optional ByVal pCompetFim As Integer = 0, Optional ByVal pIdxIni As Short = 0, Optional ByVal pIdxFim As Short = 0) As Collection
		Dim mRs As ADODB.Recordset
		Dim mSql As String
		Dim mLista(), mListaLot() As String
		Dim mCont, mTam, mCtrl As Short
		
		CarregaColabs = New Collection
		Dim Item As o77MovimentoApurado
		
		mSql = ""
		
		If mCnx Is Nothing Then
			Err.Raise(1002, "o77MovimentoApuradoCarregaColabs", vbNullString, ctErr, vbNullString)
		End If
		
		If mTipoBanco = -1 Then
			Err.Raise(1020, "o77MovimentoApuradoCarregaColabs", vbNullString, ctErr, vbNullString)
		End If
		
		mSql = "SELECT distinct P.CodPessoa"
		mSql = mSql & " FROM CPA_PESSOA P, PESSOA_PESS PP, MATRICULA_EXTERNA MT, PESSOA_FUNC PF, CPA_OCORRENCIA_PONTO CP"
		mSql = mSql & " Where P.CodPessoa = PP.pesCodPessoa"
		mSql = mSql & " AND P.CodPessoa = MT.MTECODPESSOA"
		mSql = mSql & " AND P.CodPessoa = PF.PFUCODPESSOA"
		mSql = mSql & " AND P.CodPessoa = CP.CODPESSOA"
		
		If pIncluiDem = False Then
			mSql = mSql & " AND MT.mteUltSituacao<>$[3]"
		End If
		
		' A positive pCompet selects one competence; otherwise the period spans from index pIdxIni
		' of pCompetIni to index pIdxFim of pCompetFim, e.g. 202301 index 16 onward OR 202302 up
		' to index 15, all inside one parenthesis.
		If pCompet > 0 Then
			mSql = mSql & " AND CP.Competencia =%" & pCompet
		Else
			mSql = mSql & " AND (CP.Competencia =%" & pCompetIni
			mSql = mSql & " AND CP.Indice >=%" & pIdxIni
			mSql = mSql & " OR CP.Competencia =%" & pCompetFim
			mSql = mSql & " AND CP.Indice <=%" & pIdxFim & ")"
		End If
		
		If pCracha <> "" Then
			mSql = mSql & " AND P.Cracha =$[" & pCracha & "]"
		Else
			If Not P_sListaCodPessoa = "" Then
				mSql = mSql & " and MT.mteCodPessoa in list (" & P_sListaCodPessoa & ")"
			Else
				If pFilial <> "" Then
					' Here pFilial is read as pairs of empresa and filial, e.g. "1,5,2,7" becomes
					' (empresa 1 AND filial 5 OR empresa 2 AND filial 7); pEmpresa is used only
					' when pFilial is empty.
					mLista = Split6(pFilial, ",", -1, CompareMethod.Binary)
					mTam = UBound6(mLista, 1)
					
					For mCont = 0 To mTam
						If mCont = 0 Then
							mSql = mSql & " AND ("
						Else
							mSql = mSql & " OR "
						End If
						mSql = mSql & " mt.mteCodempresa = " & mLista(mCont)
						mSql = mSql & " AND mt.MTENROFILIAL = " & mLista(mCont + 1)
						mCont = mCont + 1
					Next 
					mSql = mSql & ") "
				ElseIf pEmpresa <> "" Then 
					mSql = mSql & " AND MT.mteCodempresa IN LIST (" & pEmpresa & ")"
				End If
				If pLotacao <> "" Then
					' Lotações are paired with empresa, like the filial list above, when the user
					' has restriction 3 or P_EmpLotac differs from "000"; otherwise pLotacao is a
					' plain list of lotação codes.
					If (HSIS.UsrNivel > 0 And oModObj.CR_TipoRestricao = 3) Or P_EmpLotac <> "000" Then
						mListaLot = Split6(pLotacao, ",", -1, CompareMethod.Binary)
						mCtrl = UBound6(mListaLot, 1)
						
						For mCont = 0 To mCtrl
							If mCont = 0 Then
								mSql = mSql & " AND ("
							Else
								mSql = mSql & " OR "
							End If
							mSql = mSql & " mt.mteCodempresa = " & mListaLot(mCont)
							mSql = mSql & " AND pf.pfuCodLotacao = " & mListaLot(mCont + 1)
							mCont = mCont + 1
						Next 
						mSql = mSql & ") "
					Else
						mSql = mSql & " AND pf.pfuCodLotacao in list (" & pLotacao & ")"
					End If
				End If
				
				If (Trim(pTpPes) <> "") Then
					mSql = mSql & " AND PP.pesTipoPessoa in list (" & pTpPes & ")"
				End If
			End If
		End If
		mSql = mSql & " ORDER BY  P.CodPessoa"
		
		With oSQL
			If .CR_Traduz(mSql, False) Then
				mRs = mCnx.Execute(.CR_SQLGerado, , 0)
			Else
				Err.Raise(1019, "o77MovimentoApuradoCarregaColabs", .CR_MsgErro & Chr(13) & Chr(10) & .CR_SQLGerado, ctErr, vbNullString)
			End If
		End With
		
		Do While Not mRs.EOF
			Item = New o77MovimentoApurado
			With Item
				.CodPessoa = mRs.Fields.Item("CodPessoa").Value
			End With
			CarregaColabs.Add(Item)
			mRs.MoveNext()
			DoEvents6()
		Loop 
		mRs.Close()
		Item = Nothing
	End Function

	''' <summary>
	''' Same row shape as Carrega, but without the HSIS.CodEmpresa restriction, with empresa/filial
	''' and empresa/lotação pairs as in CarregaColabs, and ordered by empresa first when no badge or
	''' person list is given.
	''' </summary>
	Public Function CarregaNew(ByVal pCompet As Integer, ByVal pCracha As String, ByVal pCodRub As String, ByVal pTpPes As String, Optional ByVal pEmpresa As String = "", Optional ByVal pFilial As String = "", Optional ByVal pLotacao As String = "", Optional ByVal pIncluiDem As Boolean = False) As Collection
		Dim mRs As ADODB.Recordset
		Dim mSql As String
		Dim mLista(), mListaLot() As String
		Dim mCont, mTam, mCtrl As Short
		
		CarregaNew = New Collection
		Dim Item As o77MovimentoApurado
		
		mSql = ""
		
		If mCnx Is Nothing Then
			Err.Raise(1002, "o77MovimentoApuradoCarregaNew", vbNullString, ctErr, vbNullString)
		End If
		
		If mTipoBanco = -1 Then
			Err.Raise(1020, "o77MovimentoApuradoCarregaNew", vbNullString, ctErr, vbNullString)
		End If
		
		mSql = "SELECT M.* , R.RUBDENOMINACAO"
		mSql = mSql & " FROM CPA_MOVIMENTO_APURADO M, RUBRICA R, CPA_PESSOA P, PESSOA_PESS PP, MATRICULA_EXTERNA MT, PESSOA_FUNC PF"
		mSql = mSql & " Where m.CodRubrica = rubCodigoRubrica"
		mSql = mSql & " AND M.CodPessoa = P.CodPessoa"
		mSql = mSql & " AND M.CodPessoa = MT.MTECODPESSOA"
		mSql = mSql & " AND M.CodPessoa = PF.PFUCODPESSOA"
		mSql = mSql & " AND M.CodPessoa = PP.pesCodPessoa"
		
		If pIncluiDem = False Then
			mSql = mSql & " AND MT.mteUltSituacao<>$[3]"
		End If
		
		mSql = mSql & " AND M.Competencia =%" & pCompet
		
		If pCodRub <> "" Then
			mSql = mSql & " AND M.CodRubrica IN LIST (" & pCodRub & ")"
		End If
		
		If pCracha <> "" Then
			mSql = mSql & " AND P.Cracha =$[" & pCracha & "]"
			mSql = mSql & " ORDER BY M.CodRubrica"
		Else
			If Not P_sListaCodPessoa = "" Then
				mSql = mSql & " and MT.mteCodPessoa in list (" & P_sListaCodPessoa & ")"
			Else
				If pFilial <> "" Then
					mLista = Split6(pFilial, ",", -1, CompareMethod.Binary)
					mTam = UBound6(mLista, 1)
					
					For mCont = 0 To mTam
						If mCont = 0 Then
							mSql = mSql & " AND ("
						Else
							mSql = mSql & " OR "
						End If
						mSql = mSql & " mt.mteCodempresa = " & mLista(mCont)
						mSql = mSql & " AND mt.MTENROFILIAL = " & mLista(mCont + 1)
						mCont = mCont + 1
					Next 
					mSql = mSql & ") "
				ElseIf pEmpresa <> "" Then 
					mSql = mSql & " AND MT.mteCodempresa IN LIST (" & pEmpresa & ")"
				End If
				If pLotacao <> "" Then
					If (HSIS.UsrNivel > 0 And oModObj.CR_TipoRestricao = 3) Or P_EmpLotac <> "000" Then
						mListaLot = Split6(pLotacao, ",", -1, CompareMethod.Binary)
						mCtrl = UBound6(mListaLot, 1)
						
						For mCont = 0 To mCtrl
							If mCont = 0 Then
								mSql = mSql & " AND ("
							Else
								mSql = mSql & " OR "
							End If
							mSql = mSql & " mt.mteCodempresa = " & mListaLot(mCont)
							mSql = mSql & " AND pf.pfuCodLotacao = " & mListaLot(mCont + 1)
							mCont = mCont + 1
						Next 
						mSql = mSql & ") "
					Else
						mSql = mSql & " AND pf.pfuCodLotacao in list (" & pLotacao & ")"
					End If
				End If
				If (Trim(pTpPes) <> "") Then
					mSql = mSql & " AND PP.pesTipoPessoa in list (" & pTpPes & ")"
				End If
				
				mSql = mSql & " ORDER BY MT.mteCodempresa, M.CodPessoa, M.CodRubrica"
			End If
		End If
		
		With oSQL
			If .CR_Traduz(mSql, False) Then
				mRs = mCnx.Execute(.CR_SQLGerado, , 0)
			Else
				Err.Raise(1019, "o77MovimentoApuradoCarregaNew", .CR_MsgErro & Chr(13) & Chr(10) & .CR_SQLGerado, ctErr, vbNullString)
			End If
		End With
		
		Do While Not mRs.EOF
			Item = New o77MovimentoApurado
			With Item
				.CodPessoa = mRs.Fields.Item("CodPessoa").Value
				.CodRubrica = mRs.Fields.Item("CodRubrica").Value
				.NomeRubrica = "" & mRs.Fields.Item("rubDenominacao").Value
				.CodLotacao = "" & mRs.Fields.Item("CodLotacao").Value
				.Referencia = mRs.Fields.Item("Referencia").Value
				.Valor = mRs.Fields.Item("Valor").Value
			End With
			CarregaNew.Add(Item)
			mRs.MoveNext()
			DoEvents6()
		Loop 
		mRs.Close()
		Item = Nothing
	End Function
	
	''' <summary>
	''' Checks the MOVIMENTO table on HSIS.BDConexao with SQL built directly rather than through
	''' oSQL; only pCodFolha is quoted, with its single quotes doubled.
	''' </summary>
	Public Function JaExisteMovimento(ByVal pCodPessoa As Integer, ByVal pCodFolha As String, ByVal pCompet As Integer, ByVal pCodRubrica As Short) As Boolean
		Dim mSql As String
		Dim mRs As ADODB.Recordset
		
		mSql = "SELECT * FROM MOVIMENTO "
		mRs = Nothing
		
		JaExisteMovimento = False
		
		mSql = mSql & " WHERE movCodPessoa=" & pCodPessoa
		mSql = mSql & " AND movDataCompetencia=" & pCompet
		mSql = mSql & " AND movTipoFolhaSecund='" & Replace(pCodFolha, "'", "''") & "'"
		mSql = mSql & " AND movCodRubrica=" & pCodRubrica
		
		mRs = HSIS.BDConexao.Execute(mSql, , 0)
		
		' Any matching row makes the result True; the recordset is closed either way.
		If mRs.EOF = False Then JaExisteMovimento = True
		If Not mRs Is Nothing Then mRs.Close()
		mRs = Nothing
	End Function
	
	''' <summary>
	''' Returns a new o77FolhaPagto in every case; when no folha joins to TIPOFOLHA_APROPR for the
	''' empresa and code, all its properties keep their defaults.
	''' </summary>
	Public Function BuscaFolha(ByVal pCodEmp As String, ByVal pCodFolha As String) As o77FolhaPagto
		Dim mRs As ADODB.Recordset
		Dim mSql As String
		
		mSql = ""
		
		If mCnx Is Nothing Then
			Err.Raise(1002, "o77MovimentoApuradoBuscaFolha", vbNullString, ctErr, vbNullString)
		End If
		
		If mTipoBanco = -1 Then
			Err.Raise(1020, "o77MovimentoApuradoBuscaFolha", vbNullString, ctErr, vbNullString)
		End If
		
		BuscaFolha = New o77FolhaPagto
		
		mSql = "SELECT T.*, FA.tpaCodFolhaAprop "
		mSql = mSql & " FROM TIPOFOLHA T,TIPOFOLHA_APROPR FA"
		mSql = mSql & " WHERE T.tflCodEmpresa=FA.tpaCodEmpresa"
		mSql = mSql & " AND T.tflCodFolha=FA.tpaCodFolha"
		mSql = mSql & " AND T.tflCodEmpresa=$[" & pCodEmp & "]"
		mSql = mSql & " AND T.tflCodFolha=$[" & pCodFolha & "]"
		With oSQL
			If .CR_Traduz(mSql, False) Then
				mRs = mCnx.Execute(.CR_SQLGerado, , 0)
			Else
				Err.Raise(1019, "o77MovimentoApuradoBuscaFolha", .CR_MsgErro & Chr(13) & Chr(10) & .CR_SQLGerado, ctErr, vbNullString)
			End If
		End With
		If mRs.EOF = False Then
			With BuscaFolha
				.CodFolha = pCodFolha
				.CodFolhaAprop = "" & mRs.Fields.Item("tpaCodFolhaAprop").Value
				.DenominFolha = "" & mRs.Fields.Item("tflDenominFolha").Value
				.DenominRotina = "" & mRs.Fields.Item("tflDenominRotina").Value
				' Prefixing "0" turns a Null column into "0" and a value such as 1 into "01", so
				' the numeric properties still receive a number.
				.FolhaConsolidadora = 0 & mRs.Fields.Item("tflFolhaConsolidadora").Value
				.TipoFolha = 0 & mRs.Fields.Item("tflTipoFolha").Value
				.ImprLiqZero = 0 & mRs.Fields.Item("tflImprLiqZero").Value
				.CalculaDesligados = 0 & mRs.Fields.Item("tflCalculaDesligados").Value
			End With
		End If
		If Not mRs Is Nothing Then mRs.Close()
		mRs = Nothing
	End Function
	
	''' <summary>
	''' Sets Cumprida to 1 on the scale row matching the escala's empresa, competence, horário,
	''' badge and date; the closing "]" of each $[ ] value begins the next fragment.
	''' </summary>
	Public Sub MarcaEscala(ByVal pEscala As o77EscDetalheNew)
		Dim mSql As String
		
		mSql = ""
		
		If mCnx Is Nothing Then
			Err.Raise(1002, "o77MovimentoApuradoMarcaEscala", vbNullString, ctErr, vbNullString)
		End If
		
		If mTipoBanco = -1 Then
			Err.Raise(1020, "o77MovimentoApuradoMarcaEscala", vbNullString, ctErr, vbNullString)
		End If
		
		With pEscala
			mSql = "UPDATE CPA_ESCALA_DETALHE"
			mSql = mSql & " SET Cumprida = %1"
			mSql = mSql & " WHERE CodEmpresa = $[" & .CodEmpresa
			mSql = mSql & "] AND Competencia = %" & .Competencia
			mSql = mSql & " AND CodHorario = $[" & .CodHorario
			mSql = mSql & "] AND Cracha = $[" & .Cracha
			mSql = mSql & "] AND DataEscalada = @" & .DataEscalada
		End With
		With oSQL
			If .CR_Traduz(mSql, False) Then
				mCnx.Execute(.CR_SQLGerado)
			Else
				Err.Raise(1019, "o77MovimentoApuradoMarcaEscala", .CR_MsgErro & Chr(13) & Chr(10) & .CR_SQLGerado, ctErr, vbNullString)
			End If
		End With
	End Sub
	
	''' <summary>
	''' Rebuilds a person's apurado for one competence: maps ocorrência codes to rubrics, clears the
	''' old apurado, records owed dia ponte hours as ocorrências, sums ocorrências by
	''' lotação/sindicato, saves them with crSoma, then writes the absence count.
	''' </summary>
	Public Sub SomaMovimentosNovo(ByVal pCompetencia As Integer, ByVal pIUP As Integer, ByVal pInicio As String, ByVal pFim As String)
		
		Dim mCartao As New o77CartaoPonto
		Dim mParam As New o77CadParametro
		Dim mMovim As New o77MovimentoApurado
		Dim mHorario As New o77CadHorario
		Dim mOcorr As New o77CadOcorrenciaNew
		Dim mInfoOcorr As New o77Ocorrencia
		Dim mRs As New ADODB.Recordset
		Dim mRubricas(,) As PtoCartao
		Dim mUlima As Short
		Dim mindice, mLot, mInd, mInd1 As Integer
		Dim mSql As String = ""
		Dim mFalt As Short
		Dim mMax As Short
		Dim mDtRescisao As String = ""
		Dim mDiaPonte As New o77CadDiaPonte
		Dim mDiaPPD As o77DiaPonte
		Dim mDiaPDevido As Short
		Dim mOcorrDevidas As New o77DiaOcorrencia
		
		mOcorr.BDClasse = mTipoBanco
		mOcorr.BDConexao = mCnx
		
		' mMax first sizes the rubric matrix; after that matrix is built it is reset and reused as
		' the absence count.
		mMax = 646
		
		mCartao.BDClasse = mTipoBanco
		mCartao.BDConexao = mCnx
		mParam.BDClasse = mTipoBanco
		mParam.BDConexao = mCnx
		
		' Parameter 5 is used as the rubric code for absences; a value of 0 disables the absence
		' count and its movimento.
		mFalt = Val(mParam.BuscaParametro(5))
		
		Dim fNumSind As Boolean
		Dim aSind() As Object
		
		fNumSind = fSindicatoNumerico()
		
		Dim rsSind As New ADODB.Recordset
		
		' When any sindicato code is not numeric, codes are stored in aSind from position 1 so
		' that a code's position serves as its numeric column in mRubricas.
		If fNumSind = False Then
			mInd = 0
			
			mSql = "select sinCodSindicato from sindicato"
			
			With oSQL
				If .CR_Traduz(mSql, False) Then
					rsSind = mCnx.Execute(.CR_SQLGerado, , 0)
				Else
					Err.Raise(1019, "o77MovimentoApuradoSomaMovimentosNovo", .CR_MsgErro & Chr(13) & Chr(10) & .CR_SQLGerado, ctErr, vbNullString)
				End If
			End With
			
			If rsSind.EOF = False Then
				Do While Not rsSind.EOF
					mInd = mInd + 1
					ReDim Preserve aSind(mInd)
					aSind(mInd) = rsSind.Fields("sinCodSindicato").Value
					rsSind.MoveNext()
				Loop 
				rsSind.Close()
			End If
		End If
		
		' mRubricas is indexed by ocorrência code and by sindicato column (code or aSind
		' position), each cell holding the rubric mapped to that pair.
		ReDim mRubricas(mMax, 999)

		'Carrega ocorrencias predefinidas
		With mOcorr
			.BDClasse = mTipoBanco
			.BDConexao = mCnx
			.CarregaDetalhe(1, 0, "", oModObj.CR_fGetTipoPessoa(pIUP))
			If Not (.Ocorrencias Is Nothing) Then
				For Each mInfoOcorr In .Ocorrencias
					If fNumSind = False Then

						mInd1 = 0
						' A sindicato not found in aSind leaves mInd1 at 0, so its mapping goes to
						' column 0, which the duplicate check below (starting at 1) never visits.
						For mInd = 1 To UBound6(aSind, 1)
							If aSind(mInd) = mInfoOcorr.Sindicato Then
								mInd1 = mInd
								Exit For
							End If
						Next 

						mRubricas(mInfoOcorr.Codigo, mInd1).CodRubrica = mInfoOcorr.CodRubrica
						mRubricas(mInfoOcorr.Codigo, mInd1).Duracao = mInfoOcorr.Duracao
						mRubricas(mInfoOcorr.Codigo, mInd1).Acumula = 0

					Else
						' With numeric sindicatos the code itself is the column, so a code above
						' 999 or an ocorrência code above the first bound would fail here.
						mRubricas(mInfoOcorr.Codigo, mInfoOcorr.Sindicato).CodRubrica = mInfoOcorr.CodRubrica
						mRubricas(mInfoOcorr.Codigo, mInfoOcorr.Sindicato).Duracao = mInfoOcorr.Duracao
						mRubricas(mInfoOcorr.Codigo, mInfoOcorr.Sindicato).Acumula = 0
					End If
				Next 
			End If
		End With
		'Fim carga ocorrencias predefinidas
		
		'Verifica ocorrencias no mesmo indice
		For mindice = 1 To UBound6(mRubricas, 1)
			' Within each sindicato column, every other ocorrência mapped to the same rubric gets
			' Acumula = 1; mUlima comes from mInfoOcorr as left by the loop above.
			For mLot = 1 To 999
				If mRubricas(mindice, mLot).CodRubrica > 0 Then
					mUlima = mInfoOcorr.NroOcorrPreDefinidas
					For mInd = 1 To mUlima
						If (mRubricas(mInd, mLot).CodRubrica = mRubricas(mindice, mLot).CodRubrica) And (Not (mInd = mindice)) Then
							'Achou
							mRubricas(mInd, mLot).Acumula = 1
						End If
					Next 
				End If
			Next 
		Next 
		'Fim verifica ocorrencias mesmo indice
		mInfoOcorr = Nothing
		
		'Histórico
		'Busca faltas
		mMax = 0
		If mFalt Then
			mMax = mCartao.ContaFaltas(pCompetencia, pIUP)
		End If
		' Clearing first is required because the later saves use crSoma; without it a second run
		' would add the same hours on top of the previous result.
		LimpaMovimento(pCompetencia, pIUP)
		
		mDiaPonte.BDClasse = HSIS.BDClasse
		Call SetaConexao(mDiaPonte.BDConexao)
		If mDiaPonte.BuscaDiaPonte(pIUP, pCompetencia, 2) Then
			For Each mDiaPPD In mDiaPonte.DiasPonte
				' The owed amount is HorasDebito minus SaldoPago, e.g. 120 minus 45 gives 75, and
				' only a positive difference is recorded.
				mDiaPDevido = mDiaPPD.HorasDebito - mDiaPPD.SaldoPago
				'Grava devidas
				If mDiaPDevido > 0 Then
					With mOcorrDevidas
						.CodPessoa = pIUP
						.Competencia = pCompetencia
						.Indice = mDiaPPD.IndiceFim
						.CodOcorrencia = crEnumOcorrenciaPonto.crHorasDiaPonteDevidas
						.ValorOcorrencia = mDiaPDevido
						.Sindicato = oModObj.CR_f76GetCodSindicato(pIUP)
						.TpPessoa = oModObj.CR_fGetTipoPessoa(pIUP)
					End With
					' These ocorrências are written before the summing query runs, so owed dia
					' ponte hours are included in the totals below.
					Call mCartao.GravaOcorrencia(mOcorrDevidas, 0)
				End If
			Next mDiaPPD
		End If
		
		'se a pessoa estiver demitida, arranca as ocorrencias originais do cartão
		If Val(oModObj.CR_fGetUltSitPessoa(pIUP) & "") = 3 Then
			' The image index of the rescission date is looked up and passed with 60 to
			' LimpaOcorrencias; when no image exists for that date nothing is removed.
			oModObj.CR_f77GetDtRescisao((pIUP), mDtRescisao)
			mSql = "Select indice from CPA_IMAGEM_PONTO where CodPessoa=%" & pIUP
			mSql = mSql & " and Competencia = %" & pCompetencia
			mSql = mSql & " and DataMarcada = @" & mDtRescisao
			With oSQL
				If .CR_Traduz(mSql, False) Then
					mRs = mCnx.Execute(.CR_SQLGerado, , 0)
				Else
					Err.Raise(1019, "o77MovimentoApuradoSomaMovimentosNovo", .CR_MsgErro & Chr(13) & Chr(10) & .CR_SQLGerado, ctErr, vbNullString)
				End If
			End With
			If mRs.EOF = False Then
				mLot = CInt(mRs.Fields.Item("Indice").Value)
				Call mCartao.LimpaOcorrencias(pCompetencia, pIUP, mLot, 60)
			Else
				mLot = 0
			End If
			mRs.Close()
		End If
		
		'Carrega movimentação devida
		'Atributos que não estão presentes
		' LOTACAO - Utilizando o Codigo do SINDICATO pois o mesmo foi modificado para combo
		mSql = "SELECT CPA_OCORRENCIA_PONTO.CodOcorrencia, CPA_IMAGEM_PONTO.CodLotacao, CPA_IMAGEM_PONTO.Sindicato, SUM(ValorOcorrencia) AS SOMA "
		mSql = mSql & " FROM CPA_OCORRENCIA_PONTO, CPA_IMAGEM_PONTO"
		mSql = mSql & " WHERE CPA_OCORRENCIA_PONTO.CodPessoa = %" & pIUP
		mSql = mSql & " AND CPA_OCORRENCIA_PONTO.CodPessoa = CPA_IMAGEM_PONTO.CodPessoa"
		mSql = mSql & " AND CPA_OCORRENCIA_PONTO.Competencia = CPA_IMAGEM_PONTO.Competencia"
		mSql = mSql & " AND CPA_OCORRENCIA_PONTO.Indice = CPA_IMAGEM_PONTO.Indice"

		' For CST0187 the competence filter is dropped when pInicio is given, so the date range
		' alone limits the rows.
		If (HSIS.CustomID = "CST0187") Then
			If pInicio = "" Then
				mSql = mSql & " AND CPA_OCORRENCIA_PONTO.Competencia = %" & pCompetencia
			End If
		Else
			mSql = mSql & " AND CPA_OCORRENCIA_PONTO.Competencia = %" & pCompetencia
		End If

		If pInicio <> "" And pFim <> "" Then
			' CST0003 and CST0187 filter by marked date taken from the export form's text boxes;
			' other installations use pInicio and pFim as an ocorrência index range.
			If HSIS.CustomID = "CST0003" Or HSIS.CustomID = "CST0187" Then
				mSql = mSql & " AND CPA_IMAGEM_PONTO.DataMarcada >= @" & My.Forms.f77ExportaMovimentoNew.txDataInicial.FormattedText
				mSql = mSql & " AND CPA_IMAGEM_PONTO.DataMarcada <= @" & My.Forms.f77ExportaMovimentoNew.txDataFinal.FormattedText
			Else
				mSql = mSql & " AND CPA_OCORRENCIA_PONTO.Indice >= %" & pInicio
				mSql = mSql & " AND CPA_OCORRENCIA_PONTO.Indice <= %" & pFim
			End If
		End If
		
		mSql = mSql & " GROUP BY CPA_OCORRENCIA_PONTO.CodOcorrencia, CPA_IMAGEM_PONTO.CodLotacao, CPA_IMAGEM_PONTO.Sindicato"
		mSql = mSql & " Order By CPA_OCORRENCIA_PONTO.CodOcorrencia desc"
		With oSQL
			If .CR_Traduz(mSql, False) Then
				mRs = mCnx.Execute(.CR_SQLGerado, , 0)
			Else
				Err.Raise(1019, "o77MovimentoApuradoSomaMovimentosNovo", .CR_MsgErro & Chr(13) & Chr(10) & .CR_SQLGerado, ctErr, vbNullString)
			End If
		End With
		
		Do While mRs.EOF = False
			With mMovim
				.Competencia = pCompetencia
				.CodPessoa = pIUP
				' Unless TipoAbragOcor is 2, the matrix column comes from the sindicato (its aSind
				' position or its numeric code); with 2 it comes from the image lotação, and an
				' empty value falls back to column 1.
				If oRegParam.TipoAbragOcor <> 2 Then
					If fNumSind = False Then
						For mInd = 1 To UBound6(aSind, 1)

							If aSind(mInd) = mRs.Fields("Sindicato").Value Then
								.CodLotacao = mInd
								Exit For
							End If
						Next 
					Else
						.CodLotacao = "" & mRs.Fields.Item("Sindicato").Value
					End If
				Else
					.CodLotacao = "" & mRs.Fields.Item("CodLotacao").Value
				End If
				If .CodLotacao = "" Then
					.CodLotacao = 1
				End If
				mInd = mRs.Fields.Item("CodOcorrencia").Value
				' Only ocorrências mapped to a rubric and with a positive sum become movimentos;
				' ConvMin2Hora turns the summed value into the hour form stored in Referencia.
				If mRubricas(mInd, .CodLotacao).CodRubrica > 0 And mRs.Fields.Item("soma").Value > 0 Then
					.CodRubrica = mRubricas(mInd, .CodLotacao).CodRubrica
					.Referencia = mHorario.ConvMin2Hora(mRs.Fields.Item("soma").Value)
					.Valor = 0
					If oRegParam.TipoAbragOcor <> 2 Then
						' The lotação is cleared after use as a column key, so groups that only
						' differed by sindicato merge into one row through Salva's crSoma;
						' UsaRateio = 1 keeps the image lotação instead.
						.CodLotacao = ""
					End If
					
					If oRegParam.UsaRateio = 1 Then
						.CodLotacao = "" & mRs.Fields.Item("CodLotacao").Value
					End If
					Call Salva(mMovim, crEnumModoGravacaoMovim.crSoma)
				End If
			End With
			mRs.MoveNext()
			DoEvents6()
		Loop 
		
		' The absence movimento uses crSubstitui, so the count replaces any value already stored
		' for that rubric rather than adding to it.
		If mMax > 0 Then
			With mMovim
				.Competencia = pCompetencia
				.CodPessoa = pIUP
				.CodRubrica = mFalt
				.Referencia = mMax
				.Valor = 0
				If oRegParam.TipoAbragOcor <> 2 Then
					.CodLotacao = ""
				End If
				If oRegParam.UsaRateio = 1 Then
					.CodLotacao = oModObj.CR_fGetCodLotPessoa((pIUP))
				End If
				Call Salva(mMovim, crEnumModoGravacaoMovim.crSubstitui)
			End With
		End If

		Erase6(mRubricas)
		Erase6(aSind)
		mMovim = Nothing
		mHorario = Nothing
		mInfoOcorr = Nothing
		mRs.Close()
		mRs = Nothing
		mOcorr = Nothing
		mCartao = Nothing
		rsSind = Nothing
	End Sub
	''' <summary>
	''' Returns True only when every sindicato code is non-Null and numeric; an empty table gives
	''' True, and any runtime error gives False through L2.
	''' </summary>
	Public Function fSindicatoNumerico() As Boolean
		
		On Error GoTo L2
		
		Dim mRs As ADODB.Recordset
		Dim mSql As String
		
		mSql = "select sinCodSindicato from sindicato"
		
		mRs = HSIS.BDConexao.Execute(mSql, , 0)

		fSindicatoNumerico = True

		Do While mRs.EOF = False

			If Not IsDBNull(mRs.Fields("sinCodSindicato").Value) Then
				If Not IsNumeric6(mRs.Fields("sinCodSindicato").Value) Then
					fSindicatoNumerico = False
					Exit Do
				End If
			Else
				fSindicatoNumerico = False
				Exit Do
			End If

			mRs.MoveNext()
		Loop 

L1:
		' State 0 is a closed recordset, so only an open one is closed here, whether the loop
		' ended or an error jumped to L2.
		If Not mRs Is Nothing AndAlso mRs.State <> 0 Then mRs.Close()
		mRs = Nothing
		Exit Function

L2:
		fSindicatoNumerico = False
		Resume L1
	End Function
	''' <summary>
	''' Adds two "h:mm" strings whose hour part may exceed 23: minutes are added as times and the
	''' carry is added to both hour parts, e.g. "01:30" plus "02:45" gives 00:30 + 00:45 = 01:15,
	''' hence 1 + 2 + 1 = "4:15".
	''' </summary>
	Public Function FncSomarHoras(ByVal stTotalHora As String, ByVal stValorSomar As String) As String
		Dim dtHora, dtResulta As Date
		
		dtHora = CDate6("00" & Mid(stTotalHora, InStr(1, stTotalHora, ":", CompareMethod.Binary)))
		dtResulta = DoubleToDate6(DateToDouble6(dtHora) + DateToDouble6(CDate6("00" & Mid(stValorSomar, InStr(1, stValorSomar, ":", CompareMethod.Binary)))))
		
		FncSomarHoras = CInt(Mid(stTotalHora, 1, InStr(1, stTotalHora, ":", CompareMethod.Binary) - 1)) + CInt(Mid(stValorSomar, 1, InStr(1, stValorSomar, ":", CompareMethod.Binary) - 1)) + CInt(Format6(dtResulta, "Hh", 0, 0)) & ":" & Format6(dtResulta, "Nn", 0, 0)
	End Function
	
	''' <summary>
	''' Cell of the mRubricas matrix in SomaMovimentosNovo; only CodRubrica, Duracao and Acumula are
	''' set there.
	''' </summary>
	Friend Structure PtoCartao
		Dim CodRubrica As Short
		Dim Referencia As Double
		Dim Valor As Double
		Dim Duracao As Short
		Dim Percentual As Double
		Dim Acumula As Short
	End Structure
End Class
