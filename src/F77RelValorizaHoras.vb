' Builds and previews an hour-bank valuation report per person over a range of payroll
' competences. Form_Load fills the filial, lotação and cargo pick lists and the competence boxes.
' The toolbar's IMPRIME key runs sImprime, which checks the range and the payroll setup, clears
' this station's Origem 1 rows from three work tables, refills them in passes that each read what
' the previous pass wrote, and then gives the report a selection formula. A person picked in
' CRMATR1 (lCodPessoa) replaces the list filters in every pass. The item formats written at load
' time are read back by fixed character widths in sImprime, so both sides must change together.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class F77RelValorizaHoras
	''' <summary>
	''' Report manager used by sImprime; it is replaced by a new instance on every run before the
	''' report file and formulas are set.
	''' </summary>
	Dim Report1 As CRRelMgr80.CRGerenciadorRelatorios = New CRRelMgr80.CRGerenciadorRelatorios
	
	''' <summary>
	''' Person picked in CRMATR1, or 0 when the pick was cancelled or failed. Any value above 0
	''' makes every pass in sImprime, and the report formula, filter on this one person and ignore
	''' the filial, lotação and cargo lists.
	''' </summary>
	Dim lCodPessoa As Integer
	Dim nroPrm As Short
	
	Dim sUsrPrivInd As String = ""
	
	''' <summary>
	''' oLot and oCargo are read like cursors: properties are set, MontaSet opens the set, and rows
	''' are read while Retorno is 0, with LeProximo moving to the next one.
	''' </summary>
	Dim oLot As o76Lotacao = New o76Lotacao
	Dim oCargo As o76CadCargos = New o76CadCargos
	Dim oFilial As o76Filial = New o76Filial
	Dim Oper As o77Periodo = New o77Periodo
	''' <summary>
	''' Holds the rubric setup per sindicato. Its connection is set in Form_Load, and sImprime calls
	''' CarregaRubricas on it twice: once for payment and discount rubrics and once for compensation
	''' rubrics.
	''' </summary>
	Dim oCadValHoras As o77CadValorizacaoHoras = New o77CadValorizacaoHoras
	''' <summary>
	''' Reused as the loop variable when walking oCadValHoras.Ocorrencias, so the instance created
	''' here is replaced on the first iteration.
	''' </summary>
	Dim oValHoras As o77ValorizacaoHoras = New o77ValorizacaoHoras
	
	''' <summary>
	''' Reloads the cargo list when the checkbox changes. The connection and bank type are set again
	''' on each call before MontaSet, and the list is cleared first so items are not appended to the
	''' previous load.
	''' </summary>
	Private Sub Check1_Click() Handles Check1.Click
		With oCargo
			CR77LibLogin.SetaConexao(.BD)
			.TipoBanco = CR77LibLogin.HSIS.BDClasse
			.CodEmpresa = CR77Lib.P_EmpCargo
			.TotalSet = True
			.OrdemSet = 1
			' Checked (1) sends Habilitado 0 and unchecked sends 1; Form_Load opens the list with
			' Habilitado 0.
			.Habilitado = If(Check1.Value = 1, 0, 1)
			.MontaSet()
		End With
		
		LstCargo.Clear()
		While oCargo.Retorno = 0
			' Each item is the cargo code padded or cut to exactly 8 characters, then ' - ' and
			' the name. sImprime takes the first 8 characters and trims them to get the code back,
			' so this width must match there.
			LstCargo.AddItem(VB.Left(oCargo.CodCargo & Space(8), 8) & " - " & oCargo.Denominacao)
			oCargo.LeProximo()
		End While
	End Sub
	
	''' <summary>
	''' Reloads the lotação list with LotAtiva 0 when the box is checked and 1 otherwise. Unlike
	''' Check1_Click it does not set the connection again, so it depends on Form_Load having already
	''' connected oLot.
	''' </summary>
	Private Sub chkDesabilitadas_Click() Handles chkDesabilitadas.Click
		With oLot
			.CodEmpresa = CR77Lib.P_EmpLotac
			.TotalSet = True
			.LotAtiva = If(chkDesabilitadas.Value = 1, 0, 1)
			.MontaSet(crEnumLotSelectSet.cr0Lotacao)
		End With
		
		lstLotacao.Clear()
		While oLot.Retorno = 0
			' Lotação codes take a fixed 17-character slot before ' - '. sImprime reads the first
			' 17 characters and trims them, so this width and the one there must stay equal.
			lstLotacao.AddItem(VB.Left(oLot.CodLotacao & Space(17), 17) & " - " & oLot.Denominacao)
			oLot.LeProximo(crEnumLotSelectSet.cr0Lotacao)
		End While
	End Sub
	
    Private Sub cmdDesmarca_Click() Handles cmdDesmarca.Click
        Dim I As Short

        ' The list is hidden while each item's selection changes and shown again after the loop,
        ' so it appears only in its final state.
        lstLotacao.Visible = False
        For I = 0 To lstLotacao.ListCount - 1
            lstLotacao.Selected(I) = False
        Next I
        lstLotacao.Visible = True
    End Sub

    ''' <summary>
    ''' Marks every lotação. In sImprime a list with all items selected is treated like one with
    ''' none selected, and no lotação filter is added.
    ''' </summary>
    Private Sub cmdMarca_Click() Handles cmdMarca.Click
        Dim I As Short

        lstLotacao.Visible = False
        For I = 0 To lstLotacao.ListCount - 1
            lstLotacao.Selected(I) = True
        Next I
        lstLotacao.Visible = True
    End Sub
	
	''' <summary>
	''' Selects every cargo item. Like the other select-all buttons, this leaves sImprime with no
	''' cargo filter.
	''' </summary>
	Private Sub Command1_Click() Handles Command1.Click
		Dim iCont As Short
		
		LstCargo.Visible = False
		For iCont = 0 To LstCargo.ListCount - 1
			LstCargo.Selected(iCont) = True
		Next 
		LstCargo.Visible = True
	End Sub
	
	''' <summary>
	''' Clears every cargo selection. With none selected, sImprime adds no cargo filter either.
	''' </summary>
	Private Sub Command2_Click() Handles Command2.Click
		Dim iCont As Short
		
		LstCargo.Visible = False
		For iCont = 0 To LstCargo.ListCount - 1
			LstCargo.Selected(iCont) = False
		Next 
		LstCargo.Visible = True
	End Sub
	
	''' <summary>
	''' Selects every filial item, which in sImprime means no filial filter.
	''' </summary>
	Private Sub Command3_Click() Handles Command3.Click
		Dim I As Short
		
		lstFilial.Visible = False
		For I = 0 To lstFilial.ListCount - 1
			lstFilial.Selected(I) = True
		Next I
		lstFilial.Visible = True
	End Sub
	
	''' <summary>
	''' Clears every filial selection.
	''' </summary>
	Private Sub Command4_Click() Handles Command4.Click
		Dim I As Short
		
		lstFilial.Visible = False
		For I = 0 To lstFilial.ListCount - 1
			lstFilial.Selected(I) = False
		Next I
		lstFilial.Visible = True
	End Sub
	
	
    ''' <summary>
    ''' Sends errors raised by the person picker to the shared error display; the returned value is
    ''' not used.
    ''' </summary>
    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        Dim I As Short

        I = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)
    End Sub
    ''' <summary>
    ''' Stores the picker's chosen code in lCodPessoa. A false Status resets it to 0, so sImprime
    ''' falls back to the list filters. The mouse pointer goes back to the arrow either way.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        On Error GoTo TrataErro

        If Status = True Then
            lCodPessoa = Me.CRMATR1.CR_oCodPessoa
        Else
            lCodPessoa = 0
        End If

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.VB6Arrow

Fim:
        Exit Sub
TrataErro:
        Dim nRet As Short

        nRet = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Sub: CRMATR1_Resposta")
        ' CR_TrataErros decides how to continue: a return of 5 resumes at the statement after the
        ' failing one, and any other value jumps to Fim and leaves.
        If nRet = 5 Then Resume Next
        Resume Fim

    End Sub

    ''' <summary>
    ''' Dispatches toolbar buttons by their Key: SAI unloads the form and IMPRIME runs sImprime.
    ''' Other keys do nothing.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error Resume Next
        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
            Case "IMPRIME"
                Call sImprime()
        End Select
    End Sub
	
	''' <summary>
	''' Prepares the form: toolbar, person picker, connections, the three pick lists and the
	''' competence range. The order matters because oCadValHoras and oLot get their connections
	''' here, and sImprime and chkDesabilitadas_Click use them without setting them again.
	''' </summary>
	Private Sub Form_Load() Handles MyBase.Load
		CR77Lib.setaHelpContextID(Me)
		Me.Icon = CR77LibView.FMDI.Icon
		
		CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
		CRTBAR1.CR_SetBarra("0000001")
		
		sUsrPrivInd = L_LIB.A_Priv.RELBCOHORA
		
		Me.Top = 50
		Me.Left = 50
		SSTab.Tab = 0
		
		
		' Configures the person picker before starting it. If CR_fStartMATRIC returns False, the
		' form is unloaded.
		With CRLibMatric.MATRIC
			.Candidato = 0
			.Cadastro = CRSelMat80.crEnumTipoCadastro.cr0_Ambos
			.Pessoa = CRSelMat80.crEnumTipoPessoa.cr0_TodasAsPessoas
			.Situacao = CRSelMat80.crEnumUltimaSituacao.cr2_Afastado
			.PermiteSelecao = True
			
			If CRLibMatric.CR_fStartMATRIC(Me.CRMATR1) = False Then
				VBLibrary.VB6Methods.Unload6(Me)
			End If
		End With
		
		
		' sImprime calls CarregaRubricas on this object without setting a connection, so this step
		' must run before any report run.
		With oCadValHoras
			.BDClasse = CR77LibLogin.HSIS.BDClasse
			CR77LibLogin.SetaConexao(.BDConexao)
		End With
		
		Call sListaFilial()
		
		'CARREGA Lotacao
		With oLot
			CR77LibLogin.SetaConexao(.BD)
			.BDClasse = CR77LibLogin.HSIS.BDClasse
			.CodEmpresa = CR77Lib.P_EmpLotac
			.TotalSet = True
			' Only active lotações are listed at load; chkDesabilitadas reloads the list with the
			' other value.
			.LotAtiva = 1
			.MontaSet(crEnumLotSelectSet.cr0Lotacao)
		End With
		
		lstLotacao.Clear()
		While oLot.Retorno = 0
			lstLotacao.AddItem(VB.Left(oLot.CodLotacao & Space(17), 17) & " - " & oLot.Denominacao)
			oLot.LeProximo(crEnumLotSelectSet.cr0Lotacao)
		End While
		
		
		'CARREGA Cargo
		With oCargo
			CR77LibLogin.SetaConexao(.BD)
			.TipoBanco = CR77LibLogin.HSIS.BDClasse
			.CodEmpresa = CR77Lib.P_EmpCargo
			.TotalSet = True
			.OrdemSet = 1
			' Cargo starts with Habilitado 0, the same value Check1_Click sends when the box is
			' checked.
			.Habilitado = 0
			.MontaSet()
		End With
		
		LstCargo.Clear()
		While oCargo.Retorno = 0
			LstCargo.AddItem(VB.Left(oCargo.CodCargo & Space(8), 8) & " - " & oCargo.Denominacao)
			oCargo.LeProximo()
		End While
		
		' Only a warning, so loading continues. sImprime later uses the first 4 characters of this
		' parameter as the folha code in all its payroll queries.
		If L_LIB.oRegParam.BcoHorasFolha = "" Then
			VBLibrary.VB6Methods.MsgBox6("Folha para consulta do banco de horas não informada, revise parâmetro 36", MsgBoxStyle.Information, "AVISO")
		End If
		
		' The active competence comes as six characters YYYYMM, and '@@@@/@@' puts a slash after
		' the year, giving YYYY/MM. The final competence starts equal to the initial one, so a run
		' covers one month unless the user changes it.
		mskCompetIni.Text = VBLibrary.VB6Methods.Format6(L_LIB.fBuscaCompAtiva(), "@@@@/@@")
		mskCompetFim.Text = mskCompetIni.Text
		' Called directly so the final competence box gets its mask at load, before the user ever
		' focuses it.
		mskCompetFim_GotFocus()
    End Sub
	
	
	''' <summary>
	''' Fills lstFilial with the company's enabled filiais (filHabilitado 0 or null), ordered by
	''' company and number. Each item is the filial number zero-padded to 4 digits, then ' - ' and
	''' the name; sImprime reads the first 4 characters back with Val.
	''' </summary>
	Private Sub sListaFilial()
		Dim rs As ADODB.Recordset
		Dim SQL As String
		
		On Error GoTo TrataErro
		
		SQL = "SELECT DISTINCT F.filCodEmpresa,F.filNroFilial,F.filNomeFilial "
		lstFilial.Clear()
		
		' When the user level is above 0 and the restriction type is above 1, the query joins the
		' profile tables so only filiais linked to one of the user's profiles are listed;
		' otherwise every enabled filial of the company is listed. DISTINCT keeps a filial shared
		' by several profiles from appearing twice.
		If (CR77LibLogin.HSIS.UsrNivel > 0) And (CR77Lib.oModObj.CR_TipoRestricao > 1) Then
			SQL = SQL & " FROM FILIAL F,SIS_PERFIL_FILIAL PF"
			SQL = SQL & " WHERE F.filCodEmpresa = PF.CodEmpresa"
			SQL = SQL & " AND F.filNroFilial = PF.NroFilial"
			SQL = SQL & " AND F.filCodEmpresa  in ('" & fTextoSQL(CR77LibLogin.HSIS.CodEmpresa) & "')"
			SQL = SQL & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
			
			SQL = SQL & " AND PF.CodPerfil IN "
			SQL = SQL & " (SELECT UP.CodPerfil FROM SIS_USUARIO_PERFIL UP"
			' The user name is compared in upper case, and its apostrophes are doubled by
			' fTextoSQL before it is placed between quotes.
			SQL = SQL & " WHERE UP.CodUsuario='" & fTextoSQL(UCase(CR77LibLogin.HSIS.UsrNome)) & "')"
		Else
			SQL = SQL & " FROM FILIAL F"
			SQL = SQL & " WHERE F.filCodEmpresa  in ('" & fTextoSQL(CR77LibLogin.HSIS.CodEmpresa) & "')"
			SQL = SQL & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
		End If
		
		SQL = SQL & " ORDER BY F.filCodEmpresa, F.filNroFilial ASC"
		
		rs = CR77LibLogin.HSIS.BDConexao.Execute(SQL, , 0)
		
		While Not rs.EOF
			' Right('0000' & n, 4) pads the number to four digits: 7 becomes 0007 and 123 becomes
			' 0123.
			lstFilial.AddItem(VB.Right("0000" & rs.Fields("FilNroFilial").Value, 4) & " - " & rs.Fields("filNomeFilial").Value)
			rs.MoveNext()
		End While
		
aFim: 
		' Reached both at the normal end and from the error handler, so the recordset is closed
		' only when it was created.
		If Not rs Is Nothing Then rs.Close()
		rs = Nothing
		Exit Sub
TrataErro: 
		Dim nRet As Short
		
		nRet = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Filiais")
		' A return of 5 resumes after the failing line; anything else goes to aFim to close the
		' recordset and leave.
		If nRet = 5 Then Resume Next
		Resume aFim
	End Sub
	
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
    End Sub
	
	''' <summary>
	''' Doubles each apostrophe so a value can be placed inside a single-quoted SQL literal: d'Água
	''' becomes d''Água.
	''' </summary>
	Private Function fTextoSQL(ByVal pTexto As String) As String
		fTextoSQL = Replace(pTexto, "'", "''")
	End Function
	
	''' <summary>
	''' Runs the whole report. After checking the range and the payroll setup, it rebuilds this
	''' station's work rows in this order: previous balance, the Passo 2 zeroing, payroll payments
	''' and discounts by date (Fase 2/4), occurrences merged with those payroll rows into a running
	''' balance (Fase 3/4), final balance per person, compensation rubrics (Fase 4/4), and a
	''' compensation row for each listed person. Each pass reads rows written by earlier ones, so
	''' the order cannot change. Errors go to TrataErro, which reports the failing line with Erl.
	''' </summary>
	Sub sImprime()
		On Error GoTo TrataErro
		
		Dim I As Short
		Dim rs As ADODB.Recordset
		Dim rsComp As ADODB.Recordset
		Dim SQL As String
		Dim sSQL As String
        Dim sSQLComp As String
        Dim sSQLImagem As String
        Dim sSQLOcorExt As String
		Dim sFiltros As String
        Dim sCond As String
		Dim sCodFilial As String
		Dim nVlrBco As Short
		Dim nVlrBcoNeg As Short
		Dim nCodPessoa As Integer
		Dim iCont As Short
        Dim dData As String
        Dim dDataAux As String
		Dim PercProgresso As Single
		Dim ProgAtual As Integer
		Dim sExcecao As String
        Dim nHorasCents As Short
		Dim Sindicato() As TD_ValorizaHoras
		Dim ValoresFin() As TD_ValorizaHorasPessoa
		Dim vCompCenrs As Double
		Dim vPagamento As Double
		Dim vDesconto As Double
		Dim vPagamentoPercent As Double
		Dim vDescontoPercent As Double
		Dim StrCodigos As String
		Dim StrCodigosDesc As String
        Dim DescComp As String
		Dim SindLoop As Short

        ' Both ends of the range must be valid competences; otherwise message 535 is shown and
        ' focus moves to the failing box.
        If (CR77Lib.oLib.CR_fValidaCompetencia(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompetIni)) <> CRLib80.crEnumValCompetencia.cr0CompetenciaValida) Then
            I = CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
            mskCompetIni.SetFocus()
            Exit Sub
        End If
        If (CR77Lib.oLib.CR_fValidaCompetencia(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompetFim)) <> CRLib80.crEnumValCompetencia.cr0CompetenciaValida) Then
            I = CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
            mskCompetFim.SetFocus()
            Exit Sub
        End If
        ' Looks up the payroll setup for the bank-hours folha (the first 4 characters of
        ' BcoHorasFolha) at the final competence. If there is no row, the run stops.
        SQL = "SELECT pclreserva FROM PARAMCALC "
        SQL = SQL & " where pclCodEmpresa='" & fTextoSQL(CR77LibLogin.HSIS.CodEmpresa) & "'"
        SQL = SQL & " and pclCodFolha='" & fTextoSQL(VB.Left(L_LIB.oRegParam.BcoHorasFolha, 4)) & "'"
        SQL = SQL & " and pclDataCompetencia = " & CRLib80.CRBiblioteca.GetTextBoxValue(mskCompetFim)
        rs = CR77LibLogin.HSIS.BDConexao.Execute(SQL, , 0)
        If rs.EOF Then
            VBLibrary.VB6Methods.MsgBox6("Folha não encontrada na Competência Final.", MsgBoxStyle.Information, "AVISO")
            Exit Sub
        Else
            ' The run goes on only when the first character of pclReserva is 1; any other value
            ' stops it with a notice.
            If VB.Left(rs.Fields("pclReserva").Value, 1) <> 1 Then
                VBLibrary.VB6Methods.MsgBox6("Competência Final não liberada para consulta.", MsgBoxStyle.Information, "AVISO")
                Exit Sub
            End If
        End If

        ' The hourglass is set only after the early exits above, and Fim restores the arrow on
        ' both the normal and the error path.
        VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.VB6Hourglass
		
		'Monta Filtros Gerais de Selecao
		sFiltros = ""
		sExcecao = ""
		
        ' Each list adds a filter only when some, but not all, of its items are selected. Two
        ' strings are built side by side: sFiltros in SQL on the payroll header columns, and
        ' sExcecao in the report's formula syntax ({TABLE.FIELD} in [...]) for the selection
        ' formula at the end.
        sCodFilial = ""
        If (lstFilial.SelCount > 0) And (lstFilial.ListCount <> lstFilial.SelCount) Then
            For I = 0 To lstFilial.ListCount - 1
                If lstFilial.Selected(I) = True Then
                    ' Val of the first 4 characters turns '0007 - name' into 7, so filial numbers
                    ' go into the list unquoted.
                    sCodFilial = sCodFilial & Val(VB.Left(lstFilial.List(I), 4)) & ","
                End If
            Next I
            ' Drops the trailing comma left by the loop, so '3,7,' becomes '3,7'. The branch runs
            ' only when at least one item is selected, so the string is never empty here.
            sCodFilial = VB.Left(sCodFilial, VBLibrary.VB6Methods.Len6(sCodFilial) - 1)
            sFiltros = sFiltros & " AND fihNroFilial IN (" & sCodFilial & ")"
			sExcecao = " and {MATRICULA_EXTERNA.MTENROFILIAL} in [" & sCodFilial & "]"
		End If
		
		sCodFilial = ""
		If (lstLotacao.SelCount > 0) And (lstLotacao.ListCount <> lstLotacao.SelCount) Then
			For I = 0 To lstLotacao.ListCount - 1
				If lstLotacao.Selected(I) = True Then
					' Lotação and cargo codes are compared as text, so each one is quoted with its
					' apostrophes doubled.
					sCodFilial = sCodFilial & "'" & fTextoSQL(Trim(VB.Left(lstLotacao.List(I), 17))) & "',"
				End If
			Next I
			sCodFilial = VB.Left(sCodFilial, VBLibrary.VB6Methods.Len6(sCodFilial) - 1)
			sFiltros = sFiltros & " AND fihCodLotacao IN (" & sCodFilial & ")"
			sExcecao = sExcecao & " and {PESSOA_FUNC.PFUCODLOTACAO} in [" & sCodFilial & "]"
		End If
		
		sCodFilial = ""
		If (LstCargo.SelCount > 0) And (LstCargo.ListCount <> LstCargo.SelCount) Then
			For I = 0 To LstCargo.ListCount - 1
				If LstCargo.Selected(I) = True Then
					sCodFilial = sCodFilial & "'" & fTextoSQL(Trim(VB.Left(LstCargo.List(I), 8))) & "',"
				End If
			Next I
			sCodFilial = VB.Left(sCodFilial, VBLibrary.VB6Methods.Len6(sCodFilial) - 1)
			sFiltros = sFiltros & " AND fihCodCargo IN (" & sCodFilial & ")"
			sExcecao = sExcecao & " and {PESSOA_FIS_FUNC.PFFCODCARGO} in [" & sCodFilial & "]"
		End If
		
        ' Clears only this station's Origem 1 rows in the three work tables. Each run therefore
        ' starts from empty tables for this station, and runs on other stations are not touched.
        ' The passes below insert or update rows keyed by NroEstacao and CodPessoa and rely on
        ' this.
        CR77LibLogin.HSIS.BDConexao.Execute("delete from CPA_VALORIZACAO_HORAS where NroEstacao = " & CR77LibLogin.HSIS.NroEstacao & " and Origem = 1")
        CR77LibLogin.HSIS.BDConexao.Execute("delete from CPA_VALORIZACAO_HORAS_SALDO where NroEstacao = " & CR77LibLogin.HSIS.NroEstacao & " and Origem = 1")
        CR77LibLogin.HSIS.BDConexao.Execute("delete from CPA_VALORIZACAO_HORAS_COMP where NroEstacao = " & CR77LibLogin.HSIS.NroEstacao & " and Origem = 1")
        '*********** PASSO 1 - carrega saldo anterior em negativo
        dData = VBLibrary.VB6Methods.Format6(VBLibrary.VB6VariantMethods.DateAdd6("m", -1, VBLibrary.VB6Methods.CDate6("01/" & Microsoft.VisualBasic.Right(mskCompetIni.Text, 2) & "/" & Microsoft.VisualBasic.Left(mskCompetIni.Text, 4))), "YYYYMM")
        SQL = "select count(finCodPessoa) as Tot"

        sSQLImagem = " from FICHAFINANC_HEADER, FICHAFINANC_DETALHE, MATRICULA_EXTERNA, PESSOA_FIS_FUNC, PESSOA_FUNC "
        sSQLImagem = sSQLImagem & " Where fihCodPessoa = finCodPessoa"
        sSQLImagem = sSQLImagem & " and fihTipoFolha  = finTipoFolha"
        sSQLImagem = sSQLImagem & " and fihTipoFolhaSecund = finTipoFolhaSecund"
        sSQLImagem = sSQLImagem & " and fihDataCompet = finDataCompet"
        sSQLImagem = sSQLImagem & " and fihDtInicVigencia = finDtInicVigencia"
        sSQLImagem = sSQLImagem & " and fihCaracFolha  = finCaracFolha"
        sSQLImagem = sSQLImagem & " and fihcodpessoa = mteCodPessoa"
        sSQLImagem = sSQLImagem & " and fihcodpessoa = pffCodPessoa"
        sSQLImagem = sSQLImagem & " and fihcodpessoa = pfuCodPessoa"

        sSQLImagem = sSQLImagem & " and fihTipoFolhaSecund = '" & fTextoSQL(VB.Left(L_LIB.oRegParam.BcoHorasFolha, 4)) & "'"
        sSQLImagem = sSQLImagem & " and fihDataCompet = " & dData
        ' Only the two balance rubrics named in the registry parameters are read, from the folha
        ' of that previous month.
        sSQLImagem = sSQLImagem & " and (finCodigoRubrica = " & L_LIB.oRegParam.BcoHorasSaldoNeg
        sSQLImagem = sSQLImagem & " or finCodigoRubrica = " & L_LIB.oRegParam.BcoHorasSaldoPos & ")"
        sSQLImagem = sSQLImagem & " and fihCodEmpresa = '" & fTextoSQL(CR77LibLogin.HSIS.CodEmpresa) & "'"
        ' A picked person replaces the list filters; the same choice is repeated in every pass.
        If lCodPessoa > 0 Then
            sSQLImagem = sSQLImagem & " AND fihCodPessoa = " & lCodPessoa
        Else
            sSQLImagem = sSQLImagem & sFiltros
        End If
        rs = CR77LibLogin.HSIS.BDConexao.Execute(SQL & sSQLImagem, , 0)
        ' Each progress step is 100 divided by the row count. When the count is 0, PercProgresso
        ' keeps its previous value, and the loop reads no rows anyway because it uses the same
        ' filter.
        If rs.Fields("Tot").Value > 0 Then
            PercProgresso = 100 / rs.Fields("Tot").Value
            ProgAtual = 0
        End If
        sSQL = "select finCodPessoa, finCodigoRubrica, finValorReferencia "
        sSQLImagem = sSQLImagem & " Order by fihCodPessoa"
        rs = CR77LibLogin.HSIS.BDConexao.Execute(sSQL & sSQLImagem, , 0)
        With CR77Lib.oProgresso
            .CR_iPermiteInterromper = False
            .CR_iTituloJanela = "Gerando Informações"
            .CR_iTituloProcesso = "Valorização de Horas"
        End With

        If Not rs.EOF Then
            Do While Not rs.EOF
                ProgAtual = ProgAtual + 1
                CR77Lib.oProgresso.CR_SetProgresso("Fase 1/4", ProgAtual * PercProgresso)

                nVlrBco = 0
                nVlrBcoNeg = 0
                vCompCenrs = 0
                nCodPessoa = CInt(rs.Fields("finCodPessoa").Value)
                ' BcoHorasSaldoNeg fills nVlrBco and BcoHorasSaldoPos fills nVlrBcoNeg, both in
                ' minutes from fConvCent. vCompCenrs keeps the decimal-hours value as read.
                Select Case rs.Fields("finCodigoRubrica").Value
                    Case L_LIB.oRegParam.BcoHorasSaldoNeg
                        nVlrBco = fConvCent(CDbl(CR77Lib.oLib.CR_fFormataValor(rs.Fields("finValorReferencia").Value)))
                    Case L_LIB.oRegParam.BcoHorasSaldoPos
                        nVlrBcoNeg = fConvCent(CDbl(CR77Lib.oLib.CR_fFormataValor(rs.Fields("finValorReferencia").Value)))
                End Select
                vCompCenrs = CDbl(CR77Lib.oLib.CR_fFormataValor(rs.Fields("finValorReferencia").Value))
                rs.MoveNext()

                SQL = "Insert into CPA_VALORIZACAO_HORAS_SALDO (NroEstacao,CodPessoa,Origem,Saldo,SaldoIni,SaldoFim)"
                SQL = SQL & " values (" & CR77LibLogin.HSIS.NroEstacao & "," & nCodPessoa & ",1,"
                ' The sign is chosen by nVlrBco, so a negative-balance row is written negated.
                ' Example: 2.50 gives nVlrBco 150, so Saldo is -150 and SaldoIni and SaldoFim get
                ' the 2.50 value with a minus prefix. A positive-balance row is written unsigned,
                ' and each rubric row read inserts one saldo row.
                If nVlrBco > 0 Then
                    SQL = SQL & -1 * nVlrBco & ","
                    SQL = SQL & "-" & CR77Lib.oLib.CR_fDesformatVlr(vCompCenrs) & ","
                    SQL = SQL & "-" & CR77Lib.oLib.CR_fDesformatVlr(vCompCenrs)
                Else
                    SQL = SQL & nVlrBcoNeg & ","
                    SQL = SQL & CR77Lib.oLib.CR_fDesformatVlr(vCompCenrs) & ","
                    SQL = SQL & CR77Lib.oLib.CR_fDesformatVlr(vCompCenrs)
                End If
                SQL = SQL & ")"
                CR77LibLogin.HSIS.BDConexao.Execute(SQL)
            Loop
        End If
        '*********** FIM - carrega saldo anterior em negativo
		
		'*********** PASSO 2 - carrega 13º salario para o saldo do banco de horas
        sSQLImagem = " from FICHAFINANC_HEADER, FICHAFINANC_DETALHE, MATRICULA_EXTERNA, PESSOA_FIS_FUNC, PESSOA_FUNC "
        sSQLImagem = sSQLImagem & " Where fihCodPessoa = finCodPessoa"
        sSQLImagem = sSQLImagem & " and fihTipoFolha  = finTipoFolha"
        sSQLImagem = sSQLImagem & " and fihTipoFolhaSecund = finTipoFolhaSecund"
        sSQLImagem = sSQLImagem & " and fihDataCompet = finDataCompet"
        sSQLImagem = sSQLImagem & " and fihDtInicVigencia = finDtInicVigencia"
        sSQLImagem = sSQLImagem & " and fihCaracFolha  = finCaracFolha"
        sSQLImagem = sSQLImagem & " and fihcodpessoa = mteCodPessoa"
        sSQLImagem = sSQLImagem & " and fihcodpessoa = pffCodPessoa"
        sSQLImagem = sSQLImagem & " and fihcodpessoa = pfuCodPessoa"
        sSQLImagem = sSQLImagem & " and fihTipoFolhaSecund = '" & fTextoSQL(VB.Left(L_LIB.oRegParam.BcoHorasFolha, 4)) & "'"
        sSQLImagem = sSQLImagem & " and fihDataCompet = " & dData
        ' The previous month's folha is read again, this time for rubric 1100 only, with the same
        ' person or list filters.
        sSQLImagem = sSQLImagem & " and finCodigoRubrica = 1100"
        sSQLImagem = sSQLImagem & " and fihCodEmpresa = '" & fTextoSQL(CR77LibLogin.HSIS.CodEmpresa) & "'"
        If lCodPessoa > 0 Then
            sSQLImagem = sSQLImagem & " AND fihCodPessoa = " & lCodPessoa
        Else
            sSQLImagem = sSQLImagem & sFiltros
        End If
        sSQL = "select finCodPessoa, finCodigoRubrica, finValorReferencia "
        sSQLImagem = sSQLImagem & " Order by fihCodPessoa"
        rs = CR77LibLogin.HSIS.BDConexao.Execute(sSQL & sSQLImagem, , 0)

        If Not rs.EOF Then
            Do While Not rs.EOF
                vCompCenrs = 0
                nCodPessoa = CInt(rs.Fields("finCodPessoa").Value)
                vCompCenrs = CDbl(CR77Lib.oLib.CR_fFormataValor(rs.Fields("finValorReferencia").Value))
                rs.MoveNext()
                ' For each person with a positive value in that rubric, the saldo row is set to
                ' zero, or created with zeros if Passo 1 wrote none. That person's previous
                ' balance therefore does not reach the running balance or SaldoFim below.
                If vCompCenrs > 0 Then
                    SQL = "Select * from CPA_VALORIZACAO_HORAS_SALDO where NroEstacao = " & CR77LibLogin.HSIS.NroEstacao & " and CodPessoa = " & nCodPessoa & " And Origem = 1"
                    rsComp = CR77LibLogin.HSIS.BDConexao.Execute(SQL, , 0)
                    If rsComp.EOF Then
                        SQL = "Insert into CPA_VALORIZACAO_HORAS_SALDO (NroEstacao,CodPessoa,Origem,Saldo,SaldoIni,SaldoFim)"
                        SQL = SQL & " values (" & CR77LibLogin.HSIS.NroEstacao & "," & nCodPessoa & ",1,0,0,0)"
                    Else
                        SQL = "Update CPA_VALORIZACAO_HORAS_SALDO set Saldo = 0, SaldoIni = 0, SaldoFim = 0"
                        SQL = SQL & " Where NroEstacao = " & CR77LibLogin.HSIS.NroEstacao & " and CodPessoa = " & nCodPessoa
                        SQL = SQL & " And Origem = 1"
                    End If
                    CR77LibLogin.HSIS.BDConexao.Execute(SQL)
                End If
            Loop
        End If
        '*********** FIM - carrega 13º salario para o saldo do banco de horas

        CR77Lib.oProgresso.CR_Termina()

        '*********** PASSO 3 - Carrega usuários com ocorrência
        sSQLImagem = " from FICHAFINANC_HEADER, FICHAFINANC_DETALHE, MATRICULA_EXTERNA, PESSOA_FIS_FUNC, PESSOA_FUNC"
        sSQLImagem = sSQLImagem & " Where fihCodPessoa = finCodPessoa"
        sSQLImagem = sSQLImagem & " and fihTipoFolha  = finTipoFolha"
        sSQLImagem = sSQLImagem & " and fihTipoFolhaSecund = finTipoFolhaSecund"
        sSQLImagem = sSQLImagem & " and fihDataCompet = finDataCompet"
        sSQLImagem = sSQLImagem & " and fihDtInicVigencia = finDtInicVigencia"
        sSQLImagem = sSQLImagem & " and fihCaracFolha  = finCaracFolha"
        sSQLImagem = sSQLImagem & " and fihcodpessoa = mteCodPessoa"
        sSQLImagem = sSQLImagem & " and fihcodpessoa = pffCodPessoa"
        sSQLImagem = sSQLImagem & " and fihcodpessoa = pfuCodPessoa"
        sSQLImagem = sSQLImagem & " and fihTipoFolhaSecund = '" & fTextoSQL(VB.Left(L_LIB.oRegParam.BcoHorasFolha, 4)) & "'"
        ' The range now spans the initial to the final competence, compared as YYYYMM numbers.
        sSQLImagem = sSQLImagem & " and (fihDataCompet >= " & CRLib80.CRBiblioteca.GetTextBoxValue(mskCompetIni)
        sSQLImagem = sSQLImagem & " and fihDataCompet <= " & CRLib80.CRBiblioteca.GetTextBoxValue(mskCompetFim) & ")"
        sSQLImagem = sSQLImagem & " and fihCodEmpresa = '" & fTextoSQL(CR77LibLogin.HSIS.CodEmpresa) & "'"

        'carrega pagamentos e descontos dos sindicatos que estão em horas
        StrCodigos = ""
        StrCodigosDesc = ""
        SindLoop = 0
        ' Sindicato is filled from index 1 and slot 0 stays empty, so UBound above 0 means at
        ' least one sindicato has a payment or discount rubric. StrCodigos and StrCodigosDesc
        ' collect those codes separated by spaces.
        ReDim Sindicato(SindLoop)
        oCadValHoras.CarregaRubricas()
        If Not (oCadValHoras.Ocorrencias Is Nothing) Then

            For Each oValHoras In oCadValHoras.Ocorrencias
                If oValHoras.Pagamento <> "" Or oValHoras.Desconto <> "" Then
                    SindLoop = SindLoop + 1
                    ReDim Preserve Sindicato(SindLoop)
                    Sindicato(SindLoop).Sind = oValHoras.Sindicato
                    Sindicato(SindLoop).Pagamento = oValHoras.Pagamento
                    Sindicato(SindLoop).Desconto = oValHoras.Desconto
                    StrCodigos = StrCodigos & " " & oValHoras.Pagamento
                    StrCodigosDesc = StrCodigosDesc & " " & oValHoras.Desconto
                End If
            Next

        End If

        ' Adds one OR branch per sindicato, of the form (fihCodSindicato = 'S' and
        ' finCodigoRubrica in (pay,disc)), with only the codes that are filled. With no such
        ' sindicato, no rubric filter is added and every rubric of the folha in the range is read.
        If VBLibrary.VB6ArrayMethods.UBound6(Sindicato, 1) > 0 Then
            For SindLoop = 1 To VBLibrary.VB6ArrayMethods.UBound6(Sindicato, 1)
                If SindLoop = 1 Then
                    sSQLImagem = sSQLImagem & " and ("
                Else
                    sSQLImagem = sSQLImagem & " or"
                End If
                sSQLImagem = sSQLImagem & " (fihCodSindicato = '" & fTextoSQL(Sindicato(SindLoop).Sind) & "'"
                If Sindicato(SindLoop).Pagamento <> "" And Sindicato(SindLoop).Desconto <> "" Then
                    sSQLImagem = sSQLImagem & " and finCodigoRubrica in (" & Sindicato(SindLoop).Pagamento & "," & Sindicato(SindLoop).Desconto & "))"
                ElseIf Sindicato(SindLoop).Pagamento <> "" Then
                    sSQLImagem = sSQLImagem & " and finCodigoRubrica in (" & Sindicato(SindLoop).Pagamento & "))"
                ElseIf Sindicato(SindLoop).Desconto <> "" Then
                    sSQLImagem = sSQLImagem & " and finCodigoRubrica in (" & Sindicato(SindLoop).Desconto & "))"
                End If
            Next SindLoop
            sSQLImagem = sSQLImagem & ")"
        End If
        If lCodPessoa > 0 Then
            sSQLImagem = sSQLImagem & " AND fihCodPessoa = " & lCodPessoa
        Else
            sSQLImagem = sSQLImagem & sFiltros
        End If

        SQL = "select count(finCodPessoa) as Tot"
        rs = CR77LibLogin.HSIS.BDConexao.Execute(SQL & sSQLImagem, , 0)
        If rs.Fields("Tot").Value > 0 Then
            PercProgresso = 100 / rs.Fields("Tot").Value
            ProgAtual = 0
        End If

        sSQL = "select finCodPessoa, finCodigoRubrica, finValorReferencia, fihDataCompet"
        sSQLImagem = sSQLImagem & " Order by fihCodPessoa"
        rs = CR77LibLogin.HSIS.BDConexao.Execute(sSQL & sSQLImagem, , 0)
        With CR77Lib.oProgresso
            .CR_iPermiteInterromper = False
            .CR_iTituloJanela = "Gerando Informações"
            .CR_iTituloProcesso = "Valorização de Horas"
        End With

        ' Turns the space-separated lists into comma-bounded ones so InStr matches whole codes
        ' only: ' 101 205' becomes ',101,205,', and a search for ',10,' does not match inside 101.
        StrCodigos = StrCodigos & ","
        StrCodigos = Replace(StrCodigos, " ", ",")
        StrCodigosDesc = StrCodigosDesc & ","
        StrCodigosDesc = Replace(StrCodigosDesc, " ", ",")


        If Not rs.EOF Then
            Do While Not rs.EOF
                ProgAtual = ProgAtual + 1
                CR77Lib.oProgresso.CR_SetProgresso("Fase 2/4", ProgAtual * PercProgresso)

                nVlrBco = 0
                nVlrBcoNeg = 0
                vPagamentoPercent = 0
                vDescontoPercent = 0
                vCompCenrs = 0
                nCodPessoa = CInt(rs.Fields("finCodPessoa").Value)

                ' Each payroll row gets a date inside its competence: day 15 from competence
                ' 201705 on, and day 20 before it. The dd/MM/YYYY string becomes DataMarcada.
                If rs.Fields("fihDataCompet").Value >= 201705 Then
                    dDataAux = "15/" & Microsoft.VisualBasic.Right(rs.Fields("fihDataCompet").Value, 2) & "/" & Microsoft.VisualBasic.Left(rs.Fields("fihDataCompet").Value, 4)
                Else
                    dDataAux = "20/" & Microsoft.VisualBasic.Right(rs.Fields("fihDataCompet").Value, 2) & "/" & Microsoft.VisualBasic.Left(rs.Fields("fihDataCompet").Value, 4)
                End If

                ' A rubric in the payment list sets nVlrBco in minutes and vCompCenrs and
                ' vPagamentoPercent in decimal hours; one in the discount list does the same for
                ' nVlrBcoNeg and vDescontoPercent. If a code is in both lists, both are set and
                ' vCompCenrs keeps the discount value.
                If InStr(StrCodigos, "," & rs.Fields("finCodigoRubrica").Value & ",") > 0 Then
                    nVlrBco = fConvCent(CDbl(CR77Lib.oLib.CR_fFormataValor(rs.Fields("finValorReferencia").Value)))
                    vCompCenrs = CR77Lib.oLib.CR_fFormataValor(rs.Fields("finValorReferencia").Value)
                    vPagamentoPercent = CR77Lib.oLib.CR_fFormataValor(rs.Fields("finValorReferencia").Value)
                End If
                If InStr(StrCodigosDesc, "," & rs.Fields("finCodigoRubrica").Value & ",") > 0 Then
                    nVlrBcoNeg = fConvCent(CDbl(CR77Lib.oLib.CR_fFormataValor(rs.Fields("finValorReferencia").Value)))
                    vCompCenrs = CR77Lib.oLib.CR_fFormataValor(rs.Fields("finValorReferencia").Value)
                    vDescontoPercent = CR77Lib.oLib.CR_fFormataValor(rs.Fields("finValorReferencia").Value)
                End If
                SQL = "SELECT * FROM CPA_VALORIZACAO_HORAS "
                SQL = SQL & " where NroEstacao = " & CR77LibLogin.HSIS.NroEstacao
                SQL = SQL & " and CodPessoa = " & nCodPessoa
                SQL = SQL & " and DataMarcada = " & CR77Lib.oLib.CR_FormatDataEdit(dDataAux, CR77LibLogin.HSIS.BDClasse, "")
                SQL = SQL & " and Origem = 1"
                rsComp = CR77LibLogin.HSIS.BDConexao.Execute(SQL, , 0)
                ' One row is kept per person and date. The first payroll row for a date inserts it
                ' with Observacao 'Baixa do Banco' and zero HorasOrig and bank columns; later rows
                ' for the same date add into Pagamento, Desconto and the decimal columns.
                If rsComp.EOF Then
                    SQL = "Insert into CPA_VALORIZACAO_HORAS (NroEstacao,CodPessoa,DataMarcada,Origem,HorasOrig,BancoPOS,BancoNEG,"
                    SQL = SQL & "Pagamento,Desconto,Observacao,ValorCent,PagamentoCent,DescontoCent)"
                    SQL = SQL & " values (" & CR77LibLogin.HSIS.NroEstacao & "," & nCodPessoa & "," & CR77Lib.oLib.CR_FormatDataEdit(dDataAux, CR77LibLogin.HSIS.BDClasse, "") & ",1,0,0,0,"
                    SQL = SQL & nVlrBco & "," & nVlrBcoNeg & ",'Baixa do Banco'," & CR77Lib.oLib.CR_DesformatVlr(vCompCenrs) & ","
                    SQL = SQL & CR77Lib.oLib.CR_DesformatVlr(vPagamentoPercent) & ","
                    SQL = SQL & CR77Lib.oLib.CR_DesformatVlr(vDescontoPercent)
                    SQL = SQL & ")"
                Else
                    SQL = "Update CPA_VALORIZACAO_HORAS set "
                    If nVlrBco > 0 Then
                        SQL = SQL & "Pagamento = Pagamento + " & nVlrBco
                    End If
                    If nVlrBcoNeg > 0 Then
                        If nVlrBco > 0 Then
                            SQL = SQL & ","
                        End If
                        SQL = SQL & "Desconto = Desconto + " & nVlrBcoNeg
                    End If
                    If vCompCenrs > 0 Then
                        SQL = SQL & ", ValorCent = ValorCent +" & CR77Lib.oLib.CR_DesformatVlr(vCompCenrs)
                    End If

                    If vPagamentoPercent > 0 Then
                        SQL = SQL & ", PagamentoCent = PagamentoCent +" & CR77Lib.oLib.CR_DesformatVlr(vPagamentoPercent)
                    End If
                    If vDescontoPercent > 0 Then
                        SQL = SQL & ", DescontoCent = DescontoCent +" & CR77Lib.oLib.CR_DesformatVlr(vDescontoPercent)
                    End If
                    SQL = SQL & " where NroEstacao = " & CR77LibLogin.HSIS.NroEstacao
                    SQL = SQL & " and CodPessoa = " & nCodPessoa
                    SQL = SQL & " and DataMarcada = " & CR77Lib.oLib.CR_FormatDataEdit(dDataAux, CR77LibLogin.HSIS.BDClasse, "")
                    SQL = SQL & " and Origem = 1"
                End If
                CR77LibLogin.HSIS.BDConexao.Execute(SQL)
                rs.MoveNext()
            Loop
        End If
        ' Closes the progress window of this payroll pass before the occurrence pass opens it
        ' again with new titles.
        CR77Lib.oProgresso.CR_Termina()
		'***********FIM - Carrega usuários com ocorrência

        sFiltros = ""
        sCodFilial = ""
        sCodFilial = ""
        If (lstFilial.SelCount > 0) And (lstFilial.ListCount <> lstFilial.SelCount) Then
            For I = 0 To lstFilial.ListCount - 1
                If lstFilial.Selected(I) = True Then
                    sCodFilial = sCodFilial & Val(VB.Left(lstFilial.List(I), 4)) & ","
                End If
            Next I
            sCodFilial = VB.Left(sCodFilial, VBLibrary.VB6Methods.Len6(sCodFilial) - 1)
            sFiltros = sFiltros & " AND MATRICULA_EXTERNA.mteNroFilial IN (" & sCodFilial & ")"
        End If

        sCodFilial = ""
        If (lstLotacao.SelCount > 0) And (lstLotacao.ListCount <> lstLotacao.SelCount) Then
            For I = 0 To lstLotacao.ListCount - 1
                If lstLotacao.Selected(I) = True Then
                    sCodFilial = sCodFilial & "'" & fTextoSQL(Trim(VB.Left(lstLotacao.List(I), 17))) & "',"
                End If
            Next I
            sCodFilial = VB.Left(sCodFilial, VBLibrary.VB6Methods.Len6(sCodFilial) - 1)
            sFiltros = sFiltros & " AND PESSOA_FUNC.pfuCodLotacao IN (" & sCodFilial & ")"
        End If

        sCodFilial = ""
        If (LstCargo.SelCount > 0) And (LstCargo.ListCount <> LstCargo.SelCount) Then
            For I = 0 To LstCargo.ListCount - 1
                If LstCargo.Selected(I) = True Then
                    sCodFilial = sCodFilial & "'" & fTextoSQL(Trim(VB.Left(LstCargo.List(I), 8))) & "',"
                End If
            Next I
            sCodFilial = VB.Left(sCodFilial, VBLibrary.VB6Methods.Len6(sCodFilial) - 1)
            sFiltros = sFiltros & " AND PESSOA_FIS_FUNC.pffCodCargo IN (" & sCodFilial & ")"
        End If
        ' Counts occurrence rows for the progress bar. The payroll rows added later by the union
        ' are not part of this count.
        SQL = "Select count(*) as Tot "
        sSQLImagem = " from CPA_IMAGEM_PONTO, CPA_OCORRENCIA_PONTO, MATRICULA_EXTERNA, PESSOA_FIS_FUNC,"
        sSQLImagem = sSQLImagem & " PESSOA_FUNC, CPA_OCORRENCIA_BH, CPA_OCORRENCIA_TMP, PESSOA_PESS"
        sSQLImagem = sSQLImagem & " Where CPA_IMAGEM_PONTO.CodPessoa = CPA_OCORRENCIA_PONTO.CodPessoa "
        sSQLImagem = sSQLImagem & " and CPA_IMAGEM_PONTO.Competencia = CPA_OCORRENCIA_PONTO.Competencia"
        sSQLImagem = sSQLImagem & " and CPA_IMAGEM_PONTO.Indice = CPA_OCORRENCIA_PONTO.Indice"
        sSQLImagem = sSQLImagem & " and CPA_IMAGEM_PONTO.CodPessoa = MATRICULA_EXTERNA.mteCodPessoa"
        sSQLImagem = sSQLImagem & " and MATRICULA_EXTERNA.mteCodPessoa = PESSOA_FIS_FUNC.pffCodPessoa"
        sSQLImagem = sSQLImagem & " and MATRICULA_EXTERNA.mteCodPessoa = PESSOA_FUNC.pfuCodPessoa"
        sSQLImagem = sSQLImagem & " and MATRICULA_EXTERNA.mteCodPessoa = PESSOA_PESS.pesCodPessoa"
        sSQLImagem = sSQLImagem & " and CPA_OCORRENCIA_PONTO.Sindicato = CPA_OCORRENCIA_BH.Sindicato"
        sSQLImagem = sSQLImagem & " and CPA_OCORRENCIA_PONTO.CodOcorrencia = CPA_OCORRENCIA_BH.CodigoOcor"
        sSQLImagem = sSQLImagem & sCond
        sSQLImagem = sSQLImagem & " and (CPA_IMAGEM_PONTO.Competencia >= " & CRLib80.CRBiblioteca.GetTextBoxValue(mskCompetIni)
        sSQLImagem = sSQLImagem & " and CPA_IMAGEM_PONTO.Competencia <= " & CRLib80.CRBiblioteca.GetTextBoxValue(mskCompetFim) & ")"
        sSQLImagem = sSQLImagem & " and MATRICULA_EXTERNA.mteCodEmpresa = '" & fTextoSQL(CR77LibLogin.HSIS.CodEmpresa) & "'"
        ' CPA_OCORRENCIA_TMP is filtered by this station and joined by occurrence code, sindicato
        ' and person type, so only occurrences listed there for this station are read.
        sSQLImagem = sSQLImagem & " and CPA_OCORRENCIA_TMP.NroEstacao = " & CR77LibLogin.HSIS.NroEstacao
        sSQLImagem = sSQLImagem & " and CPA_OCORRENCIA_PONTO.CodOcorrencia = CPA_OCORRENCIA_TMP.Codigo"
        sSQLImagem = sSQLImagem & " and CPA_OCORRENCIA_TMP.Sindicato = CPA_OCORRENCIA_PONTO.Sindicato"
        sSQLImagem = sSQLImagem & " and CPA_OCORRENCIA_TMP.TpPessoa = PESSOA_PESS.pesTipoPessoa"
        sSQLImagem = sSQLImagem & " and CPA_OCORRENCIA_TMP.Codigo = CPA_OCORRENCIA_BH.CodigoOcor "
        If lCodPessoa > 0 Then
            sSQLImagem = sSQLImagem & " and CPA_IMAGEM_PONTO.CodPessoa = " & lCodPessoa
        Else
            sSQLImagem = sSQLImagem & sFiltros
        End If
        rs = CR77LibLogin.HSIS.BDConexao.Execute(SQL & sSQLImagem, , 0)
        If rs.Fields("Tot").Value > 0 Then
            PercProgresso = 100 / rs.Fields("Tot").Value
            ProgAtual = 0
        End If

        ' The union adds the payroll rows from Fase 2/4 (ValorOcorrencia 0, Natureza 0) to the
        ' point occurrences, so both are walked in one person and date order. Those rows must
        ' already exist when this query runs. Natureza desc puts a date's payroll row after its
        ' occurrences (2, 1, then 0), where the loop below expects it.
        sSQLOcorExt = "Select CPA_IMAGEM_PONTO.CodPessoa, CPA_IMAGEM_PONTO.DataMarcada, ValorOcorrencia, Quantidade, Natureza, 0 ValorCent, 0 desconto "
        SQL = " Union All select codpessoa, DataMarcada, 0 ValorOcorrencia, 0  Quantidade, 0 Natureza, ValorCent, desconto"
        SQL = SQL & " From CPA_VALORIZACAO_HORAS"
        SQL = SQL & " Where NroEstacao = " & CR77LibLogin.HSIS.NroEstacao
        SQL = SQL & " and origem = 1"
        SQL = SQL & " order by CodPessoa, DataMarcada, Natureza desc"
        rs = CR77LibLogin.HSIS.BDConexao.Execute(sSQLOcorExt & sSQLImagem & SQL, , 0)

        With CR77Lib.oProgresso
            .CR_iPermiteInterromper = False
            .CR_iTituloJanela = "Gerando Informações"
            .CR_iTituloProcesso = "Valorização de Horas"
        End With

        ' State carried across rows: nCodPessoa is the person being read, and vCompCenrs is that
        ' person's running balance in decimal hours. ValoresFin, from index 1, keeps a person code
        ' and a percentage for each credit with Quantidade above 0, for the totals step.
        iCont = 0
        ReDim ValoresFin(iCont)
        nCodPessoa = 0
        vCompCenrs = 0
        If Not rs.EOF Then
            While Not rs.EOF
                ProgAtual = ProgAtual + 1
                CR77Lib.oProgresso.CR_SetProgresso("Fase 3/4", ProgAtual * PercProgresso)

                ' On a new person, the running balance restarts from the SaldoIni written in Passo
                ' 1 or zeroed in Passo 2, or from 0 when there is no saldo row. It is not reset
                ' between dates of the same person, so each date's ValorCent holds the balance
                ' after that date.
                If nCodPessoa <> rs.Fields("CodPessoa").Value Then
                    vCompCenrs = 0
                    SQL = "Select * from CPA_VALORIZACAO_HORAS_SALDO "
                    SQL = SQL & " where NroEstacao = " & CR77LibLogin.HSIS.NroEstacao & " and Origem = 1"
                    SQL = SQL & " and CodPessoa =" & rs.Fields("CodPessoa").Value
                    rsComp = CR77LibLogin.HSIS.BDConexao.Execute(SQL, , 0)
                    If Not rsComp.EOF Then
                        vCompCenrs = CDbl(VBLibrary.VB6Methods.Format6(CR77Lib.oLib.CR_fFormataValor(rsComp.Fields("SaldoIni").Value), "0.0000"))
                    End If
                End If
                ' Counters for one date. nVlrBco holds credit minutes as read, nHorasCents holds
                ' credit minutes with percentages applied, nVlrBcoNeg holds debit minutes, and the
                ' two percent variables hold credit and debit in decimal hours. All minute
                ' counters are Short, so sums above 32767 overflow into TrataErro.
                nVlrBco = 0
                nVlrBcoNeg = 0
                nHorasCents = 0
                vPagamentoPercent = 0
                vDescontoPercent = 0
                nCodPessoa = CInt(rs.Fields("CodPessoa").Value)
                ' dData now holds this group's DataMarcada rather than the previous-month
                ' competence it held in Passo 1.
                dData = rs.Fields("DataMarcada").Value
                ' Walks one group of rows that share a person and a DataMarcada. The union is
                ' ordered by person and date, so each group is contiguous. Natureza 1 adds to the
                ' bank and 2 subtracts from it. Any other value is a payroll row written in the
                ' Fase 2/4 step, whose Natureza is 0.
                Do While nCodPessoa = rs.Fields("CodPessoa").Value And dData = rs.Fields("DataMarcada").Value
                    If rs.Fields("Natureza").Value = 1 Then
                        nVlrBco = nVlrBco + rs.Fields("ValorOcorrencia").Value
                        ' Quantidade is a percentage added on top of the credit. Example: 90
                        ' minutes at 50 gives nHorasCents 90 + 45 = 135, and adds 1.5 + 0.75 =
                        ' 2.25 decimal hours to the balance and to vPagamentoPercent.
                        If rs.Fields("Quantidade").Value > 0 Then
                            nHorasCents = nHorasCents + (rs.Fields("ValorOcorrencia").Value + ((rs.Fields("ValorOcorrencia").Value * rs.Fields("Quantidade").Value) / 100))
                            vCompCenrs = vCompCenrs + CDbl(VBLibrary.VB6Methods.Format6((((rs.Fields("ValorOcorrencia").Value * 100) / 60) / 100) + (((((rs.Fields("ValorOcorrencia").Value * 100) / 60) / 100) * rs.Fields("Quantidade").Value) / 100), "0.0000"))
                            vPagamentoPercent = vPagamentoPercent + CDbl(VBLibrary.VB6Methods.Format6((((rs.Fields("ValorOcorrencia").Value * 100) / 60) / 100) + (((((rs.Fields("ValorOcorrencia").Value * 100) / 60) / 100) * rs.Fields("Quantidade").Value) / 100), "0.0000"))
                            iCont = iCont + 1
                            ReDim Preserve ValoresFin(iCont)
                            ValoresFin(iCont).CodPes = nCodPessoa
                            ValoresFin(iCont).Percent = CShort(rs.Fields("Quantidade").Value)
                        Else
                            nHorasCents = nHorasCents + rs.Fields("ValorOcorrencia").Value
                            ' ((v * 100) / 60) / 100 equals v / 60, which turns minutes into
                            ' decimal hours, rounded to four places by Format: 45 minutes gives
                            ' 0.7500.
                            vCompCenrs = vCompCenrs + CDbl(VBLibrary.VB6Methods.Format6(((rs.Fields("ValorOcorrencia").Value * 100) / 60) / 100, "0.0000"))
                            vPagamentoPercent = vPagamentoPercent + CDbl(VBLibrary.VB6Methods.Format6(((rs.Fields("ValorOcorrencia").Value * 100) / 60) / 100, "0.0000"))
                        End If
                    ElseIf rs.Fields("Natureza").Value = 2 Then
                        ' Debits lower the running balance and add to the debit totals, with no
                        ' percentage applied.
                        nVlrBcoNeg = nVlrBcoNeg + rs.Fields("ValorOcorrencia").Value
                        vCompCenrs = vCompCenrs - CDbl(VBLibrary.VB6Methods.Format6(((rs.Fields("ValorOcorrencia").Value * 100) / 60) / 100, "0.0000"))
                        vDescontoPercent = vDescontoPercent + CDbl(VBLibrary.VB6Methods.Format6(((rs.Fields("ValorOcorrencia").Value * 100) / 60) / 100, "0.0000"))
                    Else
                        ' A desconto of 0 lowers the running balance by ValorCent, and any other
                        ' value raises it. The date's row then receives the balance and the
                        ' counters gathered so far.
                        If rs.Fields("Desconto").Value = 0 Then
                            vCompCenrs = vCompCenrs - CDbl(VBLibrary.VB6Methods.Format6(CR77Lib.oLib.CR_fFormataValor(rs.Fields("ValorCent").Value), "0.0000"))
                        Else
                            vCompCenrs = vCompCenrs + CDbl(VBLibrary.VB6Methods.Format6(CR77Lib.oLib.CR_fFormataValor(rs.Fields("ValorCent").Value), "0.0000"))
                        End If
                        SQL = "Update CPA_VALORIZACAO_HORAS set ValorCent = " & CR77Lib.oLib.CR_DesformatVlr(vCompCenrs)
                        SQL = SQL & ", HorasOrig = " & nVlrBco
                        SQL = SQL & ", BancoPOS = " & nHorasCents
                        SQL = SQL & ", BancoNEG = " & nVlrBcoNeg
                        If vPagamentoPercent > 0 Then
                            SQL = SQL & ", BancoPOSCent = " & CR77Lib.oLib.CR_DesformatVlr(VBLibrary.VB6Methods.Format6(vPagamentoPercent, "0.0000"))
                        End If
                        If vDescontoPercent > 0 Then
                            SQL = SQL & ", BancoNEGCent = " & CR77Lib.oLib.CR_DesformatVlr(VBLibrary.VB6Methods.Format6(vDescontoPercent, "0.0000"))
                        End If
                        SQL = SQL & " where NroEstacao = " & CR77LibLogin.HSIS.NroEstacao
                        SQL = SQL & " and CodPessoa = " & nCodPessoa
                        SQL = SQL & " and DataMarcada = " & CR77Lib.oLib.CR_FormatDataEdit(dData, CR77LibLogin.HSIS.BDClasse, "")
                        SQL = SQL & " and Origem = 1"
                        CR77LibLogin.HSIS.BDConexao.Execute(SQL)

                        rs.MoveNext()
                        ' Moves on and continues the outer While at once, which skips the
                        ' insert-or-update below because this date's row was just updated.
                        Continue While
                    End If
                    rs.MoveNext()
                    ' Stops before the loop condition reads fields past the end of the recordset.
                    If rs.EOF Then Exit Do
                Loop
                SQL = "SELECT * FROM CPA_VALORIZACAO_HORAS "
                SQL = SQL & " where NroEstacao = " & CR77LibLogin.HSIS.NroEstacao
                SQL = SQL & " and CodPessoa = " & nCodPessoa
                SQL = SQL & " and DataMarcada = " & CR77Lib.oLib.CR_FormatDataEdit(dData, CR77LibLogin.HSIS.BDClasse, "")
                SQL = SQL & " and Origem = 1"
                rsComp = CR77LibLogin.HSIS.BDConexao.Execute(SQL, , 0)
                ' Reached when a date group ends without a payroll row. A date with only
                ' occurrences gets a new row with zero Pagamento and Desconto and the running
                ' balance in ValorCent.
                If rsComp.EOF Then
                    SQL = "Insert into CPA_VALORIZACAO_HORAS (NroEstacao,CodPessoa,DataMarcada,Origem,"
                    SQL = SQL & " HorasOrig,BancoPOS,BancoNEG,Pagamento,Desconto,Observacao,ValorCent,"
                    SQL = SQL & " BancoPOSCent,BancoNEGCent)"
                    SQL = SQL & " values (" & CR77LibLogin.HSIS.NroEstacao & "," & nCodPessoa & "," & CR77Lib.oLib.CR_FormatDataEdit(dData, CR77LibLogin.HSIS.BDClasse, "") & ",1,"
                    SQL = SQL & nVlrBco & "," & nHorasCents & "," & nVlrBcoNeg & ",0,0,'',"
                    SQL = SQL & CR77Lib.oLib.CR_DesformatVlr(vCompCenrs) & ","
                    SQL = SQL & CR77Lib.oLib.CR_DesformatVlr(vPagamentoPercent) & ","
                    SQL = SQL & CR77Lib.oLib.CR_DesformatVlr(vDescontoPercent)
                    SQL = SQL & ")"
                Else
                    SQL = "Update CPA_VALORIZACAO_HORAS set HorasOrig = " & nVlrBco
                    SQL = SQL & ", BancoPOS = " & nHorasCents
                    SQL = SQL & ", BancoNEG = " & nVlrBcoNeg
                    ' In this branch ValorCent is increased by the running balance rather than
                    ' replaced by it.
                    SQL = SQL & ", ValorCent = ValorCent + " & CR77Lib.oLib.CR_DesformatVlr(VBLibrary.VB6Methods.Format6(vCompCenrs, "0.0000"))
                    If vPagamentoPercent > 0 Then
                        SQL = SQL & ", BancoPOSCent = " & CR77Lib.oLib.CR_DesformatVlr(VBLibrary.VB6Methods.Format6(vPagamentoPercent, "0.0000"))
                    End If
                    If vDescontoPercent > 0 Then
                        SQL = SQL & ", BancoNEGCent = " & CR77Lib.oLib.CR_DesformatVlr(VBLibrary.VB6Methods.Format6(vDescontoPercent, "0.0000"))
                    End If
                    SQL = SQL & " where NroEstacao = " & CR77LibLogin.HSIS.NroEstacao
                    SQL = SQL & " and CodPessoa = " & nCodPessoa
                    SQL = SQL & " and DataMarcada = " & CR77Lib.oLib.CR_FormatDataEdit(dData, CR77LibLogin.HSIS.BDClasse, "")
                    SQL = SQL & " and Origem = 1"
                End If
                CR77LibLogin.HSIS.BDConexao.Execute(SQL)
            End While
        End If
        '***********FIM - Carrega usuários com ocorrência
		SQL = "Select codpessoa, sum(HorasOrig) vHorasOrig, sum(BancoNEG) vBancoNEG, sum(Pagamento) vPagamento, sum(desconto) vdesconto "
		SQL = SQL & " from CPA_VALORIZACAO_HORAS"
		SQL = SQL & " where NroEstacao = " & CR77LibLogin.HSIS.NroEstacao & " and Origem = 1"
		SQL = SQL & " group by codpessoa"
		rs = CR77LibLogin.HSIS.BDConexao.Execute(SQL, , 0)
		If Not rs.EOF Then
            Do While Not rs.EOF
                vCompCenrs = 0
                vPagamentoPercent = 0
                vDescontoPercent = 0
                vPagamento = 0
                vDesconto = 0
                'Pagamento
                vPagamentoPercent = ((rs.Fields("vHorasOrig").Value * 100) / 60) / 100
                ' Only the first ValoresFin entry for the person is used, and its percentage is
                ' applied to the whole credit total. Example: 600 minutes with an entry of 50
                ' gives 10 + 5 = 15 hours.
                For iCont = 1 To VBLibrary.VB6ArrayMethods.UBound6(ValoresFin, 1)
                    If ValoresFin(iCont).CodPes = rs.Fields("CodPessoa").Value Then
                        vPagamentoPercent = vPagamentoPercent + ((vPagamentoPercent * ValoresFin(iCont).Percent) / 100)
                        Exit For
                    End If
                Next
                vDescontoPercent = ((rs.Fields("vBancoNEG").Value * 100) / 60) / 100
                vPagamento = ((rs.Fields("vPagamento").Value * 100) / 60) / 100
                vDesconto = ((rs.Fields("vdesconto").Value * 100) / 60) / 100

                ' The net movement in decimal hours is credit minus debit minus payroll payments
                ' and discounts. Example: 15 credit, 2 debit, 3 paid and 0 discounted gives 10.
                vCompCenrs = vPagamentoPercent - vDescontoPercent - vPagamento - vDesconto

                SQL = "Select * from CPA_VALORIZACAO_HORAS_SALDO "
				SQL = SQL & " where NroEstacao = " & CR77LibLogin.HSIS.NroEstacao & " and Origem = 1"
				SQL = SQL & " and CodPessoa =" & rs.Fields("CodPessoa").Value
				rsComp = CR77LibLogin.HSIS.BDConexao.Execute(SQL, , 0)
				' A person without a saldo row gets one with Saldo 0 and SaldoFim equal to the
				' net. Otherwise the net is added to the existing SaldoFim, which holds the
				' previous balance from Passo 1 or the zero from Passo 2.
				If rsComp.EOF Then
					SQL = "Insert into CPA_VALORIZACAO_HORAS_SALDO (NroEstacao,CodPessoa,Origem,Saldo,SaldoFim)"
					SQL = SQL & " values (" & CR77LibLogin.HSIS.NroEstacao & "," & rs.Fields("CodPessoa").Value & ",1,0,"
					SQL = SQL & CR77Lib.oLib.CR_DesformatVlr(vCompCenrs) & ")"
				Else
					vCompCenrs = vCompCenrs + CR77Lib.oLib.CR_fFormataValor(rsComp.Fields("SaldoFim").Value)
					SQL = "Update CPA_VALORIZACAO_HORAS_SALDO set SaldoFim = " & CR77Lib.oLib.CR_DesformatVlr(vCompCenrs)
					SQL = SQL & " where NroEstacao = " & CR77LibLogin.HSIS.NroEstacao
					SQL = SQL & " and CodPessoa = " & rs.Fields("CodPessoa").Value
					SQL = SQL & " and Origem = 1"
				End If
				CR77LibLogin.HSIS.BDConexao.Execute(SQL)
				rs.MoveNext()
			Loop
		End If

        '***** CARREGA COMPENSADAS
        SQL = "select count(finCodPessoa) as Tot"
        ' Compensated hours are read from the bank-hours folha over the whole competence range,
        ' limited below to each sindicato's compensation rubric.
        sSQLComp = " from FICHAFINANC_HEADER, FICHAFINANC_DETALHE, MATRICULA_EXTERNA, PESSOA_FIS_FUNC, PESSOA_FUNC "
        sSQLComp = sSQLComp & " Where fihCodPessoa = finCodPessoa"
        sSQLComp = sSQLComp & " and fihTipoFolha  = finTipoFolha"
        sSQLComp = sSQLComp & " and fihTipoFolhaSecund = finTipoFolhaSecund"
        sSQLComp = sSQLComp & " and fihDataCompet = finDataCompet"
        sSQLComp = sSQLComp & " and fihDtInicVigencia = finDtInicVigencia"
        sSQLComp = sSQLComp & " and fihCaracFolha  = finCaracFolha"
        sSQLComp = sSQLComp & " and fihcodpessoa = mteCodPessoa"
        sSQLComp = sSQLComp & " and fihcodpessoa = pffCodPessoa"
        sSQLComp = sSQLComp & " and fihcodpessoa = pfuCodPessoa"
        sSQLComp = sSQLComp & " and fihTipoFolhaSecund = '" & fTextoSQL(VB.Left(L_LIB.oRegParam.BcoHorasFolha, 4)) & "'"

        sSQLComp = sSQLComp & " and (fihDataCompet >= " & CRLib80.CRBiblioteca.GetTextBoxValue(mskCompetIni)
        sSQLComp = sSQLComp & " and fihDataCompet <= " & CRLib80.CRBiblioteca.GetTextBoxValue(mskCompetFim) & ")"

        sSQLComp = sSQLComp & " and fihCodEmpresa = '" & fTextoSQL(CR77LibLogin.HSIS.CodEmpresa) & "'"
        sCodFilial = ""
        iCont = 0
        ReDim Sindicato(iCont)
        oCadValHoras.CarregaRubricas()
        If Not (oCadValHoras.Ocorrencias Is Nothing) Then
            For Each oValHoras In oCadValHoras.Ocorrencias
                ' sCodFilial is reused here as a marker. It ends up holding the last compensation
                ' code found, and an empty value skips the whole Fase 4/4 below.
                If oValHoras.Compensacao <> "" Then
                    iCont = iCont + 1
                    ReDim Preserve Sindicato(iCont)
                    Sindicato(iCont).Sind = oValHoras.Sindicato
                    Sindicato(iCont).Compensacao = oValHoras.Compensacao
                    sCodFilial = oValHoras.Compensacao
                End If
            Next
        End If

        If VBLibrary.VB6ArrayMethods.UBound6(Sindicato, 1) > 0 Then
            For iCont = 1 To VBLibrary.VB6ArrayMethods.UBound6(Sindicato, 1)
                If iCont = 1 Then
                    sSQLComp = sSQLComp & " and ("
                Else
                    sSQLComp = sSQLComp & " or"
                End If
                sSQLComp = sSQLComp & " (fihCodSindicato = '" & fTextoSQL(Sindicato(iCont).Sind) & "'"
                sSQLComp = sSQLComp & " and finCodigoRubrica = " & Sindicato(iCont).Compensacao & ")"
            Next
            sSQLComp = sSQLComp & ")"
        End If
        If lCodPessoa > 0 Then
            sSQLComp = sSQLComp & " AND fihCodPessoa = " & lCodPessoa
        Else
            ' Uses the table-qualified sFiltros built for the occurrence query; those tables are
            ' also in this query's FROM list.
            sSQLComp = sSQLComp & sFiltros
        End If
        If sCodFilial <> "" Then
            rs = CR77LibLogin.HSIS.BDConexao.Execute(SQL & sSQLComp, , 0)
            If rs.Fields("Tot").Value > 0 Then
                PercProgresso = 100 / rs.Fields("Tot").Value
                ProgAtual = 0
            End If

            sSQL = "select finCodPessoa, finCodigoRubrica, finValorReferencia, fihDataCompet"
            sSQLComp = sSQLComp & " Order by fihCodPessoa"
            rs = CR77LibLogin.HSIS.BDConexao.Execute(sSQL & sSQLComp, , 0)
            With CR77Lib.oProgresso
                .CR_iPermiteInterromper = False
                .CR_iTituloJanela = "Gerando Informações"
                .CR_iTituloProcesso = "Valorização de Horas - Compensadas"
            End With
            If Not rs.EOF Then
                Do While Not rs.EOF
                    ProgAtual = ProgAtual + 1
                    CR77Lib.oProgresso.CR_SetProgresso("Fase 4/4", ProgAtual * PercProgresso)

                    nVlrBco = 0
                    vPagamentoPercent = 0
                    vCompCenrs = 0
                    nCodPessoa = CInt(rs.Fields("finCodPessoa").Value)
                    nVlrBco = fConvCent(CDbl(CR77Lib.oLib.CR_fFormataValor(rs.Fields("finValorReferencia").Value)))
                    vCompCenrs = CDbl(CR77Lib.oLib.CR_fFormataValor(rs.Fields("finValorReferencia").Value))
                    vPagamentoPercent = CDbl(CR77Lib.oLib.CR_fFormataValor(rs.Fields("finValorReferencia").Value))
                    ' Observacao takes the rubric name from CR_fGetRubNome, with its apostrophes
                    ' doubled before quoting.
                    DescComp = CR77Lib.oModObj.CR_fGetRubNome("000", CShort(rs.Fields("finCodigoRubrica").Value))
                    ' Each row with a value above 0 writes the person's single compensation row.
                    ' An update replaces Compensacao, CompensacaoCent and Observacao rather than
                    ' adding to them, so when a person has several such rows the last one read is
                    ' kept.
                    If vCompCenrs > 0 Then
                        SQL = "Select * from CPA_VALORIZACAO_HORAS_COMP where NroEstacao = " & CR77LibLogin.HSIS.NroEstacao & " and CodPessoa = " & nCodPessoa & " And Origem = 1"
                        rsComp = CR77LibLogin.HSIS.BDConexao.Execute(SQL, , 0)
                        If rsComp.EOF Then
                            SQL = "Insert into CPA_VALORIZACAO_HORAS_COMP (NroEstacao,CodPessoa,Origem,Compensacao,CompensacaoCent,Observacao)"
                            SQL = SQL & " values (" & CR77LibLogin.HSIS.NroEstacao & "," & nCodPessoa & ",1,"
                            SQL = SQL & nVlrBco & ","
                            SQL = SQL & CR77Lib.oLib.CR_DesformatVlr(vPagamentoPercent)
                            SQL = SQL & ",'" & fTextoSQL(DescComp) & "')"
                        Else
                            SQL = "Update CPA_VALORIZACAO_HORAS_COMP set Compensacao = " & nVlrBco
                            SQL = SQL & ",CompensacaoCent = " & CR77Lib.oLib.CR_DesformatVlr(vPagamentoPercent)
                            SQL = SQL & ",Observacao = '" & fTextoSQL(DescComp) & "'"
                            SQL = SQL & " Where NroEstacao = " & CR77LibLogin.HSIS.NroEstacao & " and CodPessoa = " & nCodPessoa
                            SQL = SQL & " And Origem = 1"
                        End If
                        CR77LibLogin.HSIS.BDConexao.Execute(SQL)
                    End If
                    rs.MoveNext()
                Loop
            End If
            CR77Lib.oProgresso.CR_Termina()
        End If

        ' Gives each person in CPA_PESSOA with vip 0 and Cracha other than '0' in this company a
        ' compensation row, with zeros when none was written above. The report formula requires
        ' CPA_VALORIZACAO_HORAS_COMP.NROESTACAO to equal this station, with no isnull alternative,
        ' so a person with no such row would not appear.
        SQL = "Select * from CPA_PESSOA, MATRICULA_EXTERNA where vip=0 and Cracha <>'0'"
        SQL = SQL & " and mteCodPessoa = CodPessoa"
        SQL = SQL & " and mteCodEmpresa = '" & fTextoSQL(CR77LibLogin.HSIS.CodEmpresa) & "'"
        If lCodPessoa > 0 Then
            SQL = SQL & " and CodPessoa = " & lCodPessoa
        End If
        rs = CR77LibLogin.HSIS.BDConexao.Execute(SQL, , 0)

        Do While Not rs.EOF
            SQL = "Select * from CPA_VALORIZACAO_HORAS_COMP where NroEstacao = " & CR77LibLogin.HSIS.NroEstacao & " and CodPessoa = " & rs.Fields("CodPessoa").Value & " And Origem = 1"
            rsComp = CR77LibLogin.HSIS.BDConexao.Execute(SQL, , 0)
            If rsComp.EOF Then
                SQL = "Insert into CPA_VALORIZACAO_HORAS_COMP (NroEstacao,CodPessoa,Origem,Compensacao,CompensacaoCent,Observacao)"
                SQL = SQL & " values (" & CR77LibLogin.HSIS.NroEstacao & "," & rs.Fields("CodPessoa").Value & ",1,0,0,'')"
                CR77LibLogin.HSIS.BDConexao.Execute(SQL)
            End If
            rs.MoveNext()
        Loop


        ' ********* FIM CARREG COMPENSADAS
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, "Valorização de Horas")

        Report1.SetFormula("Competencia='" & mskCompetIni.FormattedText & " a " & mskCompetFim.FormattedText & "'", 0)

        Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptoValorizacao.rpt", True, 0)
        ' The selection formula keeps this station's rows and allows null for the valuation and
        ' saldo tables, so people without rows there still print. It then adds either the picked
        ' person or the list filters collected in sExcecao.
        sSQL = "(isnull({CPA_VALORIZACAO_HORAS.NROESTACAO}) or {CPA_VALORIZACAO_HORAS.NROESTACAO} = " & CR77LibLogin.HSIS.NroEstacao & ")"
        sSQL = sSQL & " and {CPA_VALORIZACAO_HORAS_COMP.NROESTACAO} = " & CR77LibLogin.HSIS.NroEstacao
        sSQL = sSQL & " AND (isnull({CPA_VALORIZACAO_HORAS_SALDO.NroEstacao}) or {CPA_VALORIZACAO_HORAS_SALDO.NroEstacao} = " & CR77LibLogin.HSIS.NroEstacao & ")"
        sSQL = sSQL & " and {CPA_PESSOA.VIP}=0 and {CPA_PESSOA.CRACHA}<>'0'"
        If lCodPessoa > 0 Then
            sSQL = sSQL & " AND {MATRICULA_EXTERNA.MTECODPESSOA} = " & lCodPessoa
        Else
            sSQL = sSQL & sExcecao
        End If
        Report1.SelectionFormula = sSQL

        ' Action(1) runs the report. A False result sends the manager's error code and message to
        ' the error display.
        If Not Report1.Action(1) Then
            I = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If
Fim: 
		CR77Lib.oProgresso.CR_Termina()
		VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.VB6Arrow
		Exit Sub
' Shows the error together with the line from Erl. A return of 5 resumes after the failing
' statement; anything else goes to Fim, which closes the progress window and restores the pointer.
TrataErro: 
		I = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "sImprime Lin.: " & CStr(Erl()), 0)
		If I = 5 Then Resume Next
		Resume Fim
		Resume
	End Sub
	
	''' <summary>
	''' Converts decimal hours to minutes and rounds the minute part. The fraction is taken to two
	''' decimals and turned into hundredths, and hundredths * 60 / 100 is rounded. Example: 1.33
	''' gives 60 + 20 = 80, where fConvCent gives 79. The Short result limits it to 32767 minutes.
	''' </summary>
	Function fConvCents2Min(ByVal pValor As Double) As Short
		Dim iMin As Integer
		Dim iMinCent As Integer
		
		iMin = Int(pValor)
		iMinCent = CInt(VBLibrary.VB6Methods.Format6(100 * CDbl(VBLibrary.VB6Methods.Format6((pValor - iMin), "##0.00")), "##0"))
		iMin = (iMin * 60) + CDbl(VBLibrary.VB6Methods.Format6(((iMinCent / 100) * 60), "0"))
		fConvCents2Min = CShort(iMin)
	End Function
	
	''' <summary>
	''' Converts decimal hours to whole minutes and truncates the minute part; every payroll value
	''' in sImprime goes through it. Example: 2.50 gives 120 + 30 = 150, and 1.33 gives 60 + 19 =
	''' 79. Int floors negative input, so -1.50 gives -120 + 30 = -90. Results above 32767 minutes
	''' overflow the Short.
	''' </summary>
	Function fConvCent(ByVal pValor As Double) As Short
		Dim iMin As Short
		Dim iMinCent As Short
		
		iMin = Int(pValor)
		iMinCent = VBLibrary.VB6Methods.Format6(100 * CDbl(VBLibrary.VB6Methods.Format6((pValor - iMin), "##0.00")), "##0")
		iMin = (iMin * 60) + Int(((iMinCent / 100) * 60))
		fConvCent = iMin
	End Function
	
	''' <summary>
	''' Reads the fraction as minutes rather than as part of an hour. 1.30 means 1 hour 30 minutes
	''' and gives 90, while fConvCent would give 78.
	''' </summary>
	Function fConvHoras2Min(ByVal pValor As Double) As Short
		Dim iHora As Short
		Dim iMin As Short
		
		iHora = Int(pValor)
		iMin = 100 * CDbl(VBLibrary.VB6Methods.Format6((pValor - iHora), "##0.00"))
		fConvHoras2Min = (iHora * 60) + iMin
	End Function
	
    ''' <summary>
    ''' Checks the final competence as soon as six characters are present, showing message 535 and
    ''' keeping focus in the box. sImprime checks it again before running.
    ''' </summary>
    Private Sub mskCompetFim_Change() Handles mskCompetFim.Change
        If VBLibrary.VB6Methods.Len6(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompetFim)) = 6 Then
            If CR77Lib.oLib.CR_fValidaCompetencia(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompetFim)) <> CRLib80.crEnumValCompetencia.cr0CompetenciaValida Then
                CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
                mskCompetFim.SetFocus()
            End If
        End If
    End Sub
	''' <summary>
	''' Sets the YYYY/MM input mask; the backslash makes the slash a literal character.
	''' </summary>
	Private Sub mskCompetFim_GotFocus() Handles mskCompetFim.GotFocus
		mskCompetFim.Mask = "####\/##"
	End Sub
	
    ''' <summary>
    ''' Same check as for the final competence, applied to the initial one once six characters are
    ''' typed.
    ''' </summary>
    Private Sub mskCompetIni_Change() Handles mskCompetIni.Change
        If VBLibrary.VB6Methods.Len6(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompetIni)) = 6 Then
            If CR77Lib.oLib.CR_fValidaCompetencia(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompetIni)) <> CRLib80.crEnumValCompetencia.cr0CompetenciaValida Then
                CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
                mskCompetIni.SetFocus()
            End If
        End If
    End Sub
	''' <summary>
	''' The initial box gets its mask only when it first takes focus, unlike the final box, which
	''' Form_Load masks directly.
	''' </summary>
	Private Sub mskCompetIni_GotFocus() Handles mskCompetIni.GotFocus
		mskCompetIni.Mask = "####\/##"
	End Sub
End Class
