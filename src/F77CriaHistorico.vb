Option Strict Off
Option Explicit On

Partial Friend Class f77CriaHistorico
    Inherits VBLibrary.VB6Form

	''' <summary>
	''' Privilege key read in Form_Load; sCriaHistorico checks the insert privilege against it
	''' before doing any work.
	''' </summary>
	Private sUsrPrivInd As String = ""

	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()
		InitializeComponents()
		' Both buttons are wired here rather than with Handles, and both lead to sCriaHistorico,
		' differing only in the flag passed.
		AddHandler cmdCria.Click, AddressOf cmdCria_Click
		AddHandler cmdCriaSind.Click, AddressOf cmdCriaSind_Click
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		MyBase.ObjectIsInitializing = False
	End Sub
	
	Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
		
		On Error GoTo Trata_Erro

		' Only the "SAI" key has an action, and it unloads the form.
		Select Case Button.Key

			' Other toolbar keys do nothing.
			Case "SAI"
				VBLibrary.VB6Methods.Unload6(Me)
			
		End Select

Trata_Fim: 
		' Reached after normal exit and after any error, so the pointer always returns to the
		' arrow.
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
		Exit Sub
Trata_Erro: 
		' The error is shown to the user, and Resume then continues at Trata_Fim so the pointer is
		' still reset.
		CR_s77ExibeMsg(Err, "Operação")
		Resume Trata_Fim
		
	End Sub

	Private Sub Form_Load() Handles MyBase.Load
		
		Call setaHelpContextID(Me)
		
		Me.Icon = CR77LibView.FMDI.Icon
		
		' Called with 0 here and with 1 in Form_Unload, so the two calls are paired across the
		' form's lifetime.
		Call CR_s77SetLeftPos(Me, 0)
		
		sUsrPrivInd = L_LIB.A_Priv.GERAHISHOR
		
		' The toolbar is set up with mode "0".
		Call CRTBAR1.CR_SetBarra("0")
		
	End Sub
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		
		' Errors are ignored so a failure here never stops the form from closing.
		On Error Resume Next
		
		Call CR_s77SetLeftPos(Me, 1)
		
	End Sub


	Private Sub cmdCria_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		sCriaHistorico(False)
	End Sub

	Private Sub cmdCriaSind_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		sCriaHistorico(True)
	End Sub

	' Writes, for each person of the company (only the active ones when chkAtivos is checked),
	' a history entry dated at the admission with the person's current schedule (or union).
	' A person who already has history is skipped, unless chkMandatorio asks to clear it first.
	Private Sub sCriaHistorico(ByVal pSindicato As Boolean)
		On Error GoTo Trata_Erro
		Dim TRs As ADODB.Recordset
		Dim oCadHist As New o77CadHistoricoHorario
		Dim oCadSind As New o77CadHistoricoSindicato
		Dim oHist As o77HistoricoHorario
		Dim oSind As o77HistoricoSindicato
		Dim sSql As String
		Dim iTotal As Integer

		' Without the privilege the method leaves quietly, before the pointer changes or anything
		' is loaded.
		If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivInclui, 0) Then Exit Sub
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		' Both history managers get the class and connection even though a given run uses only one
		' of them.
		oCadHist.BDClasse = HSIS.BDClasse
		Call SetaConexao(oCadHist.BDConexao)
		oCadSind.BDClasse = HSIS.BDClasse
		Call SetaConexao(oCadSind.BDConexao)

		' The inner joins keep only people present in all three tables. The left join lets
		' CodEscala and TipoHorario come back Null, and people without an admission date are left
		' out.
		sSql = "SELECT mteCodPessoa, pfuDtInicioContrato, pffCodHorario, pffCodSindicato, CodEscala, TipoHorario" & _
			" FROM MATRICULA_EXTERNA INNER JOIN PESSOA_FUNC ON pfuCodPessoa = mteCodPessoa" & _
			" INNER JOIN PESSOA_FIS_FUNC ON pffCodPessoa = mteCodPessoa" & _
			" LEFT JOIN CPA_PESSOA ON CodPessoa = mteCodPessoa" & _
			" WHERE mteCodEmpresa = ? AND pfuDtInicioContrato IS NOT NULL"
		' Rows whose last situation is 3 are dropped; the IS NULL test keeps people with no
		' situation, since <> alone would reject Null.
		If chkAtivos.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then sSql = sSql & " AND (mteUltSituacao <> 3 OR mteUltSituacao IS NULL)"
		' The ? placeholder takes HSIS.CodEmpresa.
		TRs = fBDAbre(HSIS.BDConexao, sSql & " ORDER BY mteCodPessoa", HSIS.CodEmpresa)
		Do While Not TRs.EOF
			If pSindicato Then
				oCadSind.Carrega(TRs.Fields("mteCodPessoa").Value, "", "")
				' Existing entries are cleared only when chkMandatorio forces it; otherwise a
				' person with any history is left unchanged.
				If oCadSind.HistSindicatos.Count = 0 Or chkMandatorio.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
					For Each oSind In oCadSind.HistSindicatos
						oCadSind.Exclui(oSind)
					Next
					oSind = New o77HistoricoSindicato
					oSind.CodPessoa = TRs.Fields("mteCodPessoa").Value
					oSind.DataAlteracao = VBLibrary.VB6Methods.Format6(TRs.Fields("pfuDtInicioContrato").Value, "dd/mm/yyyy")
					' Prefixing "" turns a Null union code into an empty string.
					oSind.CodSindicato = "" & TRs.Fields("pffCodSindicato").Value
					oSind.Observacao = "Histórico inicial"
					oCadSind.Inclui(oSind)
					iTotal = iTotal + 1
				End If
			Else
				oCadHist.Carrega(TRs.Fields("mteCodPessoa").Value, "", "")
				If oCadHist.HistHorarios.Count = 0 Or chkMandatorio.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
					For Each oHist In oCadHist.HistHorarios
						oCadHist.Exclui(oHist)
					Next
					oHist = New o77HistoricoHorario
					oHist.CodPessoa = TRs.Fields("mteCodPessoa").Value
					oHist.DataAlteracao = VBLibrary.VB6Methods.Format6(TRs.Fields("pfuDtInicioContrato").Value, "dd/mm/yyyy")
					' With no CPA_PESSOA row, TipoHorario is Null, so Val("") gives 0 and the else
					' branch uses pffCodHorario. Only type 1 takes CodEscala.
					oHist.TipoHorario = Val("" & TRs.Fields("TipoHorario").Value)
					If oHist.TipoHorario = 1 Then
						oHist.CodHorario = "" & TRs.Fields("CodEscala").Value
					Else
						oHist.CodHorario = "" & TRs.Fields("pffCodHorario").Value
					End If
					oHist.Observacao = "Histórico inicial"
					oCadHist.Inclui(oHist)
					' Counts only people whose history was written, not every row read.
					iTotal = iTotal + 1
				End If
			End If
			TRs.MoveNext()
		Loop
		TRs.Close()
		stBar.Panels.Item(1).Text = iTotal & " colaboradores"
		' The audit text records which history was built and how many people got it.
		oAudit.CR_Registra("Cria Histórico " & IIf(pSindicato, "Sindicato", "Horário") & ": " & iTotal & " colaboradores")
		VBLibrary.VB6Methods.MsgBox6("Histórico criado para " & iTotal & " colaboradores.", MsgBoxStyle.Information, "Cria Histórico")

Trata_Fim:
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
		Exit Sub
' An error partway through stops the loop. Entries already written stay, and the status, audit and
' message steps are skipped.
Trata_Erro:
		CR_s77ExibeMsg(Err, "Cria Histórico")
		Resume Trata_Fim
	End Sub
End Class
