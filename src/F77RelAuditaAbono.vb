' Builds an audit report of abono records for one competence, filtered by person, branch, lotação,
' origin and destination occurrence, user and date ranges. Form_Load fills the filter lists, and
' each list item is laid out so that sImprime can read codes back by fixed character positions.
' sImprime turns the selections into one selection formula and either hands it to the report
' manager or rewrites it as a SQL WHERE clause and writes a semicolon-separated CSV file. The
' matrícula selector sets lCodPessoa, and leaving the competence box fills Oper, which supplies
' the default abono date range.
Option Strict Off
Option Explicit On

Imports VBLibrary.Constants
Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Partial Class F77RelAuditaAbono
	Inherits VBLibrary.VB6Form
	
	''' <summary>
	''' Set by CRMATR1_Resposta; 0 means no person is chosen, and sImprime then adds no person
	''' filter.
	''' </summary>
	Dim lCodPessoa As Integer
	Dim lMatricula As Integer
	Dim nroPrm As Short
	Dim sUsrPrivInd As String = ""
	
	Dim oCPonto As New o77CartaoPonto
	Dim oLot As New o76Lotacao
	Dim oCargo As New o76CadCargos
	Dim oFilial As New o76Filial
	Dim oCadHor As New o77CadHorario
	Dim oJ As o77HorarioJornada
	''' <summary>
	''' Filled by sMontaPeriodo from the competence and read by mskCompet_LostFocus to fill the
	''' abono date boxes.
	''' </summary>
	Dim Oper As New o77Periodo
	
	Private Sub Check1_Click()
		
        With oCargo
			SetaConexao(.BD)
			.TipoBanco = HSIS.BDClasse
			.CodEmpresa = P_EmpCargo
			.TotalSet = True
			.OrdemSet = 1
            .MontaSet()
		End With
	End Sub
	
	Private Sub chkDesabilitadas_Click() Handles chkDesabilitadas.Click
		
        With oLot
			.CodEmpresa = P_EmpLotac
			.TotalSet = True
			' A checked box lists lotações with LotAtiva 0, and an unchecked box lists LotAtiva 1,
			' the same set Form_Load shows.
			.LotAtiva = If(chkDesabilitadas.Value = 1, 0, 1)
			.MontaSet(crEnumLotSelectSet.cr0Lotacao)
			
			lstLotacao.Clear()
			Do While oLot.Retorno = 0
				' Same layout as in Form_Load: the code padded or cut to 17 characters, then " -
				' ". sImprime takes Left 17 and trims it to get the code back, so both places must
				' keep this width.
				lstLotacao.AddItem(VB.Left(.CodLotacao & Space(17), 17) & " - " & .Denominacao)
				.LeProximo(crEnumLotSelectSet.cr0Lotacao)
			Loop 
		End With
	End Sub
	
	Private Sub cmdDesmarca_Click() Handles cmdDesmarca.Click
		
		Dim i As Short
		
		' Hiding the list while every item changes keeps it from redrawing after each item.
		lstLotacao.Visible = False
        For i = 0 To lstLotacao.ListCount - 1
            lstLotacao.Selected(i) = False
        Next
		lstLotacao.Visible = True
	End Sub
	
	Private Sub cmdMarca_Click() Handles cmdMarca.Click
		
		Dim i As Short
		
		lstLotacao.Visible = False
        For i = 0 To lstLotacao.ListCount - 1
            lstLotacao.Selected(i) = True
        Next
		lstLotacao.Visible = True
	End Sub
	
	Private Sub cmdPLst_Click(ByRef Index As Short)
		
		' The hourglass is switched back to the arrow in PL1_Change or PL1_TrapError, which run
		' after the picklist answers.
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		
        PL1.DBClasse = HSIS.BDClasse
        SetaConexao(PL1.DBConexao)
        PL1.Tipo = CRPLst80.crEnumTipoPickList.crPickList
        PL1.Indice = Index
		Select Case Index
			Case 0
                PL1.Titulo = "Estrutura Lotação"
                PL1.Campo1 = "eslLotacaoNroSeql"
                PL1.Campo2 = "eslLotacaoDenominacao"
                PL1.Sql = "ESTRUTURA_LOTACAO"
                PL1.SqlOrdCod = "ORDER BY eslLotacaoNroSeql ASC"
                PL1.SqlOrdAlfa = "ORDER BY eslLotacaoDenominacao ASC"
		End Select
		
        ' Opens the picklist; its choice comes back through PL1_Change with the same Index.
        PL1.Ativa()
		
	End Sub
	
	Private Sub Command3_Click() Handles Command3.Click
		
		Dim i As Short
		
		lstFilial.Visible = False
        For i = 0 To lstFilial.ListCount - 1
            lstFilial.Selected(i) = True
        Next
		lstFilial.Visible = True
	End Sub
	
	Private Sub Command4_Click() Handles Command4.Click
		
		Dim i As Short
		
		lstFilial.Visible = False
        For i = 0 To lstFilial.ListCount - 1
            lstFilial.Selected(i) = False
        Next
		lstFilial.Visible = True
	End Sub
	
	Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        Dim lngRetorno As Short
        lngRetorno = oErr.CR_ExibeErros(CodErro, Descricao, vbCritical + vbOKOnly, "Seleção de Matrícula", Tipo)
	End Sub
	
	Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
		
        On Error GoTo TrataErro
        ' A false status clears both values, so the next report runs without a person filter.
        If Status Then
            lCodPessoa = CRMATR1.CR_oCodPessoa
            lMatricula = CRMATR1.CR_oMatricula
        Else
            lCodPessoa = 0
            lMatricula = 0
        End If

        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
Trata_Saida:
        Exit Sub
TrataErro:
        Dim lngRetorno As Short
        lngRetorno = oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Sub: CRMATR1_Resposta")
        Select Case lngRetorno
            Case 5
                Resume Next
        End Select
        Resume Trata_Saida
	End Sub
	
	Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        ' Errors raised while reading Button.Key or running the action are ignored, so a toolbar
        ' click never raises out of this handler.
        On Error Resume Next
        Select Case Button.Key
            Case "SAI"
                Unload6(Me)
            Case "IMPRIME"
                sImprime()
        End Select
	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
        CR77Lib.setaHelpContextID(Me)
        Me.Icon = FMDI.Icon
		
		CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")
        sUsrPrivInd = A_Priv.RELAUDIT
		
		Me.Top = 50 : Me.Left = 50
		
		
		' The database connections are set on the objects first, because the list loads below read
		' through them.
		SSTab.Tab = 0
		
		With oCPonto
			.BDClasse = HSIS.BDClasse
            SetaConexao(.BDConexao)
		End With
		
		With oCadHor
			.BDClasse = HSIS.BDClasse
			SetaConexao(.BDConexao)
		End With
		
        ' Sets the matrícula selector to cadastro-only records of any person type and any last
        ' situation, with selection allowed.
        With MATRIC
            .Candidato = crSemCandidato
            .Cadastro = CRSelMat80.crEnumTipoCadastro.crOnlyMatrCadastro
            .Pessoa = CRSelMat80.crEnumTipoPessoa.crAllPessoas
            .Situacao = CRSelMat80.crEnumUltimaSituacao.crTodas
            .PermiteSelecao = True
        End With

		
		' Branches load before lotações and positions; each list is cleared before it is filled,
		' so a reload does not add duplicates.
		sListaFilial()
        With oLot
            SetaConexao(.BD)
            .BDClasse = HSIS.BDClasse
            .CodEmpresa = P_EmpLotac
            .TotalSet = True
            .LotAtiva = 1
            .MontaSet(crEnumLotSelectSet.cr0Lotacao)
			
			lstLotacao.Clear()
			Do While oLot.Retorno = 0
				lstLotacao.AddItem(VB.Left(.CodLotacao & Space(17), 17) & " - " & .Denominacao)
				.LeProximo(crEnumLotSelectSet.cr0Lotacao)
			Loop 
        End With

		
		With oCargo
			SetaConexao(.BD)
			.TipoBanco = HSIS.BDClasse
			.CodEmpresa = P_EmpCargo
			.TotalSet = True
			.OrdemSet = 1
			.Habilitado = crNaoHabilCargo
			.MontaSet()
		End With
		
		' If the matrícula selector cannot start, the form unloads itself.
		If Not CR_fStartMATRIC(CRMATR1) Then
			Unload6(Me)
		End If
		
		' The blank first entry lets the user choose no user filter; sImprime only filters on a
		' non-empty cboUsers.Text.
		cboUsers.AddItem("")
        CR77Lib.oModObj.CR_f77pCarregaCboGenerica("SIS_USUARIO", "codigo", "Codigo", "", "Situacao = 0", True, "codigo", cboUsers, True)
		
		sCarregaOcorrenciasOrigem()
		
		sCarregaOcorrenciasDestino()
		
        ' Shows the active competence with a slash after the fourth character, so six characters
        ' become four, a slash, then two.
        mskCompet.Text = Format6(fBuscaCompAtiva(), "@@@@/@@")
	End Sub
	
	''' <summary>
	''' Loads every occurrence into the origin list in a fixed layout: code zero-filled to 4
	''' characters (positions 1–4), " - " (5–7), description padded or cut to 100 (8–107), union
	''' code padded to 3 (108–110), ";" (111), then person type from 112.
	''' </summary>
	Private Sub sCarregaOcorrenciasOrigem()
		
        On Error GoTo Trata_Erro
		
        Dim oOc As New o77CadOcorrenciaNew
        Dim oOcorr As New o77Ocorrencia

        With oOc
            .BDClasse = HSIS.BDClasse
            SetaConexao(.BDConexao)
            .Carrega(0, 0, "XXX", "XX", True)
            For Each oOcorr In .Ocorrencias
                ' For example, code 7 becomes "0007". sImprime reads positions 108 and 112, so any
                ' change to the widths here must also be made there.
                lstOcorrOrigem.AddItem(VB.Right(String6(4, "0") & oOcorr.Codigo, 4) & " - " & VB.Left(oOcorr.Descricao & Space(100), 100) & VB.Left(oOcorr.Sindicato & Space(3), 3) & ";" & oOcorr.TpPessoa)
            Next
        End With

Trata_Saida:
        On Error Resume Next

        ' Runs on both the normal path and the error path, because Trata_Saida is reached either
        ' way.
        oOc = Nothing
        oOcorr = Nothing

        Exit Sub

Trata_Erro:
        Dim Retorno As Short

        Retorno = oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "sCarregaOcorrencias", 0)
        If Retorno = 5 Then
            Resume Next
        Else
            Resume Trata_Saida
        End If
    End Sub

    ''' <summary>
    ''' Loads the same occurrence set, but only codes 51 to 549 go into the destination list,
    ''' without the union and person-type part. The destination filter in sImprime therefore matches
    ''' on code alone.
    ''' </summary>
    Private Sub sCarregaOcorrenciasDestino()

        On Error GoTo Trata_Erro

        Dim oOc As New o77CadOcorrenciaNew
        Dim oOcorr As New o77Ocorrencia

        With oOc
            .BDClasse = HSIS.BDClasse
            SetaConexao(.BDConexao)
            .Carrega(0, 0, "XXX", "XX", True)
            For Each oOcorr In .Ocorrencias
                ' Both bounds are strict: code 50 and code 550 are left out, while 51 and 549 are
                ' listed.
                If Val(VB.Right(String6(4, "0") & oOcorr.Codigo, 4)) > 50 And Val(VB.Right(String6(4, "0") & oOcorr.Codigo, 4)) < 550 Then
                    lstOcorrDestino.AddItem(VB.Right(String6(4, "0") & oOcorr.Codigo, 4) & " - " & VB.Left(oOcorr.Descricao & Space(100), 100))
                End If
            Next
        End With

Trata_Saida:
        On Error Resume Next

        oOc = Nothing
        oOcorr = Nothing

        Exit Sub

Trata_Erro:
        Dim Retorno As Short

        ' A return of 5 from the error dialog resumes at the next statement; any other return goes
        ' to cleanup and exit.
        Retorno = oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "sCarregaOcorrencias", 0)
        If Retorno = 5 Then
            Resume Next
        Else
            Resume Trata_Saida
        End If
    End Sub
	

	''' <summary>
	''' Fills the branch list with enabled branches of the current company (filHabilitado 0 or
	''' null), sorted by company and branch number.
	''' </summary>
	Private Sub sListaFilial()
		
        On Error GoTo TrataErro
		
		Dim oRs As ADODB.Recordset
        Dim sSql As String
        Dim iRet As Short
        Dim i As Short

        sSql = "SELECT DISTINCT F.filCodEmpresa,F.filNroFilial,F.filNomeFilial "

        lstFilial.Clear()

        ' Users with a level above 0, under a restriction type above 1, see only branches tied to
        ' a profile of theirs through SIS_PERFIL_FILIAL and SIS_USUARIO_PERFIL. Everyone else sees
        ' all enabled branches of the company.
        If HSIS.UsrNivel > 0 And CR77Lib.oModObj.CR_TipoRestricao > 1 Then
            sSql = sSql & " FROM FILIAL F,SIS_PERFIL_FILIAL PF"
            sSql = sSql & " WHERE F.filCodEmpresa = PF.CodEmpresa"
            sSql = sSql & " AND F.filNroFilial = PF.NroFilial"
            ' Single quotes in the company code are doubled, so the value stays one SQL string
            ' literal.
            sSql = sSql & " AND F.filCodEmpresa  in ('" & Replace(HSIS.CodEmpresa, "'", "''") & "')"
            sSql = sSql & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
            sSql = sSql & " AND PF.CodPerfil IN "
            sSql = sSql & " (SELECT UP.CodPerfil FROM SIS_USUARIO_PERFIL UP"
            sSql = sSql & " WHERE UP.CodUsuario='" & Replace(UCase(HSIS.UsrNome), "'", "''") & "')"
        Else
            sSql = sSql & " FROM FILIAL F"
            sSql = sSql & " WHERE F.filCodEmpresa  in ('" & Replace(HSIS.CodEmpresa, "'", "''") & "')"
            sSql = sSql & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
        End If

        sSql = sSql & " ORDER BY F.filCodEmpresa, F.filNroFilial ASC"

        oRs = HSIS.BDConexao.Execute(sSql)
        Do While Not oRs.EOF
            ' The branch number is zero-filled to 4 characters, so branch 3 shows as "0003 -
            ' name"; sImprime reads Left 4 and converts it with Val to get 3.
            lstFilial.AddItem(VB.Right(("0000") & oRs.Fields("FilNroFilial").Value, 4) & " - " & oRs.Fields("filNomeFilial").Value)
            oRs.MoveNext()
        Loop

Trata_Saida:

        On Error Resume Next

        ' The recordset is closed only if one was created, because an error can land here before
        ' Execute has returned.
        If Not oRs Is Nothing Then
            oRs.Close()
        End If
        oRs = Nothing

        Exit Sub

TrataErro:
        Dim lngRetorno As Short

        lngRetorno = oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Carrega Filiais")
        Select Case lngRetorno
            Case 5
                Resume Next
        End Select
        Resume Trata_Saida
    End Sub
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        ' Releases the default instance, so the next time the form is shown a fresh one is built
        ' and Form_Load runs again.
        My.Forms.F77RelAuditaAbono = Nothing
	End Sub
	
	''' <summary>
	''' Builds one selection formula from every filter, then either prints the report or exports a
	''' CSV file, depending on chkExportacao.
	''' </summary>
	Private Sub sImprime()
		
        On Error GoTo Trata_Err
		
		Dim Imp As CRRelMgr80.CRGerenciadorRelatorios
		
		Dim erro_num As Short
		Dim i As Short
		
		Dim sCodBarra As String = ""
		Dim sNomeRel As String = ""
		
		Dim oOper As New o77Periodo
		
		' Recordset
		Dim rcResumo As ADODB.Recordset
		
		' Strings de Pesquisa e Sort
		Dim sSql As String = ""
		Dim sSqlCPA As String = ""
		
		Dim sForm As String = ""
		Dim sForm2 As String = ""
		
		Dim iFt As Short
		Dim hArq As Short
		
		Dim sCamArq As String
        Dim sCarPro As String = ""
		
		Dim bOrdemResumo As Boolean
        Dim bOrdemDetalhe As Boolean

        Dim rcHor As ADODB.Recordset

        ' An invalid competence stops the run before any filter is built or any file is opened.
        If oLib.CR_fValidaCompetencia(mskCompet.FormattedText) = CR0DATAINVALIDA Then
            erro_num = oErr.CR_Msg(535, vbCritical, "Crítica")
            mskCompet.SetFocus()
            GoTo Trata_Saida
        End If


        sForm2 = ""

        VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        'Geral
        sForm2 = "{CPA_AUDITA_ABONO.caaCodEmpresa} = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"

        ' The company filter is always present, so every later clause can start with " AND ".
        If lCodPessoa > 0 Then
            sForm2 = sForm2 & " AND {CPA_AUDITA_ABONO.caaCodPessoa} = " & CStr(lCodPessoa)
        End If

        'Verifica Filial
        sCarPro = ""
        ' A list adds a filter only when some, but not all, of its items are selected; selecting
        ' none or all leaves that dimension unrestricted.
        If (lstFilial.SelCount > 0) And (lstFilial.ListCount <> lstFilial.SelCount) Then
            For i = 0 To lstFilial.ListCount - 1
                If lstFilial.Selected(i) Then
                    sCarPro = sCarPro & CStr(Val(VB.Left(lstFilial.List(i), 4))) & ","
                End If
            Next
            ' Removes the trailing comma. With branches 0002 and 0005 selected, the clause becomes
            ' " AND {CPA_AUDITA_ABONO.caaFilial} IN [2,5]".
            sCarPro = VB.Left(sCarPro, Len6(sCarPro) - 1)
            sCarPro = " AND {CPA_AUDITA_ABONO.caaFilial} IN [" & sCarPro & "]"

            sForm2 = sForm2 & sCarPro
        End If

        'Verifica Lotação
        sCarPro = ""
        If (lstLotacao.SelCount > 0) And (lstLotacao.ListCount <> lstLotacao.SelCount) Then
            For i = 0 To lstLotacao.ListCount - 1
                If lstLotacao.Selected(i) Then
                    ' Lotação codes are text, so each is quoted with quotes doubled, for example
                    ' 'A12','B7'.
                    sCarPro = sCarPro & "'" & Replace(Trim(VB.Left(lstLotacao.List(i), 17)), "'", "''") & "',"
                End If
            Next
            sCarPro = VB.Left(sCarPro, Len6(sCarPro) - 1)
            sCarPro = " AND {CPA_AUDITA_ABONO.caaCodLotacao} IN [" & sCarPro & "]"

            sForm2 = sForm2 & sCarPro
        End If

        'Ocorrências Origem
        sCarPro = ""
        ' Each selected origin occurrence matches on code, union and person type together, because
        ' the same code can appear once per union and person type.
        If (lstOcorrOrigem.SelCount > 0) And (lstOcorrOrigem.ListCount <> lstOcorrOrigem.SelCount) Then
            For i = 0 To lstOcorrOrigem.ListCount - 1
                If lstOcorrOrigem.Selected(i) Then
                    If sCarPro <> "" Then
                        sCarPro = sCarPro & " OR "
                    Else
                        ' The first selected item opens " AND (" and later ones add " OR ". The
                        ' result looks like " AND ((code = 7 AND union = 'X' AND type = 'Y') OR
                        ' (...))".
                        sCarPro = sCarPro & " AND ("
                    End If

                    sCarPro = sCarPro & "({CPA_AUDITA_ABONO.caaCodOcorrOrig} = " & Val(Trim(VB.Left(lstOcorrOrigem.List(i), 4)))
                    ' Positions 108 and 112 match the layout built in sCarregaOcorrenciasOrigem.
                    sCarPro = sCarPro & " AND {CPA_AUDITA_ABONO.caaCodSindOcorrOrig} = '" & Replace(Trim(VB.Mid(lstOcorrOrigem.List(i), 108, 3)), "'", "''") & "'"
                    sCarPro = sCarPro & " AND {CPA_AUDITA_ABONO.caaCodTpPessOcorrOrig} = '" & Replace(Trim(VB.Mid(lstOcorrOrigem.List(i), 112, 2)), "'", "''") & "'"
                    sCarPro = sCarPro & ")"
                End If
            Next
            ' Closes the parenthesis opened for the first selected item; this branch only runs
            ' when at least one item is selected, so the parentheses always pair up.
            sCarPro = sCarPro & ")"

            sForm2 = sForm2 & sCarPro
        End If

        'Ocorrencias Destino
        sCarPro = ""
        If (lstOcorrDestino.SelCount > 0) And (lstOcorrDestino.ListCount <> lstOcorrDestino.SelCount) Then
            For i = 0 To lstOcorrDestino.ListCount - 1
                If lstOcorrDestino.Selected(i) Then
                    sCarPro = sCarPro & Val(Trim(VB.Left(lstOcorrDestino.List(i), 4))) & ","
                End If
            Next

            sCarPro = VB.Left(sCarPro, Len6(sCarPro) - 1)
            sCarPro = " AND {CPA_AUDITA_ABONO.caaCodOcorrDest} IN [" & sCarPro & "]"

            sForm2 = sForm2 & sCarPro
        End If

        ' For the printed report, dates use cdate('...') in formula syntax. For the export, the
        ' formula later becomes SQL, so dates go through CR_fFormatData for the database type in
        ' use.
        If chkExportacao.Value = 0 Then
            ' GetTextBoxValue returns the competence without the mask slash, and it is compared as
            ' a number.
            sForm2 = sForm2 & " AND {CPA_AUDITA_ABONO.caaCompetencia} = " & CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)
            If cboUsers.Text <> "" Then
                sForm2 = sForm2 & " AND {CPA_AUDITA_ABONO.caaCodUser} = '" & Replace(Trim(VB.Left(cboUsers.Text, 20)), "'", "''") & "'"
            End If
            If IsDate6(txDataAbono1.FormattedText) Then
                sForm2 = sForm2 & " AND {CPA_AUDITA_ABONO.caaDataAbonada} >= cdate('" & txDataAbono1.FormattedText & "')"
            End If
            If IsDate6(txDataAbono2.FormattedText) Then
                sForm2 = sForm2 & " AND {CPA_AUDITA_ABONO.caaDataAbonada} <= cdate('" & txDataAbono2.FormattedText & "')"

            End If
            If IsDate6(txDataOper1.FormattedText) Then
                sForm2 = sForm2 & " AND {CPA_AUDITA_ABONO.caaDataOper} >= cdate('" & txDataOper1.FormattedText & "')"
            End If
            If IsDate6(txDataOper2.FormattedText) Then
                sForm2 = sForm2 & " AND {CPA_AUDITA_ABONO.caaDataOper} <= cdate('" & txDataOper2.FormattedText & "')"
            End If

        Else
            sForm2 = sForm2 & " AND {CPA_AUDITA_ABONO.caaCompetencia} = " & CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)
            If cboUsers.Text <> "" Then
                sForm2 = sForm2 & " AND {CPA_AUDITA_ABONO.caaCodUser} = '" & Replace(Trim(VB.Left(cboUsers.Text, 20)), "'", "''") & "'"
            End If
            If IsDate6(txDataAbono1.FormattedText) Then
                sForm2 = sForm2 & " AND {CPA_AUDITA_ABONO.caaDataAbonada} >= " & oLib.CR_fFormatData(txDataAbono1.FormattedText, HSIS.BDClasse)
            End If
            If IsDate6(txDataAbono2.FormattedText) Then
                sForm2 = sForm2 & " AND {CPA_AUDITA_ABONO.caaDataAbonada} <= " & oLib.CR_fFormatData(txDataAbono2.FormattedText, HSIS.BDClasse)
            End If
            If IsDate6(txDataOper1.FormattedText) Then
                sForm2 = sForm2 & " AND {CPA_AUDITA_ABONO.caaDataOper} >= " & oLib.CR_fFormatData(txDataOper1.FormattedText, HSIS.BDClasse)
            End If
            If IsDate6(txDataOper2.FormattedText) Then
                sForm2 = sForm2 & " AND {CPA_AUDITA_ABONO.caaDataOper} <= " & oLib.CR_fFormatData(txDataOper2.FormattedText, HSIS.BDClasse)
            End If
        End If
        'Crystal
        sForm = sForm2
        ' The report manager logs on with the registry connection data before it gets the formula
        ' and the report file.
        Imp = New CRRelMgr80.CRGerenciadorRelatorios
        Call CR77LibRelats.CR_s77SetRPreviewDim(Imp, "Relatório de Auditoria de Abonamento")
        Imp.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
        Imp.SelectionFormula = sForm

        If chkExportacao.Value = 0 Then
            Imp.ReportFileName = CR_f76MontaNomeExterno("ptoAudAbono.rpt", True, 0)

            ' A false result from Action(1) means the report did not run, and the manager's own
            ' error code and message are shown.
            If Not Imp.Action(1) Then
                erro_num = oErr.CR_ExibeErros(Imp.CodErro, Imp.MsgErro, vbCritical + vbOKOnly, "Impressão", 0)
            End If
        Else

            ' The time of day in HHMMSS is added to the file name, so two exports of the same
            ' competence do not overwrite each other.
            sCamArq = HSIS.DiretorioTemp & "Abonos" & "_" & CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet) & "_" & Format6(TimeOfDay, "HHMMSS") & ".csv"

            ' Turns the formula into a WHERE clause by dropping the field braces and changing list
            ' brackets to parentheses. For example, "{CPA_AUDITA_ABONO.caaFilial} IN [2,5]"
            ' becomes "CPA_AUDITA_ABONO.caaFilial IN (2,5)".
            sForm2 = Replace(sForm2, "{", "")
            sForm2 = Replace(sForm2, "}", "")
            sForm2 = Replace(sForm2, "[", "(")
            sForm2 = Replace(sForm2, "]", ")")

            ' Joins each audit row to its branch name and to the time-card image of the same
            ' person, competence and day, which supplies the schedule code, cycle and punches.
            sSqlCPA = "Select filNomeFilial, caaMatriculaAbonado, caaNomeAbonado, caaDataAbonada, caaValorHoraTexto, caaCodOcorrOrig, "
            sSqlCPA = sSqlCPA & " caaDescOcorrOrig, caaCodOcorrDest, caaDescOcorrDest, caaCodUser, DataMarcada , CodHorario, T1Entrada, "
            sSqlCPA = sSqlCPA & " T1Saida, T2Entrada, T2Saida, TEEntrada, TESaida, T4Entrada, T4Saida, T5Entrada, T5Saida, T6Entrada, T6Saida, Ciclo"
            sSqlCPA = sSqlCPA & " from CPA_AUDITA_ABONO, FILIAL, CPA_IMAGEM_PONTO"

            sSqlCPA = sSqlCPA & " Where " & sForm2
            sSqlCPA = sSqlCPA & " and caaCodEmpresa = filCodEmpresa"
            sSqlCPA = sSqlCPA & " and caaFilial = filNroFilial"
            sSqlCPA = sSqlCPA & " and caaCodPessoa = CodPessoa"
            sSqlCPA = sSqlCPA & " and caaCompetencia = Competencia"
            sSqlCPA = sSqlCPA & " and caaDataAbonada = DataMarcada"
            sSqlCPA = sSqlCPA & " order by codpessoa, caaDataAbonada, caaDataOper, caaHoraOper"

            rcResumo = HSIS.BDConexao.Execute(sSqlCPA)

            ' The file is opened only when there are rows; otherwise iFt stays 0 and no file is
            ' created.
            If Not rcResumo.EOF Then

                iFt = FreeFile6(0)
                FileOpen6(iFt, sCamArq, OpenMode.Output)

                sCarPro = "Relatorio de Ocorrências"

                FilePrintLine6(iFt, sCarPro)

                ' The header has ten columns, and each data row below writes the same ten fields
                ' in the same order.
                sCarPro = "Filial" & ";" & "Matricula" & ";" & "Nome" & ";" & "Data" & ";" & "Jornada Prevista" & ";" & "Jornada Realizada" & ";" & "Total Ocorrência" & ";" & "Ocorrência" & ";" & "Tratativa da Ocorrência" & ";" & "Tratativa efetuada por"
                FilePrintLine6(iFt, sCarPro)

                While Not rcResumo.EOF

                    sCarPro = rcResumo.Fields("filNomeFilial").Value & ";"

                    sCarPro = sCarPro & rcResumo.Fields("caaMatriculaAbonado").Value & ";"

                    sCarPro = sCarPro & rcResumo.Fields("caaNomeAbonado").Value & ";"

                    sCarPro = sCarPro & rcResumo.Fields("caaDataAbonada").Value & ";"

                    ' Looks up the scheduled shifts for the row's schedule, company and day.
                    sSqlCPA = "select Turno1Inicio, Turno1Fim, Turno2Inicio, Turno2Fim"
                    sSqlCPA = sSqlCPA & " From CPA_HORARIO_JORNADA"
                    sSqlCPA = sSqlCPA & " where CodEmpHorario='" & Replace(P_EmpHorar, "'", "''") & "'"
                    sSqlCPA = sSqlCPA & " and CodHorario='" & Replace(rcResumo.Fields("CodHorario").Value & "", "'", "''") & "'"
                    ' Rows for cycle 1 or for the row's own cycle are both accepted, and so are
                    ' rows for weekday 0 or the actual weekday (Sunday is 1). Ordering by cycle
                    ' descending puts the specific cycle first, and only that first row is read.
                    sSqlCPA = sSqlCPA & " and (ciclo = 1 or ciclo = " & rcResumo.Fields("Ciclo").Value & ")"
                    sSqlCPA = sSqlCPA & " and (DiaSemana = 0 or DiaSemana=" & Weekday6(CDate(rcResumo.Fields("DataMarcada").Value), 1) & ")"
                    sSqlCPA = sSqlCPA & " order by ciclo desc"
                    rcHor = HSIS.BDConexao.Execute(sSqlCPA)
                    If Not rcHor.EOF Then

                        sCarPro = sCarPro & oCadHor.ConvInt2Hora(rcHor.Fields("Turno1Inicio").Value, ":") & " "
                        sCarPro = sCarPro & oCadHor.ConvInt2Hora(rcHor.Fields("Turno1Fim").Value, ":") & " "
                        ' The second shift is written only when its start is above 0. If no
                        ' schedule row matches, the expected-hours column stays empty.
                        If rcHor.Fields("Turno2Inicio").Value > 0 Then
                            sCarPro = sCarPro & oCadHor.ConvInt2Hora(rcHor.Fields("Turno2Inicio").Value, ":") & " "
                            sCarPro = sCarPro & oCadHor.ConvInt2Hora(rcHor.Fields("Turno2Fim").Value, ":")
                        End If
                    End If

                    sCarPro = sCarPro & ";"

                    ' Punches stored as "0000" are skipped, so only recorded times appear,
                    ' separated by spaces.
                    If rcResumo.Fields("T1Entrada").Value <> "0000" Then
                        sCarPro = sCarPro & rcResumo.Fields("T1Entrada").Value & " "
                    End If
                    If rcResumo.Fields("T1Saida").Value <> "0000" Then
                        sCarPro = sCarPro & rcResumo.Fields("T1Saida").Value & " "
                    End If
                    If rcResumo.Fields("T2Entrada").Value <> "0000" Then
                        sCarPro = sCarPro & rcResumo.Fields("T2Entrada").Value & " "
                    End If
                    If rcResumo.Fields("T2Saida").Value <> "0000" Then
                        sCarPro = sCarPro & rcResumo.Fields("T2Saida").Value & " "
                    End If
                    If rcResumo.Fields("TEEntrada").Value <> "0000" Then
                        sCarPro = sCarPro & rcResumo.Fields("TEEntrada").Value & " "
                    End If
                    If rcResumo.Fields("TESaida").Value <> "0000" Then
                        sCarPro = sCarPro & rcResumo.Fields("TESaida").Value & " "
                    End If
                    If rcResumo.Fields("T4Entrada").Value <> "0000" Then
                        sCarPro = sCarPro & rcResumo.Fields("T4Entrada").Value & " "
                    End If
                    If rcResumo.Fields("T4Saida").Value <> "0000" Then
                        sCarPro = sCarPro & rcResumo.Fields("T4Saida").Value & " "
                    End If
                    If rcResumo.Fields("T5Entrada").Value <> "0000" Then
                        sCarPro = sCarPro & rcResumo.Fields("T5Entrada").Value & " "
                    End If
                    If rcResumo.Fields("T5Saida").Value <> "0000" Then
                        sCarPro = sCarPro & rcResumo.Fields("T5Saida").Value & " "
                    End If
                    If rcResumo.Fields("T6Entrada").Value <> "0000" Then
                        sCarPro = sCarPro & rcResumo.Fields("T6Entrada").Value & " "
                    End If
                    If rcResumo.Fields("T6Saida").Value <> "0000" Then
                        sCarPro = sCarPro & rcResumo.Fields("T6Saida").Value
                    End If

                    sCarPro = sCarPro & ";"

                    ' Column "Total Ocorrência" takes the hour value already stored as text on the
                    ' audit row.
                    sCarPro = sCarPro & rcResumo.Fields("caaValorHoraTexto").Value & ";"

                    sCarPro = sCarPro & rcResumo.Fields("caaCodOcorrOrig").Value & " " & rcResumo.Fields("caaDescOcorrOrig").Value & ";"

                    sCarPro = sCarPro & rcResumo.Fields("caaCodOcorrDest").Value & " " & rcResumo.Fields("caaDescOcorrDest").Value & ";"

                    sCarPro = sCarPro & rcResumo.Fields("caaCodUser").Value

                    FilePrintLine6(iFt, sCarPro)
                    rcResumo.MoveNext()

                End While
            Else
                MsgBox6("Não existem registros com os filtros informados", MsgBoxStyle.Information, "AVISO")
            End If

            ' Closes the file and reports its path only when it was opened, so the no-rows path
            ' shows just the no-records message.
            If iFt > 0 Then
                FileClose6(iFt)
                MsgBox6("Arquivo gerado em " & sCamArq, MsgBoxStyle.Information, "AVISO")
            End If

            Call oErr.CR_HideStaticMsg("")
        End If

Trata_Saida:

        On Error Resume Next

        'Padrão
        VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbArrow

        Exit Sub

' The error path also closes an open export file, so the file handle is not left held after a
' failure.
Trata_Err:

        'Padrão
        erro_num = oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical + vbOKOnly, "sImprime", 0)

        If iFt > 0 Then
            FileClose6(iFt)
        End If

        ' A return of 5 resumes at the statement after the one that failed; anything else ends
        ' through Trata_Saida, which restores the mouse pointer.
        If erro_num = 5 Then
            Resume Next
        Else
            Resume Trata_Saida
        End If
    End Sub
	
	''' <summary>
	''' Leaving the competence box resets both abono date boxes to the period built for it; an empty
	''' competence clears them.
	''' </summary>
	Private Sub mskCompet_LostFocus() Handles mskCompet.LostFocus
		
		If mskCompet.Text <> "" Then
			Call sMontaPeriodo()
			' If sMontaPeriodo rejected the competence, Oper still holds the period from the last
			' valid call, and the boxes get those dates.
			txDataAbono1.Text = Oper.DataInicio
			txDataAbono2.Text = Oper.DataTermino
		Else
			txDataAbono1.Text = ""
			txDataAbono2.Text = ""
		End If
		
	End Sub
	
	''' <summary>
	''' Validates the competence, then builds Oper's start and end dates from it and the
	''' point-closing day parameter.
	''' </summary>
	Private Sub sMontaPeriodo()
		
		If oLib.CR_fValidaCompetencia(CStr(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet))) <> CR0DATAVALIDA Then
			Call oErr.CR_Msg(535, vbCritical, "Crítica")
			mskCompet.SetFocus()
			Exit Sub
		End If
		
		If CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet) <> "" Then
			' The competence is passed as the unmasked digits converted to an integer.
			Call Oper.Monta(CInt(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)), L_LIB.oRegParam.DiaFechamPonto)
		End If
		
	End Sub
	
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		
		' Only a successful choice from picklist 0 stores a value, taken from Retorno1, in nroPrm.
		If Not Status Then
			Select Case Indice
				Case 1
					nroPrm = 0
			End Select
		Else
			Select Case Indice
				Case 0
					nroPrm = CShort(PL1.Retorno1)
			End Select
		End If
		' The pointer is reset on every answer, ending the hourglass started in cmdPLst_Click.
		Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
		
	End Sub
	
	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		
        oErr.CR_TrataErros(CodErro, Descricao, vbCritical + vbOKOnly, "Picklist")

        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
	End Sub
	
	Private Sub txDataOper1_LostFocus() Handles txDataOper1.LostFocus
		
		If IsDate6(txDataOper1.FormattedText) Then
			' A valid start date is copied to the end date, so the default operation range is that
			' one day.
			txDataOper2.Text = txDataOper1.Text
		End If
		
	End Sub
	
	Private Sub txDataOper2_GotFocus() Handles txDataOper2.GotFocus
		
		' Selecting the first ten characters lets the user type over the copied end date at once.
		txDataOper2.SelStart = 0
		txDataOper2.SelLength = 10
		
	End Sub
End Class
