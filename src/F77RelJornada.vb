' Sets up the filters for a working-hours report: at load it fills the branch, lotação and cargo
' lists from the database, applies default selection options and shows the active competence.
' Select-all and clear-all buttons toggle each list, and the checkboxes reload the lotação and
' cargo lists with another status filter. The person picker stores the chosen person in
' lCodPessoa, and the lotação picklist stores a subdivision in nroPrm. The toolbar passes the
' competence text to sImprime, which reads these fields.
Option Strict Off
Option Explicit On

Imports ADODB

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class F77RelJornada
	Inherits VBLibrary.VB6Form
	''' <summary>
	''' Set by CRMATR1_Resposta, and 0 when no person was picked.
	''' </summary>
	Private lCodPessoa As Integer
	Private nroPrm As Short
	Private oJ As o77HorarioJornada
	Private dtInicioApur As String, dtFinalApur As String

	Private components As System.ComponentModel.IContainer
	Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
	Public optAbrangencia As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public optQbr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

	Private Sub Check1_Click() Handles Check1.Click
		' Checked reloads with Habilitado 1 and unchecked with 0, which is also the default used
		' in Form_Load.
		With oCargo
			CR77LibLogin.SetaConexao(.BD)
			.TipoBanco = CR77LibLogin.HSIS.BDClasse
			.CodEmpresa = CR77Lib.P_EmpCargo
			.TotalSet = True
			.OrdemSet = 1
			.Habilitado = If(Check1.Value = 1, 0, 1)
			.MontaSet()
		End With
		LstCargo.Clear()
		' Retorno stays 0 while rows remain, and LeProximo moves to the next one.
		Do While oCargo.Retorno = 0
			' The code is padded or cut to 8 characters so names line up, e.g. "42" becomes "42"
			' plus six spaces, then " - " and the name.
			LstCargo.AddItem((Strings.Left(oCargo.CodCargo & Space(8), 8) & " - " & oCargo.Denominacao))
			oCargo.LeProximo()
		Loop 
	End Sub

	Private Sub chkDesabilitadas_Click() Handles chkDesabilitadas.Click
		' Uses the connection that Form_Load set on oLot. Checked reloads with LotAtiva 0 and
		' unchecked with 1, the load default.
		With oLot
			.CodEmpresa = CR77Lib.P_EmpLotac
			.TotalSet = True
			.LotAtiva = If(chkDesabilitadas.Value = 1, 0, 1)
			.MontaSet(crEnumLotSelectSet.cr0Lotacao)
		End With
		lstLotacao.Clear()
		Do While oLot.Retorno = 0
			lstLotacao.AddItem((Strings.Left(oLot.CodLotacao & Space(17), 17) & " - " & oLot.Denominacao))
			oLot.LeProximo(crEnumLotSelectSet.cr0Lotacao)
		Loop 
	End Sub

	Private Sub cmdDesmarca_Click() Handles cmdDesmarca.Click
		Dim i As Short
		' Hiding the list while each item changes keeps it from repainting on every item. DoEvents
		' keeps the form responsive on long lists.
		lstLotacao.Visible = False
		For i = 0 To lstLotacao.ListCount - 1
			System.Windows.Forms.Application.DoEvents()
			lstLotacao.Selected((i)) = False
		Next i
		lstLotacao.Visible = True
	End Sub

	Private Sub cmdMarca_Click() Handles cmdMarca.Click
		Dim i As Short
		lstLotacao.Visible = False
		For i = 0 To lstLotacao.ListCount - 1
			System.Windows.Forms.Application.DoEvents()
			lstLotacao.Selected((i)) = True
		Next i
		lstLotacao.Visible = True
	End Sub

	''' <summary>
	''' Only index 0 configures the picklist, so any other index reuses the settings from the last
	''' call. The hourglass set here is reset in PL1_Change or PL1_TrapError.
	''' </summary>
	Private Sub cmdPLst_Click(ByRef Index As Short)
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

		PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
		CR77LibLogin.SetaConexao(PL1.DBConexao)
		PL1.Tipo = CRPLst80.crEnumTipoPickList.crPickListCSV
		PL1.Indice = Index
		Select Case Index
			Case 0 'Lotação
				PL1.Titulo = "Estrutura Lotação"
				PL1.Campo1 = "eslLotacaoNroSeql"
				PL1.Campo2 = "eslLotacaoDenominacao"
				PL1.Sql = "ESTRUTURA_LOTACAO"
				PL1.SqlOrdCod = "ORDER BY eslLotacaoNroSeql ASC"
				PL1.SqlOrdAlfa = "ORDER BY eslLotacaoDenominacao ASC"
		End Select
		PL1.Ativa()
	End Sub

	Private Sub Command1_Click() Handles Command1.Click
		Dim i As Integer
		' Same hide, toggle and show pattern as the lotação buttons, applied to the cargo list.
		LstCargo.Visible = False
		For i = 0 To LstCargo.ListCount - 1
			System.Windows.Forms.Application.DoEvents()
			LstCargo.Selected((i)) = True
		Next i
		LstCargo.Visible = True
	End Sub

	Private Sub Command2_Click() Handles Command2.Click
		Dim i As Integer
		LstCargo.Visible = False
		For i = 0 To LstCargo.ListCount - 1
			System.Windows.Forms.Application.DoEvents()
			LstCargo.Selected((i)) = False
		Next i
		LstCargo.Visible = True
	End Sub

	Private Sub Command3_Click() Handles Command3.Click
		Dim i As Short
		' Select-all and clear-all for the branch list, in the same pattern.
		lstFilial.Visible = False
		For i = 0 To lstFilial.ListCount - 1
			System.Windows.Forms.Application.DoEvents()
			lstFilial.Selected((i)) = True
		Next i
		lstFilial.Visible = True
	End Sub

	Private Sub Command4_Click() Handles Command4.Click
		Dim i As Short
		lstFilial.Visible = False
		For i = 0 To lstFilial.ListCount - 1
			System.Windows.Forms.Application.DoEvents()
			lstFilial.Selected((i)) = False
		Next i
		lstFilial.Visible = True
	End Sub

	Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
		Dim nAcao As Short
		nAcao = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)
	End Sub

	Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
		
		On Error GoTo L1

		' A failed or cancelled pick resets lCodPessoa to 0, so an earlier choice does not carry
		' into the report.
		If Status = True Then
			lCodPessoa = CRMATR1.CR_oCodPessoa
		Else
			lCodPessoa = 0
		End If
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
L0: 
		Exit Sub
L1: 
		Dim nResposta As Short = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString, CR77Lib.crTrataRtn, "Sub: CRMATR1_Resposta")
		' Resume Next goes on after the failing line; any other answer leaves through L0.
		If nResposta = crTrataResume Then
			Resume Next
		Else
			Resume L0
		End If
	End Sub

	Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
		' Errors in either branch, including a failing print, are skipped without a message.
		On Error Resume Next
		Select Case Button.Key
			Case "SAI"
				VBLibrary.VB6Methods.Unload6(Me)
			Case "IMPRIME"
				sImprime(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet), False)
		End Select
	End Sub

	Private Sub Form_Load() Handles MyBase.Load
		setaHelpContextID(Me)
		Me.Icon = CR77LibView.FMDI.Icon
		CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
		CRTBAR1.CR_SetBarra("0000001")
		
		sUsrPrivInd = A_Priv.RELJORN
		
		Me.Top = 50
		Me.Left = 50
		' Defaults are the second break option, the first tab, and a person selector open to every
		' register, person type and situation.
		optQbr(1).Value = True
		SSTab.Tab = 0
		chkGeraXLS.Visible = True
		With CRLibMatric.MATRIC
			.Candidato = 0
			.Cadastro = CRSelMat80.crEnumTipoCadastro.crCadastroTodos
			.Pessoa = CRSelMat80.crEnumTipoPessoa.crPessoaTodos
			.Situacao = CRSelMat80.crEnumUltimaSituacao.crSituacaoTodas
			.PermiteSelecao = True
		End With
		sListaFilial()

		With oLot
			CR77LibLogin.SetaConexao(.BD)
			.BDClasse = CR77LibLogin.HSIS.BDClasse
			.CodEmpresa = CR77Lib.P_EmpLotac
			.TotalSet = True
			.LotAtiva = 1
			.MontaSet(crEnumLotSelectSet.cr0Lotacao)
		End With
		lstLotacao.Clear()
		' Only active lotações are loaded at first (LotAtiva 1).
		Do While oLot.Retorno = 0
			lstLotacao.AddItem((Strings.Left(oLot.CodLotacao & Space(17), 17) & " - " & oLot.Denominacao))
			oLot.LeProximo(crEnumLotSelectSet.cr0Lotacao)
		Loop 
		
		With oCargo
			CR77LibLogin.SetaConexao(.BD)
			.TipoBanco = CR77LibLogin.HSIS.BDClasse
			.CodEmpresa = CR77Lib.P_EmpCargo
			.TotalSet = True
			.OrdemSet = 1
			.Habilitado = 0
			.MontaSet()
		End With
		LstCargo.Clear()
		Do While oCargo.Retorno = 0
			LstCargo.AddItem((Strings.Left(oCargo.CodCargo & Space(8), 8) & " - " & oCargo.Denominacao))
			oCargo.LeProximo()
		Loop 
		' If the person selector cannot start, the form closes before the parameter check and the
		' competence are set.
		If Not CR_fStartMATRIC(CRMATR1) Then
			VBLibrary.VB6Methods.Unload6(Me)
			Exit Sub
		End If

		' When fVerificaParametros is true, the first abrangência option cannot be chosen.
		If fVerificaParametros() Then
			optAbrangencia(0).Enabled = False
		End If

		' A six-character competence appears as four characters, a slash, then two.
		mskCompet.Text = VBLibrary.VB6Methods.Format6(fBuscaCompAtiva(), "@@@@/@@", 0, 0)

	End Sub

	Private Sub sListaFilial()
		' Lista todas as Filiais Cadastradas
		On Error GoTo L1

		Dim sSQL As String
		
		sSQL = "SELECT DISTINCT F.filCodEmpresa,F.filNroFilial,F.filNomeFilial "
		lstFilial.Clear()
		' Users above level 0 under a restriction type above 1 see only branches linked to one of
		' their own profiles. Everyone else sees every enabled branch of the company.
		If (CR77LibLogin.HSIS.UsrNivel > 0) And (CR77Lib.oModObj.CR_TipoRestricao > 1) Then
			
			sSQL = sSQL & " FROM FILIAL F,SIS_PERFIL_FILIAL PF"
			sSQL = sSQL & " WHERE F.filCodEmpresa = PF.CodEmpresa"
			sSQL = sSQL & " AND F.filNroFilial = PF.NroFilial"
			' Single quotes are doubled so the value stays inside its SQL literal.
			sSQL = sSQL & " AND F.filCodEmpresa  in ('" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "')"
			sSQL = sSQL & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
			sSQL = sSQL & " AND PF.CodPerfil IN "
			sSQL = sSQL & " (SELECT UP.CodPerfil FROM SIS_USUARIO_PERFIL UP"
			' Usernames are compared in upper case.
			sSQL = sSQL & " WHERE UP.CodUsuario='" & Replace(UCase(CR77LibLogin.HSIS.UsrNome), "'", "''") & "')"
		Else
			sSQL = sSQL & " FROM FILIAL F"
			sSQL = sSQL & " WHERE F.filCodEmpresa  in ('" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "')"
			sSQL = sSQL & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
		End If
		
		sSQL = sSQL & " ORDER BY F.filCodEmpresa, F.filNroFilial ASC"
		
		Dim RSFilCrg As Recordset
		RSFilCrg = CR77LibLogin.HSIS.BDConexao.Execute(sSQL)
		Do While Not RSFilCrg.EOF
			System.Windows.Forms.Application.DoEvents()
			' The branch number is left-padded to four digits, e.g. 7 becomes "0007". Longer
			' numbers keep only their last four digits.
			lstFilial.AddItem((Strings.Right(("0000" & RSFilCrg.Fields("FilNroFilial").Value), 4) & " - " & RSFilCrg.Fields("filNomeFilial").Value))
			RSFilCrg.MoveNext()
		Loop 
		
L0: 
		' The recordset is still Nothing if the query itself failed, so it is closed only when it
		' exists.
		If Not RSFilCrg Is Nothing Then
			RSFilCrg.Close()
		End If
		RSFilCrg = Nothing
		Exit Sub

L1: 
		Dim nResposta As Short = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString, CR77Lib.crTrataRtn, "Carrega Filiais")
		If nResposta = crTrataResume Then
			Resume Next
		Else
			Resume L0
		End If

	End Sub

	Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload
		On Error Resume Next

	End Sub
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		' The subdivision picked for the lotação (nroPrm, read by sImprime) and its name.
		If Not Status Then
			nroPrm = 0
			txSubDvLot.Text = ""
			chkSubDivisao.Value = System.Windows.Forms.CheckState.Unchecked
		Else
			' Retorno1 holds the eslLotacaoNroSeql code and Retorno2 the name, following Campo1
			' and Campo2 in cmdPLst_Click.
			nroPrm = CShort(PL1.Retorno1)
			txSubDvLot.Text = PL1.Retorno2
			chkSubDivisao.Value = System.Windows.Forms.CheckState.Checked
		End If
		Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
	End Sub
	
	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, vbCritical + vbOKOnly, "Picklist")
		' Resets the hourglass that cmdPLst_Click set, since PL1_Change may not follow an error.
		Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
	End Sub
End Class
