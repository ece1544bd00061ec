Option Strict Off
Option Explicit On

Imports ADODB
Imports System.Text

Friend Class o77CadEscDetalheNew
	Implements System.IDisposable
	'define um Set de objetos o77EscDetalheNew
	
	Const ctObj As String = "o77CadEscDetalheNew:"
	''' <summary>
	''' Source name passed to every Err.Raise call, paired with ctObj plus the method name as the
	''' error's origin.
	''' </summary>
	Const ctErr As String = "HUMANUS"
	Private mCodErro As Integer
	Private mDescErro As String = ""
	Private mTipoErro As Short
	''' <summary>
	''' Must be set through BDConexao before any load, write or delete method is called; each of
	''' them raises error 1002 while it is Nothing.
	''' </summary>
	Private mCnx As Connection = Nothing ' ADODB.Connection
	''' <summary>
	''' Reused by the four Carrega methods and CarregaLista to hold the current query result; they
	''' close it and set it back to Nothing once their loop has read the last row.
	''' </summary>
	Private mDset As Recordset = Nothing ' ADODB.Recordset
	''' <summary>
	''' Replaced with a fresh Collection by every Carrega method, so a load never adds to the rows
	''' of an earlier load; CarregaLista does not touch it.
	''' </summary>
	Private mDetalhes As Collection
	Private mOrdemSet As Short
	''' <summary>
	''' -1 means BDClasse was never assigned; every data method checks this before building SQL and
	''' raises 1020 (BuscaCalendario shows the error instead).
	''' </summary>
	Private mTipoBanco As Short = -1
	''' <summary>
	''' Company filter used in every query and in both delete conditions of Exclui and the Limpa
	''' methods, so it must be set before those calls.
	''' </summary>
	Private mCodEmpresa As String = ""
	
	Public Property BDConexao() As Connection
		Get
			BDConexao = mCnx
		End Get
		Set(ByVal Value As Connection)
			' Only the assignment on the next line survives; the stored reference is the caller's
			' connection, which this class then uses for every Execute.
			mCnx = New Connection
			mCnx = Value
		End Set
	End Property
	
	Public WriteOnly Property BDClasse() As Short
		Set(ByVal Value As Short)
			mTipoBanco = Value
		End Set
	End Property
	
	Public WriteOnly Property OrdemSet() As Short
		Set(ByVal Value As Short)
			mOrdemSet = Value
		End Set
	End Property
	
	Public ReadOnly Property Detalhes() As Collection
		Get
			Detalhes = mDetalhes
		End Get
	End Property
	
	''' <summary>
	''' Reads from the Collection filled by the last Carrega call, so indexes start at 1 and run up
	''' to Contador.
	''' </summary>
	Default Public ReadOnly Property Item(ByVal pIndice As Short) As o77EscDetalheNew
		Get
			Item = CType(mDetalhes.Item(pIndice), o77EscDetalheNew)
		End Get
	End Property
	
	Public ReadOnly Property Contador() As Short
		Get
			' Narrowed to Short, the same type Item takes as its index.
			Contador = CShort(mDetalhes.Count())
		End Get
	End Property
	
	Public Property CodEmpresa() As String
		Get
			CodEmpresa = mCodEmpresa
		End Get
		Set(ByVal Value As String)
			mCodEmpresa = Value
		End Set
	End Property
	
	''' <summary>
	''' A non-empty badge narrows the load to one person; the date filter applies only together with
	''' a badge, so with pCracha empty pDataEscalada is ignored and all badges for the competence
	''' come back, ordered by badge then date.
	''' </summary>
	Public Sub Carrega(ByVal pCompetencia As Integer, ByVal pCracha As String, ByVal pDataEscalada As String)
		'carrega a Collection a partir do Banco de Dados

		Dim TObj As o77EscDetalheNew
		Dim mvarSQL As New StringBuilder

		If mCnx Is Nothing Then
			Err.Raise(1002, ctObj & "Carrega", Nothing, ctErr)
		End If

		If mTipoBanco = -1 Then
			Err.Raise(1020, ctObj & "Carrega", Nothing, ctErr)
		End If

		' The new Recordset is only a placeholder; Execute below replaces it with the result of
		' the query.
		mDset = Nothing
		mDset = New Recordset

		If Not mDetalhes Is Nothing Then
			mDetalhes = Nothing
		End If

		mDetalhes = New Collection

		Err.Clear()
		mvarSQL.Clear()

		mvarSQL.Append("SELECT * FROM CPA_ESCALA_DETALHE")

		' The closing bracket of this company value is written at the start of the next Append, so
		' the two lines must change together.
		mvarSQL.Append(" WHERE CodEmpresa = $[" & mCodEmpresa)
		mvarSQL.Append("] AND Competencia = %" & pCompetencia)
		If pCracha <> "" Then
			mvarSQL.Append(" AND Cracha = $[" & pCracha & "]")

			If pDataEscalada <> "" Then
				mvarSQL.Append(" AND DataEscalada = @" & pDataEscalada)
			Else
				mvarSQL.Append(" Order By DataEscalada ")
			End If
		Else
			mvarSQL.Append(" Order By Cracha, DataEscalada ")
		End If
		With CR77Lib.oSQL
			' The prefix markers in the text are turned into the final statement by CR_Traduz; on
			' success the statement is read from CR_SQLGerado, otherwise error 1019 carries the
			' library message and the generated text.
			If .CR_Traduz(mvarSQL.ToString, False) Then

				mDset = mCnx.Execute(.CR_SQLGerado, , 0)

			Else
				Err.Raise(1019, ctObj & "Carrega", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
			End If
		End With

		Do While Not mDset.EOF
			TObj = New o77EscDetalheNew
			With TObj
				.CodEmpresa = CStr(mDset.Fields("CodEmpresa").Value)
				' Prefixing "0" keeps the conversion working on an empty field: an empty value
				' becomes "0" and gives 0, while 12 becomes "012" and still gives 12.
				.Competencia = CInt(0 & mDset.Fields("Competencia").Value)
				.CodHorario = CStr("" & mDset.Fields("CodHorario").Value)
				.Cracha = CStr("" & mDset.Fields("Cracha").Value)
				.DataEscalada = CStr("" & mDset.Fields("DataEscalada").Value)
				.Cumprida = CShort(0 & mDset.Fields("Cumprida").Value)

			End With
			mDetalhes.Add(TObj)
			mDset.MoveNext()
			VBLibrary.VB6Methods.DoEvents6()
		Loop 
		mDset.Close()
		mDset = Nothing

	End Sub
	
	''' <summary>
	''' Joins the person and external-registration tables to fill NomeColaborador; unlike Carrega,
	''' the date filter here is applied whether or not a badge is given, and without a badge the
	''' rows are ordered by name, person code and date.
	''' </summary>
	Public Sub CarregaPorEscala(ByVal pCompetencia As Integer, ByVal pCracha As String, ByVal pDataEscalada As String, ByVal pCodEscala As String)
		'carrega a Collection a partir do Banco de Dados

		Dim TObj As o77EscDetalheNew
		Dim mvarSQL As String = ""

		If mCnx Is Nothing Then
			Err.Raise(1002, ctObj & "Carrega", Nothing, ctErr)
		End If

		If mTipoBanco = -1 Then
			Err.Raise(1020, ctObj & "Carrega", Nothing, ctErr)
		End If

		mDset = Nothing
		mDset = New Recordset

		If Not mDetalhes Is Nothing Then
			mDetalhes = Nothing
		End If

		mDetalhes = New Collection

		Err.Clear()

		mvarSQL = "SELECT CPA_ESCALA_DETALHE.*, mteNomeExtenso FROM CPA_ESCALA_DETALHE, CPA_PESSOA, MATRICULA_EXTERNA"
		mvarSQL = mvarSQL & " WHERE CodEmpresa = $[" & mCodEmpresa
		mvarSQL = mvarSQL & "] AND Competencia = %" & pCompetencia
		mvarSQL = mvarSQL & " AND CPA_ESCALA_DETALHE.cracha = CPA_PESSOA.cracha"
		mvarSQL = mvarSQL & " AND CPA_PESSOA.CodPessoa = MATRICULA_EXTERNA.mteCodPessoa"

		' The schedule code is always part of the filter, so an empty pCodEscala is compared as
		' given rather than skipped.
		mvarSQL = mvarSQL & " AND CodEscala = $[" & pCodEscala & "]"

		If pDataEscalada <> "" Then
			mvarSQL = mvarSQL & " AND DataEscalada = @" & pDataEscalada
		End If

		If pCracha <> "" Then
			mvarSQL = mvarSQL & " AND CPA_PESSOA.Cracha = $[" & pCracha & "]"
			mvarSQL = mvarSQL & " Order By DataEscalada "
		Else
			mvarSQL = mvarSQL & " Order By mteNomeExtenso, mteCodPessoa, DataEscalada "
		End If

		With CR77Lib.oSQL
			If .CR_Traduz(mvarSQL, False) Then

				mDset = mCnx.Execute(.CR_SQLGerado, , 0)

			Else
				Err.Raise(1019, ctObj & "Carrega", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
			End If
		End With

		Do While Not mDset.EOF
			TObj = New o77EscDetalheNew
			With TObj
				.CodEmpresa = CStr(mDset.Fields("CodEmpresa").Value)
				.Competencia = CInt(0 & mDset.Fields("Competencia").Value)
				.CodHorario = CStr("" & mDset.Fields("CodHorario").Value)
				.Cracha = CStr("" & mDset.Fields("Cracha").Value)
				.DataEscalada = CStr("" & mDset.Fields("DataEscalada").Value)
				.Cumprida = CShort(0 & mDset.Fields("Cumprida").Value)
				.NomeColaborador = CStr("" & mDset.Fields("mteNomeExtenso").Value)

			End With
			mDetalhes.Add(TObj)
			mDset.MoveNext()
			VBLibrary.VB6Methods.DoEvents6()
		Loop 
		mDset.Close()
		mDset = Nothing

	End Sub
	
	
	''' <summary>
	''' Loads one badge's rows for a competence between two dates, both ends included, ordered by
	''' date; the badge filter is always applied.
	''' </summary>
	Public Sub CarregaPeriodo(ByVal pCompetencia As Integer, ByVal pCracha As String, ByVal pDataInicio As String, ByVal pDataFim As String)
		'carrega a Collection a partir do Banco de Dados

		Dim TObj As o77EscDetalheNew
		Dim mvarSQL As String = ""

		If mCnx Is Nothing Then
			Err.Raise(1002, ctObj & "Carrega", Nothing, ctErr)
		End If

		If mTipoBanco = -1 Then
			Err.Raise(1020, ctObj & "Carrega", Nothing, ctErr)
		End If

		mDset = Nothing
		mDset = New Recordset

		If Not mDetalhes Is Nothing Then
			mDetalhes = Nothing
		End If

		mDetalhes = New Collection

		Err.Clear()

		mvarSQL = "SELECT * FROM CPA_ESCALA_DETALHE"
		mvarSQL = mvarSQL & " WHERE CodEmpresa = $[" & mCodEmpresa
		mvarSQL = mvarSQL & "] AND Competencia = %" & pCompetencia
		mvarSQL = mvarSQL & " AND Cracha = $[" & pCracha & "]"
		mvarSQL = mvarSQL & " AND DataEscalada >= @" & pDataInicio
		mvarSQL = mvarSQL & " AND DataEscalada <= @" & pDataFim
		mvarSQL = mvarSQL & " Order By DataEscalada "
		With CR77Lib.oSQL
			If .CR_Traduz(mvarSQL, False) Then

				mDset = mCnx.Execute(.CR_SQLGerado, , 0)

			Else
				Err.Raise(1019, ctObj & "Carrega", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
			End If
		End With

		Do While Not mDset.EOF
			TObj = New o77EscDetalheNew
			With TObj
				.CodEmpresa = CStr(mDset.Fields("CodEmpresa").Value)
				.Competencia = CInt(0 & mDset.Fields("Competencia").Value)
				.CodHorario = CStr("" & mDset.Fields("CodHorario").Value)
				.Cracha = CStr("" & mDset.Fields("Cracha").Value)
				.DataEscalada = CStr("" & mDset.Fields("DataEscalada").Value)
				.Cumprida = CShort(0 & mDset.Fields("Cumprida").Value)

			End With
			mDetalhes.Add(TObj)
			mDset.MoveNext()
			VBLibrary.VB6Methods.DoEvents6()
		Loop 
		mDset.Close()
		mDset = Nothing

	End Sub
	
	''' <summary>
	''' Same selection as CarregaPeriodo, but joined to RGL_HORARIO so each item also gets the
	''' schedule description in DescrHorario.
	''' </summary>
	Public Sub CarregaTudo(ByVal pCompetencia As Integer, ByVal pCracha As String, ByVal pDataInicio As String, ByVal pDataFim As String)
		'carrega a Collection a partir do Banco de Dados

		Dim TObj As o77EscDetalheNew
		Dim mvarSQL As String = ""

		If mCnx Is Nothing Then
			Err.Raise(1002, ctObj & "CarregaTudo", Nothing, ctErr)
		End If

		If mTipoBanco = -1 Then
			Err.Raise(1020, ctObj & "CarregaTudo", Nothing, ctErr)
		End If

		mDset = Nothing
		mDset = New Recordset

		If Not mDetalhes Is Nothing Then
			mDetalhes = Nothing
		End If

		mDetalhes = New Collection

		Err.Clear()

		mvarSQL = "SELECT CPA_ESCALA_DETALHE.*, Descricao FROM CPA_ESCALA_DETALHE, RGL_HORARIO"
		mvarSQL = mvarSQL & " WHERE CPA_ESCALA_DETALHE.CodEmpresa = $[" & mCodEmpresa & "]"
		mvarSQL = mvarSQL & " AND Competencia = %" & pCompetencia
		mvarSQL = mvarSQL & " AND CPA_ESCALA_DETALHE.CodHorario = RGL_HORARIO.CodHorario"
		' The schedule table is matched on the company code from CR77Lib.P_EmpHorar, not on
		' mCodEmpresa, so the two can be different companies.
		mvarSQL = mvarSQL & " AND RGL_HORARIO.CodEmpresa = $[" & CR77Lib.P_EmpHorar & "]"
		mvarSQL = mvarSQL & " AND Cracha = $[" & pCracha & "]"
		mvarSQL = mvarSQL & " AND DataEscalada >= @" & pDataInicio
		mvarSQL = mvarSQL & " AND DataEscalada <= @" & pDataFim
		mvarSQL = mvarSQL & " Order By DataEscalada"
		With CR77Lib.oSQL
			If .CR_Traduz(mvarSQL, False) Then

				mDset = mCnx.Execute(.CR_SQLGerado, , 0)

			Else
				Err.Raise(1019, ctObj & "CarregaTudo", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
			End If
		End With

		Do While Not mDset.EOF
			TObj = New o77EscDetalheNew
			With TObj
				.CodEmpresa = CStr(mDset.Fields("CodEmpresa").Value)
				.Competencia = CInt(0 & mDset.Fields("Competencia").Value)
				.CodHorario = CStr("" & mDset.Fields("CodHorario").Value)
				.Cracha = CStr("" & mDset.Fields("Cracha").Value)
				.DataEscalada = CStr("" & mDset.Fields("DataEscalada").Value)
				.Cumprida = CShort(0 & mDset.Fields("Cumprida").Value)
				.DescrHorario = CStr("" & mDset.Fields("Descricao").Value)
			End With
			mDetalhes.Add(TObj)
			mDset.MoveNext()
			VBLibrary.VB6Methods.DoEvents6()
		Loop 
		mDset.Close()
		mDset = Nothing

	End Sub
	
	''' <summary>
	''' Returns a new list instead of filling mDetalhes, and filters only by company and the date
	''' range, so it covers every badge and every competence in that range.
	''' </summary>
	Public Function CarregaLista(ByVal pDataInicio As String, ByVal pDataFim As String) As System.Collections.Generic.List(Of o77EscDetalheNew)
		'carrega a Collection a partir do Banco de Dados

		Dim TLista As System.Collections.Generic.List(Of o77EscDetalheNew)
		Dim TObj As o77EscDetalheNew
		Dim mvarSQL As String = ""

		TLista = New System.Collections.Generic.List(Of o77EscDetalheNew)

		If mCnx Is Nothing Then
			Err.Raise(1002, ctObj & "CarregaLista", Nothing, ctErr)
		End If

		If mTipoBanco = -1 Then
			Err.Raise(1020, ctObj & "CarregaLista", Nothing, ctErr)
		End If

		mDset = Nothing
		mDset = New Recordset

		mvarSQL = "SELECT CPA_ESCALA_DETALHE.*, Descricao FROM CPA_ESCALA_DETALHE, RGL_HORARIO"
		mvarSQL = mvarSQL & " where CPA_ESCALA_DETALHE.CodHorario = RGL_HORARIO.CodHorario"
		mvarSQL = mvarSQL & " AND CPA_ESCALA_DETALHE.CodEmpresa = $[" & mCodEmpresa & "]"
		mvarSQL = mvarSQL & " AND RGL_HORARIO.CodEmpresa = $[" & CR77Lib.P_EmpHorar & "]"
		mvarSQL = mvarSQL & " AND DataEscalada >= @" & pDataInicio
		mvarSQL = mvarSQL & " AND DataEscalada <= @" & pDataFim
		mvarSQL = mvarSQL & " Order By DataEscalada"
		With CR77Lib.oSQL
			If .CR_Traduz(mvarSQL, False) Then

				mDset = mCnx.Execute(.CR_SQLGerado, , 0)

			Else
				Err.Raise(1019, ctObj & "CarregaLista", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
			End If
		End With

		Do While Not mDset.EOF
			TObj = New o77EscDetalheNew
			With TObj
				.CodEmpresa = CStr(mDset.Fields("CodEmpresa").Value)
				.Competencia = CInt(0 & mDset.Fields("Competencia").Value)
				.CodHorario = CStr("" & mDset.Fields("CodHorario").Value)
				.Cracha = CStr("" & mDset.Fields("Cracha").Value)
				.DataEscalada = CStr("" & mDset.Fields("DataEscalada").Value)
				.Cumprida = CShort(0 & mDset.Fields("Cumprida").Value)
				.DescrHorario = CStr("" & mDset.Fields("Descricao").Value)
			End With
			TLista.Add(TObj)
			mDset.MoveNext()
		Loop 
		mDset.Close()
		mDset = Nothing
		CarregaLista = TLista

	End Function
	
	
	''' <summary>
	''' Works as replace-or-insert: Exclui first removes any row with the same competence, badge and
	''' date, then the object is inserted.
	''' </summary>
	Public Sub Inclui(ByVal pObjeto As o77EscDetalheNew)
		'Inclui um o77EscDetalheNew extraído do set
		Dim mvarSQL As String = ""

		If mCnx Is Nothing Then
			Err.Raise(1002, ctObj & "Inclui", Nothing, ctErr)
		End If

		If mTipoBanco = -1 Then
			Err.Raise(1020, ctObj & "Inclui", Nothing, ctErr)
		End If

		' Exclui matches on mCodEmpresa while the INSERT writes pObjeto.CodEmpresa, so a row is
		' only replaced when these two values agree.
		Call Exclui(pObjeto)

		mvarSQL = "INSERT INTO CPA_ESCALA_DETALHE("
		mvarSQL = mvarSQL & "CodEmpresa,"
		mvarSQL = mvarSQL & "Competencia,"
		mvarSQL = mvarSQL & "CodHorario,"
		mvarSQL = mvarSQL & "Cracha,"
		mvarSQL = mvarSQL & "DataEscalada,"
		mvarSQL = mvarSQL & "Cumprida)"
		mvarSQL = mvarSQL & " VALUES ("
		With pObjeto
			mvarSQL = mvarSQL & "$[" & .CodEmpresa & "],"
			mvarSQL = mvarSQL & "%" & .Competencia & ","
			mvarSQL = mvarSQL & "$[" & .CodHorario & "],"
			mvarSQL = mvarSQL & "$[" & .Cracha & "],"
			' A blank or whitespace-only date is written as NULL instead of a date value.
			If Trim(.DataEscalada) = "" Then
				mvarSQL = mvarSQL & "NULL,"
			Else
				mvarSQL = mvarSQL & "@" & .DataEscalada & ","
			End If
			mvarSQL = mvarSQL & "%" & .Cumprida & ")"
		End With
		With CR77Lib.oSQL
			If .CR_Traduz(mvarSQL, False) Then

				mCnx.Execute(.CR_SQLGerado)

			Else
				Err.Raise(1019, ctObj & "Inclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
			End If
		End With

	End Sub
	
	''' <summary>
	''' Removes at most the rows matching company, competence, badge and date; whether the object is
	''' in mDetalhes plays no part.
	''' </summary>
	Friend Sub Exclui(ByVal pObjeto As o77EscDetalheNew)
		'Deleta um o77EscDetalheNew extraído do set
		'independe da existencia do objeto no set
		Dim mvarSQL As String = ""

		If mCnx Is Nothing Then
			Err.Raise(1002, ctObj & "Exclui", Nothing, ctErr)
		End If

		If mTipoBanco = -1 Then
			Err.Raise(1020, ctObj & "Exclui", Nothing, ctErr)
		End If

		With pObjeto
			mvarSQL = "DELETE FROM CPA_ESCALA_DETALHE"
			mvarSQL = mvarSQL & " WHERE CodEmpresa = $[" & mCodEmpresa
			mvarSQL = mvarSQL & "] AND Competencia = %" & .Competencia
			mvarSQL = mvarSQL & " AND Cracha = $[" & .Cracha & "]"
			mvarSQL = mvarSQL & " AND DataEscalada = @" & .DataEscalada
		End With
		With CR77Lib.oSQL
			If .CR_Traduz(mvarSQL, False) Then

				mCnx.Execute(.CR_SQLGerado)

			Else
				Err.Raise(1019, ctObj & "Exclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
			End If
		End With

	End Sub
	
	''' <summary>
	''' Drops every day of the given badge for exactly the object's competence; only Competencia and
	''' Cracha are read from pObjeto.
	''' </summary>
	Public Sub LimpaEscalaAtual(ByVal pObjeto As o77EscDetalheNew)
		'Deleta um o77EscDetalheNew extraído do set independentemente da existencia do objeto no set
		Dim mvarSQL As String = ""

		If mCnx Is Nothing Then
			Err.Raise(1002, ctObj & "LimpaEscalaAtual", Nothing, ctErr)
		End If

		If mTipoBanco = -1 Then
			Err.Raise(1020, ctObj & "LimpaEscalaAtual", Nothing, ctErr)
		End If

		With pObjeto
			mvarSQL = "DELETE FROM CPA_ESCALA_DETALHE"
			mvarSQL = mvarSQL & " WHERE CodEmpresa = $[" & mCodEmpresa
			mvarSQL = mvarSQL & "] AND Competencia = %" & .Competencia
			mvarSQL = mvarSQL & " AND Cracha = $[" & .Cracha & "]"
		End With
		With CR77Lib.oSQL
			If .CR_Traduz(mvarSQL, False) Then

				mCnx.Execute(.CR_SQLGerado)

			Else
				Err.Raise(1019, ctObj & "LimpaEscalaAtual", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
			End If
		End With
		
	End Sub
	
	''' <summary>
	''' Uses &gt;=, so a competence of 5 removes that badge's rows for competence 5, 6 and every
	''' later value.
	''' </summary>
	Public Sub LimpaEscalaFutura(ByVal pObjeto As o77EscDetalheNew)
		'Deleta um o77EscDetalheNew extraído do set independentemente da existencia do objeto no set
		Dim mvarSQL As String = ""

		If mCnx Is Nothing Then
			Err.Raise(1002, ctObj & "LimpaEscalaFutura", Nothing, ctErr)
		End If

		If mTipoBanco = -1 Then
			Err.Raise(1020, ctObj & "LimpaEscalaFutura", Nothing, ctErr)
		End If

		With pObjeto
			mvarSQL = "DELETE FROM CPA_ESCALA_DETALHE"
			mvarSQL = mvarSQL & " WHERE CodEmpresa = $[" & mCodEmpresa
			mvarSQL = mvarSQL & "] AND Competencia >= %" & .Competencia
			mvarSQL = mvarSQL & " AND Cracha = $[" & .Cracha & "]"
		End With
		With CR77Lib.oSQL
			If .CR_Traduz(mvarSQL, False) Then

				mCnx.Execute(.CR_SQLGerado)

			Else
				Err.Raise(1019, ctObj & "LimpaEscalaFutura", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
			End If
		End With
		
	End Sub
	
	''' <summary>
	''' Returns Nothing on any failure: unlike the other methods it shows errors through
	''' CR_ExibeErros instead of raising them, and the result is assigned only after the whole loop
	''' has run.
	''' </summary>
	Public Function BuscaCalendario(ByVal pGrupo As String, ByVal pDataI As String, ByVal pDataF As String) As Collection
		On Error GoTo L1

		Dim TRs As Recordset
		Dim mvarSQL As String = ""
		Dim TCol As New Collection
		Dim TResp As Short
		Dim TDia As o77DiaCalendario

		BuscaCalendario = Nothing

		If mCnx Is Nothing Then
			TResp = CR77Lib.oErr.CR_ExibeErros(1002, "", 16, "Método: MontaSet", 1)
			Exit Function
		End If

		If mTipoBanco = -1 Then
			TResp = CR77Lib.oErr.CR_ExibeErros(1020, "", 16, "Método: MontaSet", 1)
			Exit Function
		End If

		mvarSQL = "SELECT * FROM RGL_HORARIO_CALENDARIO"
		mvarSQL = mvarSQL & " WHERE "
		mvarSQL = mvarSQL & " CodEmpresa =$[" & mCodEmpresa & "]"
		mvarSQL = mvarSQL & " AND CodGrupo =$[" & pGrupo & "]"
		mvarSQL = mvarSQL & " AND Dia >=  @" & pDataI & " AND Dia <= @" & pDataF
		mvarSQL = mvarSQL & " ORDER BY DIA"

		With CR77Lib.oSQL
			If .CR_Traduz(mvarSQL, False) Then

				TRs = mCnx.Execute(.CR_SQLGerado, , 0)

			Else
				TResp = CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: MontaSet", 0)
				Exit Function
			End If
		End With

		Do While Not TRs.EOF
			TDia = New o77DiaCalendario
			With TDia
				.Data = CStr(TRs.Fields("dia").Value)
				' Rows read through RGL_HORARIO_CALENDARIO carry the day and its occurrence type;
				' neither field gets the empty-value prefix used in the Carrega loops.
				.Ocorrencia = CShort(TRs.Fields("TipoOcorrencia").Value)
			End With
			TCol.Add(TDia)
			TRs.MoveNext()
			VBLibrary.VB6Methods.DoEvents6()
		Loop
		BuscaCalendario = TCol

L0:
		' Reached both on success and, through Resume L0, after an error; the state test avoids
		' closing a recordset that was never opened or is already closed.
		If Not TRs Is Nothing AndAlso (TRs.State And ObjectStateEnum.adStateOpen) <> 0 Then TRs.Close()
		TRs = Nothing
		Exit Function

L1:
		' Any runtime error inside the method lands here, is shown, and control goes back to the
		' cleanup at L0.
		TResp = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MontaSet", 0)
		Resume L0
	End Function
	
	Private Sub Class_Initialize_VB6()
	End Sub
	
	Private Sub Class_Terminate_VB6()
		' Only drops this object's references; the caller's connection is not closed here.
		On Error Resume Next
		mDset = Nothing
		mCnx = Nothing
	End Sub
	
	Public Sub New()
		MyBase.New()
		Class_Initialize_VB6()
	End Sub
	
	''' <summary>
	''' Runs the cleanup in Class_Terminate_VB6 and tells the collector no finalizer call is needed
	''' for this object.
	''' </summary>
	Public Sub Dispose() Implements System.IDisposable.Dispose
		Dispose(True)
		System.GC.SuppressFinalize(Me)
	End Sub
	
	Protected Overridable Sub Dispose(ByVal disposing As Boolean)
		' The disposing flag is not checked, so the same cleanup runs whatever value is passed.
		Class_Terminate_VB6()
	End Sub
End Class
