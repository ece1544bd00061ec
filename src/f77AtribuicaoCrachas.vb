' Assigns badge numbers in bulk to the company's people who hold no badge yet and whose last
' status is not '3'. Optional filters narrow the set: lotação, cargo and horário, each picked
' through the shared picklist PL1, and person types chosen in List1. Each badge is either the
' person's external registration number or the next unused number counted up from a start number.
' Form_Load must set the connections and fill List1 before cmdProcessa runs; cmdProcessa then
' saves each person, adds any badge not yet on the badge register, and audits the count.
Option Strict Off
Option Explicit On
Friend Class f77AtribuicaoCrachas
	Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Set up in Form_Load and used by cmdProcessa both to test whether a badge is in use and to
    ''' load and save people.
    ''' </summary>
    Dim oCadPes As New o77CadPessoa
    Dim oTpPes As New o77TipoPessoa
    Dim sUsrPrivInd As String = "" '' Privilegios do Usuario na rotina por Individuos

    ''' <summary>
    ''' Unchecking disables picklist button 1 and clears the chosen code, so cmdProcessa then adds
    ''' no cargo filter.
    ''' </summary>
    Private Sub chkPorCargo_Click() Handles chkPorCargo.Click
		If chkPorCargo.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then
			cmdPlist(1).Enabled = False
			lblCodCargo.Caption = ""
			lblCargo.Caption = ""
        Else
            cmdPlist(1).Enabled = True
        End If
	End Sub
	
	''' <summary>
	''' Same pattern for horário, using picklist button 2.
	''' </summary>
	Private Sub chkPorHorario_Click() Handles chkPorHorario.Click
		If chkPorHorario.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then
			cmdPlist(2).Enabled = False
			lblCodHorario.Caption = ""
			lblHorario.Caption = ""
        Else
            cmdPlist(2).Enabled = True
        End If
	End Sub
	
	''' <summary>
	''' Same pattern for lotação, using picklist button 0.
	''' </summary>
	Private Sub chkPorLotacao_Click() Handles chkPorLotacao.Click
		If chkPorLotacao.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then
			cmdPlist(0).Enabled = False
			lblCodLotacao.Caption = ""
			lblLotacao.Caption = ""
        Else
            cmdPlist(0).Enabled = True
        End If
	End Sub
	
	''' <summary>
	''' Items selected in List1 stay selected while it is disabled, but cmdProcessa reads them only
	''' when this box is checked.
	''' </summary>
	Private Sub chkTipoPessoa_Click() Handles chkTipoPessoa.Click
		
		If chkTipoPessoa.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
			List1.Enabled = True
        Else
            List1.Enabled = False
        End If
	End Sub
	
	''' <summary>
	''' Registration-number mode ignores the start number. Switching back restores "1", which passes
	''' the check in cmdProcessa that the value is at least 1.
	''' </summary>
	Private Sub chkUsaMatricula_Click() Handles chkUsaMatricula.Click
		
		If chkUsaMatricula.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
			Label1.Enabled = False
            txNroInicial.Enabled = False
            txNroInicial.Text = ""
        Else
            Label1.Enabled = True
            txNroInicial.Enabled = True
            txNroInicial.Text = "1"
        End If
	End Sub
	
	''' <summary>
	''' Index picks which of three lists PL1 shows, and PL1_Change receives the same index back.
	''' Replace doubles any apostrophe so the company code stays inside its quoted literal.
	''' </summary>
	Private Sub cmdPlist_Click(ByRef Index As Short)
		
		With PL1
			.Tipo = CRPLst80.crEnumTipoPickList.pl_normal
			.Indice = Index
			If Index = 0 Then 
				PL1.Titulo = "Lotações"
				PL1.Campo1 = "lotCodLotacao"
				PL1.Campo2 = "lotDenominacao"
				PL1.Sql = "LOTACAO WHERE lotCodEmpresa='" & Replace(CR77Lib.P_EmpLotac, "'", "''") & "' AND lotTipoLotacao = 0 AND lotHabilitado=0"
				PL1.SqlOrdCod = "ORDER BY lotCodLotacao ASC"
				PL1.SqlOrdAlfa = "ORDER BY lotDenominacao ASC"
			ElseIf Index = 1 Then 
				PL1.Titulo = "Cargos"
                PL1.Campo1 = "CodCargo"
                PL1.Campo2 = "Denominacao"
                PL1.Sql = "CES_CARGO WHERE CodEmpresa='" & Replace(CR77Lib.P_EmpCargo, "'", "''") & "'"
				PL1.SqlOrdCod = "ORDER BY CodCargo ASC"
                PL1.SqlOrdAlfa = "ORDER BY Denominacao ASC"
            Else
                PL1.Titulo = "Horários"
                PL1.Campo1 = "CodHorario"
                PL1.Campo2 = "Descricao"
                PL1.Sql = "RGL_HORARIO WHERE CodEmpresa='" & Replace(CR77Lib.P_EmpHorar, "'", "''") & "' AND (Habilitado = 0 OR Habilitado Is Null)"
                PL1.SqlOrdCod = "ORDER BY CodHorario ASC"
                PL1.SqlOrdAlfa = "ORDER BY Descricao ASC"
			End If 
            .Ativa()
        End With
	End Sub
	
	Private Sub cmdProcessa_Click()
		Dim oCadCrc As New o77CadCracha
		Dim oCrc As o77Cracha
		Dim oPes As o77PessoaPto
		Dim oRs As ADODB.Recordset
		Dim sSQL As String
		Dim aValores As New List(Of Object)
		Dim sTipos As String = ""
		Dim sCracha As String
		Dim lProximo As Long
		Dim iAtrib As Integer
		Dim i As Short

		On Error GoTo Erro

		' The privilege string loaded in Form_Load must allow editing, or nothing is validated or
		' changed.
		If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivEdita, 0) Then Exit Sub

		If chkUsaMatricula.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then
			' The start number matters only in sequential mode and must be numeric and at least 1.
			If Not VBLibrary.VB6Methods.IsNumeric6(txNroInicial.Text) OrElse Val(txNroInicial.Text) < 1 Then
				CR77Lib.oErr.CR_ExibeErros(969, "", 16, "Crítica", 1)
				Exit Sub
			End If
			lProximo = Val(txNroInicial.Text)
		End If

		' Active people of the company that hold no badge yet, by registration number; equal
		' numbers are ordered by person type (Label3).
		sSQL = "SELECT M.mteCodPessoa, M.mteNroMatrExterno FROM MATRICULA_EXTERNA M" & _
			" LEFT JOIN CPA_PESSOA P ON P.CodPessoa = M.mteCodPessoa" & _
			" LEFT JOIN PESSOA_FUNC F ON F.pfuCodPessoa = M.mteCodPessoa" & _
			" LEFT JOIN PESSOA_FIS_FUNC FF ON FF.pffCodPessoa = M.mteCodPessoa" & _
			" LEFT JOIN PESSOA_PESS PP ON PP.pesCodPessoa = M.mteCodPessoa" & _
			" WHERE M.mteCodEmpresa = ? AND COALESCE(M.mteUltSituacao, '') <> '3' AND COALESCE(P.Cracha, '') = ''"
		' Values are added in the same order as the ? placeholders appear, so a new filter must
		' append its value where its text goes.
		aValores.Add(CR77LibLogin.HSIS.CodEmpresa)
		' The filter needs both the box checked and a code picked; checked with nothing picked
		' adds no condition.
		If chkPorLotacao.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked And lblCodLotacao.Caption <> "" Then
			sSQL = sSQL & " AND F.pfuCodLotacao = ?"
			aValores.Add(lblCodLotacao.Caption)
		End If
		If chkPorCargo.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked And lblCodCargo.Caption <> "" Then
			sSQL = sSQL & " AND FF.pffCodCargo = ?"
			aValores.Add(lblCodCargo.Caption)
		End If
		If chkPorHorario.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked And lblCodHorario.Caption <> "" Then
			sSQL = sSQL & " AND FF.pffCodHorario = ?"
			aValores.Add(lblCodHorario.Caption)
		End If
		If chkTipoPessoa.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
			' Each checked item is "code-name".
			For i = 0 To List1.ListCount - 1
				If List1.Selected(i) Then
					sTipos = sTipos & ", ?"
					' Keeps the text before the first dash, so an item "5-Name" passes "5".
					aValores.Add(Strings.Left(List1.List(i), InStr(List1.List(i), "-") - 1))
				End If
			Next i
			' Mid drops the leading ", ", so ", ?, ?" becomes "?, ?". With no item selected, no
			' type filter is added.
			If sTipos <> "" Then sSQL = sSQL & " AND PP.pesTipoPessoa IN (" & Mid(sTipos, 3) & ")"
		End If
		sSQL = sSQL & " ORDER BY M.mteNroMatrExterno, PP.pesTipoPessoa"

		' DefaultButton2 makes No the default, so pressing Enter cancels.
		If VBLibrary.VB6Methods.MsgBox6("Confirma a atribuição de crachás aos colaboradores selecionados?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Confirmação") = MsgBoxResult.No Then Exit Sub

		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

		' Badge-register object is created per run and gets its connection here, before any
		' lookup.
		With oCadCrc
			.BDClasse = CR77LibLogin.HSIS.BDClasse
			CR77LibLogin.SetaConexao(.BDConexao)
		End With

		oRs = fBDAbre(CR77LibLogin.HSIS.BDConexao, sSQL, aValores.ToArray())
		Do While Not oRs.EOF
			If chkUsaMatricula.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
				sCracha = CStr(oRs.Fields("mteNroMatrExterno").Value)
			Else
				' The next number that no one holds.
				Do While oCadPes.CrachaEmUso(CStr(lProximo))
					lProximo = lProximo + 1
				Loop
				sCracha = CStr(lProximo)
				lProximo = lProximo + 1
			End If

			' With a repeated registration number, the badge went to the first person.
			If Not oCadPes.CrachaEmUso(sCracha) Then
				' When Carrega yields Nothing, a new person carrying only the code is filled in
				' and saved.
				oPes = oCadPes.Carrega(CInt(oRs.Fields("mteCodPessoa").Value))
				If oPes Is Nothing Then
					oPes = New o77PessoaPto
					oPes.CodPessoa = CInt(oRs.Fields("mteCodPessoa").Value)
				End If
				With oPes
					.Cracha = sCracha
					' The second option of each pair maps to 1 and the first to 0.
					.TipoMarcacao = If(optTipo(1).Value, 1, 0)
					.MarcaIntervalo = chkMarcaIntervalo.Value
					.TipoHorario = If(optHorario(1).Value, 1, 0)
				End With
				oCadPes.Salva(oPes)

				' A badge that the register does not hold yet is added to it.
				If Not oCadCrc.BuscaChave(sCracha) Then
					oCrc = New o77Cracha
					oCrc.Codigo = sCracha
					oCrc.Habilitado = 1
					oCrc.Via = 1
					oCadCrc.Inclui(oCrc)
				End If
				' Counts only people actually saved; rows skipped because their badge was taken
				' are not counted.
				iAtrib = iAtrib + 1
			End If

			oRs.MoveNext()
			' Lets the form repaint during long runs.
			VBLibrary.VB6Methods.DoEvents6()
		Loop
		oRs.Close()

		' Writes the audit entry only after every row has been processed; an error jumps past it.
		CR77Lib.oAudit.CR_Registra("Atribuição de Crachás/" & CStr(iAtrib) & " colaboradores")
		VBLibrary.VB6Methods.MsgBox6("Crachás atribuídos: " & CStr(iAtrib), MsgBoxStyle.Information, "Atribuição de Crachás")

Fim:
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
		Exit Sub

' Any error shows a message, and Resume Fim restores the arrow pointer before leaving.
Erro:
		CR77Lib.CR_s77ExibeMsg(Err, "Atribuição de Crachás")
		Resume Fim
	End Sub

	''' <summary>
	''' Only the SAI key is handled; any other button just resets the pointer.
	''' </summary>
	Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
		On Error GoTo L1
		If Button.Key = "SAI" Then
			VBLibrary.VB6Methods.Unload6(Me)
			Exit Sub
		End If 
		
L0: 
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
		
		Exit Sub
L1: 
		CR77Lib.CR_s77ExibeMsg(Err, "Operação")
		Resume L0
	End Sub
	
    Private Sub Form_Load() Handles MyBase.Load

        CR77Lib.setaHelpContextID(Me)
        Me.Icon = CR77LibView.FMDI.Icon ''Ch63863
        CR77Lib.CR_s77SetLeftPos(Me, 0)
        ' This privilege string is what cmdProcessa checks for edit rights.
        sUsrPrivInd = L_LIB.A_Priv.ATRBCRACHA

        CRTBAR1.CR_SetBarra("000000")

        lblLotacao.Caption = ""
        lblCargo.Caption = ""
        lblHorario.Caption = ""

        ' Connections must exist before sCarregaTipoPessoa, which reads through oTpPes.
        PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
        CR77LibLogin.SetaConexao(PL1.DBConexao)

        With oCadPes
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BDConexao)
        End With

        With oTpPes
            CR77LibLogin.SetaConexao(.BD)
        End With

        sCarregaTipoPessoa()

    End Sub
	
    Private Sub sCarregaTipoPessoa()

        List1.Clear()

        With oTpPes

            .SetTotal = True
            .MontaSet()

            ' Reads rows while Retorno stays 0, advancing with LeProximo each time.
            Do While .Retorno = 0
                ' The "code-dash-name" text is what cmdProcessa splits at the first dash.
                List1.AddItem(.CodTipoPessoa & "-" & .Denominacao, -1)
                .LeProximo()
                VBLibrary.VB6Methods.DoEvents6()
            Loop

        End With

    End Sub


    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		
		On Error Resume Next
		
		CR77Lib.CR_s77SetLeftPos(Me, 1)
		
		oCadPes = Nothing
		
	End Sub
	
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		
		' A false Status leaves the current labels as they were.
		If Status = True Then 
			Select Case Indice
				Case 0
					lblCodLotacao.Caption = PL1.Retorno1
					lblLotacao.Caption = PL1.Retorno2
				Case 1
					lblCodCargo.Caption = PL1.Retorno1
					lblCargo.Caption = PL1.Retorno2
				Case 2
					lblCodHorario.Caption = PL1.Retorno1
					lblHorario.Caption = PL1.Retorno2
			End Select 
		End If 
		
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
	End Sub
	
	''' <summary>
	''' Errors raised inside the picklist are shown here, and the pointer is reset in case a lookup
	''' left it busy.
	''' </summary>
	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, MsgBoxStyle.Critical, "Picklist")
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
    End Sub
End Class
