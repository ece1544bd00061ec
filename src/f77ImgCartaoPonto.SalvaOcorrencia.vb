' Saves the excusing ("abono") of a timecard-day occurrence, and moves a punch time from an entry
' box to an exit box. cmdSalvaOcor_Click checks the user's privilege, the competency, the values
' and the justification. It then writes the excusing occurrence, rewrites or removes the excused
' one, logs the audit, runs the optional DSR and e-mail steps, and reloads the grid and totals.
' Each arrow handler copies an entry time into an exit box, zeroes the entry, and marks the
' matching AFD record with "S" and a pair number, looking on the day or the next day. All handlers
' share form state: IUP, Indice, oPessoa, lblData, oRegParam and the AFD manager.
Option Strict Off
Option Explicit On
Imports VBLibrary
Imports CRLib80
Imports CRCfgMgr80
Imports CRChkVer80
Imports CRCnxMgr80
Imports CRConexao80
Imports CRDater80
Imports CRDt80.CRDtBase80
Imports CREmpMgr80
Imports CREmp80
Imports CRErro80
Imports CRIntrv80
Imports CRLgnMgr80
Imports CRMsg80
Imports CRPLst80
Imports CRProg80
Imports CRRegMgr80
Imports CRTPes80
Imports CRUsr80
Imports CtrPto.CtrPtoGlbVars80
Imports CRCarPto80
Imports CtrPto.CtrPtoLibVars80
Imports CRCustom80
Imports CRMon80
Imports CRSegMgr80
Imports CtrPto.CtrPto_LIB
Partial Friend Class f77ImgCartaoPonto
	Inherits VBLibrary.VB6Form
	
	
	Private Sub cmdSalvaOcor_Click() Handles cmdSalvaOcor.Click
		' From here on, any runtime error jumps to L1, which shows the message, re-enables the
		' button and grid, and resumes at LabelSaida so the cursor is restored.
		On Error GoTo L1
		
		' The same record object is filled and written twice, first as the excusing occurrence and
		' then as the excused one.
		Dim oDiaOcor As New o77DiaOcorrencia
		
        ' Without the SAL privilege the handler exits silently, before any validation or change.
        If Not CR_f76ChecaUsrPriv(sUsrPrivInd, SAL, 0) Then Exit Sub
        

        Dim Competencia As Integer
        Dim DiasCompetencia As Short

        Competencia = CRBiblioteca.GetTextBoxValue(txCompetencia)
        ' A closed competency aborts through LabelSaida, so nothing is written.
        If Not fVerificaCompetencia(Competencia, DiasCompetencia) Then
            VB6Methods.MsgBox6("Competência encerrada para cálculo, para o processamento habilite a competência na listagem de competências.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "AVISO")
            GoTo LabelSaida
        End If

        If Not VB6Methods.IsNumeric6(txValorAbono.Text) Then
            VB6Methods.MsgBox6("Falta o valor abonado", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "crítica")
            Exit Sub
        End If

        ' Both texts go through CDbl, so the original value must also convert to a number; if it
        ' does not, the resulting error is handled at L1.
        If CDbl(txValorAbono.Text) > CDbl(txValorOcorr.Text) Then
            VB6Methods.MsgBox6("Valor abonado é maior que o original!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "crítica")
            Exit Sub
        End If

        ' The button stays disabled until the save finishes; the two early exits below re-enable
        ' it before leaving.
        cmdSalvaOcor.Enabled = False

        ' Offered only when a default justification is configured (nonzero) and none is shown. Yes
        ' fills the code and calls the key-press handler with 13 (Enter), as if the user had
        ' confirmed the code.
        If oRegParam.JustificativaPadrao <> 0 And lblJustificativa.Text = "" Then
            If VB6Methods.MsgBox6("Falta a justificativa para a alteração!" & Chr(13) & Chr(10) & "Deseja usar a justificativa padrão cadastrada ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "AVISO") = MsgBoxResult.Yes Then
                txCodJustificativa.Text = CStr(oRegParam.JustificativaPadrao)
                txCodJustificativa_KeyPress(13)
            End If
        End If

        ' This check comes after the default-justification prompt, so an empty excusing code is
        ' caught whether or not the prompt appeared.
        If lblCodOA.Text = "" Then
            VB6Methods.MsgBox6("Selecione uma Ocorrência Abonadora!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "crítica")
            cmdSalvaOcor.Enabled = True
            Exit Sub
        End If

        ' Compares the displayed codes as strings, so "6" and "06" would count as different.
        If lblCodO.Caption = lblCodOA.Text Then
            VB6Methods.MsgBox6("Ocorrência Abonadora deve ser diferente da abonada!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "crítica")
            cmdSalvaOcor.Enabled = True
            Exit Sub
        End If

        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        Dim ValorRestante As Short
        Dim Substitui As Short

        ' Both times are converted to integers before subtracting. For example, 120 minus 90
        ' leaves 30, and an excused value equal to the original leaves 0. A negative result is
        ' clamped to 0.
        ValorRestante = oCadHor.ConvQH2Inteiro(txValorOcorr.Text, False) - oCadHor.ConvQH2Inteiro(txValorAbono.Text, False)
        If ValorRestante < 0 Then ValorRestante = 0

        Substitui = 1
        ' The flag is the inverse of the checkbox: checked gives 0 and unchecked gives 1. It is
        ' passed only to the first GravaOcorrencia.
        If chkSubstitui.Value = 1 Then Substitui = 0 '1 faz subtitui e 0 nao faz substitui - proc alter

        With oDiaOcor
            .CodPessoa = IUP
            .Competencia = CRBiblioteca.GetTextBoxValue(txCompetencia)
            .Indice = Indice
            ' When the excused code is "26", the excusing record is stored as crHorasPagasDiaPonte
            ' instead of the selected excusing code.
            If lblCodO.Caption = "26" Then 'PONTE
                .CodOcorrencia = crEnumOcorrenciaPonto.crHorasPagasDiaPonte
            Else
                .CodOcorrencia = lblCodOA.Text
            End If
            ' The excusing record holds the excused amount, not the remainder computed above.
            .ValorOcorrencia = oCadHor.ConvQH2Inteiro(txValorAbono.Text, False)
            .ValorAbonado = 1
            .Justificativa = lblJustificativa.Text
            .Sindicato = oPessoa.CodSindicato
            .TpPessoa = oPessoa.TpPes
        End With
        ' Sindicato and TpPessoa are not set again before the second write, so the excused record
        ' reuses the values from this first one.
        oCPonto.GravaOcorrencia(oDiaOcor, Substitui)
        With oDiaOcor
            .CodPessoa = IUP
            .Competencia = CRBiblioteca.GetTextBoxValue(txCompetencia)
            .Indice = Indice
            ' CInt on the caption raises an error for a non-numeric code, which is handled at L1.
            .CodOcorrencia = CInt(lblCodO.Caption)
            .ValorOcorrencia = ValorRestante
            .ValorAbonado = 1
            .Justificativa = txJustifAtual.Text
        End With
        ' A positive remainder rewrites the excused occurrence with substitution flag 0. A zero
        ' remainder removes it entirely.
        If ValorRestante > 0 Then
            'inclui
            oCPonto.GravaOcorrencia(oDiaOcor, 0)
        Else
            'remove
            oCPonto.RemoveOcorrencia(oDiaOcor)
            ' Only when ExcluiOcor34 is 1 and the excused code is "6" is the crNroDiasFalta
            ' occurrence also removed, using the same record with only its code changed.
            If oRegParam.ExcluiOcor34 = 1 Then
                If lblCodO.Caption = "6" Then
                    oDiaOcor.CodOcorrencia = crEnumOcorrenciaPonto.crNroDiasFalta
                    oCPonto.RemoveOcorrencia(oDiaOcor)
                End If
            End If
        End If

        Dim LogPessoa As Integer
        LogPessoa = CRMATR1.CR_oCodPessoa
        ' Val turns a non-numeric justification code into 0 rather than raising an error.
        pSalvaLogAuditoriaAbonamento(LogPessoa, (lblCodO.Caption), (lblODescricao.Caption), (lblCodOA.Text), (lblOAbDescricao.Caption), oCadHor.ConvQH2Inteiro(txValorAbono.Text, False), Val(txCodJustificativa.Text), (lblJustificativa.Text), lblData)
        ' Writes a readable line with badge, competency, both codes, value, justification and day.
        oAudit.CR_Registra("Crachá/Competência : " & txCracha.Text & " / " & txCompetencia.Text & " " & "Abonamento de ocorrência" & " - Abonadora : " & lblCodOA.Text & " Abonada : " & lblCodO.Caption & " Valor abonado : " & txValorAbono.Text & " Justificativa : " & lblJustificativa.Text & " Dia : " & lblData.Caption)

        ' DSR loss and e-mail generation run only after the occurrence changes are stored, and
        ' each is switched on by its own parameter.
        If oRegParam.GeraPerdaDSR = 1 Then
            sGeraDSR_Dig()
        End If

        'Correio eletronico
        If oRegParam.EnviaEmail > 0 Then
            sGeraEmail_Dig()
        End If
        'Correio eletronico

        grGrid.Visible = False
        ' The grid stays hidden while it reloads. The edit is cancelled, occurrences are reloaded,
        ' and movement totals are summed again for this competency and person before the grid is
        ' shown.
        sCarregaGrade()
        cmdCancelaOcor_Click()
        sCarregaOcorrencias()
        oCadMov.SomaMovimentosNovo(CRBiblioteca.GetTextBoxValue(txCompetencia), IUP, "", "")
        grGrid.Visible = True
        cmdSalvaOcor.Enabled = True


' Reached at the normal end, on a closed competency and after an error. The earlier validation
' exits skip it because the hourglass has not been set yet.
LabelSaida: 
        MousePointer = VBRUN.MousePointerConstants.vbArrow
        Exit Sub
' Error path: the button and grid are restored here because the error may occur after either was
' disabled or hidden.
L1: 
        CR_s77ExibeMsg(Err, "Salva abono")
        cmdSalvaOcor.Enabled = True
        grGrid.Visible = True
        
        Resume LabelSaida
        Resume
	End Sub
	''' <summary>
	''' Moves entry 1 into exit 1 (pair 1) and updates the matching AFD mark.
	''' </summary>
	Private Sub cmdSetaE1D_Click() Handles cmdSetaE1D.Click
		If Not CR_f76ChecaUsrPriv(sUsrPrivInd, SAL, 0) Then Exit Sub

        txS1.Text = CRBiblioteca.GetTextBoxValue(txE1)
        ' The entry is reset to the zero time produced by formatting "0000" with the "0#:0#" mask.
        txE1.Text = VB6Methods.Format6("0000", "0#:0#", 0, 0)
        ' The exit box takes the entry box's enabled state only when a nonzero time was moved; a
        ' "0000" time leaves it as it was.
        If CRBiblioteca.GetTextBoxValue(txS1) <> "0000" Then
            txS1.Enabled = txE1.Enabled
        End If
        txE1.Enabled = True
        
        cmdSetaE1D.Enabled = False
        ' The AFD mark is searched first on the shown day. If none is found, the next day is
        ' tried, and only an exactly single match there is altered. With zero or several matches,
        ' no AFD mark is changed.
        If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txS1)).Count = 0 Then
            If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, VB6VariantMethods.DateAdd6("d", 1, lblData.Caption), CRBiblioteca.GetTextBoxValue(txS1)).Count = 1 Then
                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, VB6VariantMethods.DateAdd6("d", 1, lblData.Caption), CRBiblioteca.GetTextBoxValue(txS1), "S", 1)
            End If
        Else
            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txS1), "S", 1)
        End If
        ' Recomputes which arrow buttons are available after this move.
        HabilitaSetas()
	End Sub
	''' <summary>
	''' Moves entry 2 into exit 2, marking the AFD record with pair 2; both arrows of entry 2 are
	''' disabled.
	''' </summary>
	Private Sub cmdSetaE2D_Click() Handles cmdSetaE2D.Click
		If Not CR_f76ChecaUsrPriv(sUsrPrivInd, SAL, 0) Then Exit Sub

        txS2.Text = CRBiblioteca.GetTextBoxValue(txE2)
        txE2.Text = VB6Methods.Format6("0000", "0#:0#", 0, 0)
        If CRBiblioteca.GetTextBoxValue(txS2) <> "0000" Then
            txS2.Enabled = txE2.Enabled
        End If
        txE2.Enabled = True
        
        cmdSetaE2E.Enabled = False
        cmdSetaE2D.Enabled = False
        If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txS2)).Count = 0 Then
            If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, VB6VariantMethods.DateAdd6("d", 1, lblData.Caption), CRBiblioteca.GetTextBoxValue(txS2)).Count = 1 Then
                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, VB6VariantMethods.DateAdd6("d", 1, lblData.Caption), CRBiblioteca.GetTextBoxValue(txS2), "S", 2)
            End If
        Else
            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txS2), "S", 2)
        End If
        HabilitaSetas()
	End Sub
	''' <summary>
	''' Moves entry 2 back into exit 1, so the AFD record is marked with pair 1 instead of 2.
	''' </summary>
	Private Sub cmdSetaE2E_Click() Handles cmdSetaE2E.Click
		If Not CR_f76ChecaUsrPriv(sUsrPrivInd, SAL, 0) Then Exit Sub

        txS1.Text = CRBiblioteca.GetTextBoxValue(txE2)
        txE2.Text = VB6Methods.Format6("0000", "0#:0#", 0, 0)
        If CRBiblioteca.GetTextBoxValue(txS1) <> "0000" Then
            txS1.Enabled = txE2.Enabled
        End If
        txE2.Enabled = True
        
        cmdSetaE2E.Enabled = False
        cmdSetaE2D.Enabled = False
        
        If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txS1)).Count = 0 Then
            If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, VB6VariantMethods.DateAdd6("d", 1, lblData.Caption), CRBiblioteca.GetTextBoxValue(txS1)).Count = 1 Then
                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, VB6VariantMethods.DateAdd6("d", 1, lblData.Caption), CRBiblioteca.GetTextBoxValue(txS1), "S", 1)
            End If
        Else
            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txS1), "S", 1)
        End If
        HabilitaSetas()
	End Sub
	''' <summary>
	''' Moves entry 3 into exit 3 and marks pair 3, with the same day-then-next-day lookup.
	''' </summary>
	Private Sub cmdSetaE3D_Click() Handles cmdSetaE3D.Click
		If Not CR_f76ChecaUsrPriv(sUsrPrivInd, SAL, 0) Then Exit Sub

        txS3.Text = CRBiblioteca.GetTextBoxValue(txE3)
        txE3.Text = VB6Methods.Format6("0000", "0#:0#", 0, 0)
        If CRBiblioteca.GetTextBoxValue(txS3) <> "0000" Then
            txS3.Enabled = txE3.Enabled
        End If
        txE3.Enabled = True
        
        cmdSetaE3E.Enabled = False
        cmdSetaE3D.Enabled = False
        
        If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txS3)).Count = 0 Then
            If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, VB6VariantMethods.DateAdd6("d", 1, lblData.Caption), CRBiblioteca.GetTextBoxValue(txS3)).Count = 1 Then
                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, VB6VariantMethods.DateAdd6("d", 1, lblData.Caption), CRBiblioteca.GetTextBoxValue(txS3), "S", 3)
            End If
        Else
            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txS3), "S", 3)
        End If
        HabilitaSetas()
	End Sub
	''' <summary>
	''' Moves entry 3 into exit 2 and marks the AFD record with pair 2.
	''' </summary>
	Private Sub cmdSetaE3E_Click() Handles cmdSetaE3E.Click
		If Not CR_f76ChecaUsrPriv(sUsrPrivInd, SAL, 0) Then Exit Sub

        txS2.Text = CRBiblioteca.GetTextBoxValue(txE3)
        txE3.Text = VB6Methods.Format6("0000", "0#:0#", 0, 0)
        If CRBiblioteca.GetTextBoxValue(txS2) <> "0000" Then
            txS2.Enabled = txE3.Enabled
        End If
        txE3.Enabled = True
        
        cmdSetaE3E.Enabled = False
        cmdSetaE3D.Enabled = False
        
        If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txS2)).Count = 0 Then
            If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, VB6VariantMethods.DateAdd6("d", 1, lblData.Caption), CRBiblioteca.GetTextBoxValue(txS2)).Count = 1 Then
                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, VB6VariantMethods.DateAdd6("d", 1, lblData.Caption), CRBiblioteca.GetTextBoxValue(txS2), "S", 2)
            End If
        Else
            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txS2), "S", 2)
        End If
        HabilitaSetas()
	End Sub
	''' <summary>
	''' Moves entry 4 into exit 4 and marks pair 4.
	''' </summary>
	Private Sub cmdSetaE4D_Click() Handles cmdSetaE4D.Click
		If Not CR_f76ChecaUsrPriv(sUsrPrivInd, SAL, 0) Then Exit Sub

        txS4.Text = CRBiblioteca.GetTextBoxValue(txE4)
        txE4.Text = VB6Methods.Format6("0000", "0#:0#", 0, 0)
        If CRBiblioteca.GetTextBoxValue(txS4) <> "0000" Then
            txS4.Enabled = txE4.Enabled
        End If
        txE4.Enabled = True
        
        cmdSetaE4E.Enabled = False
        cmdSetaE4D.Enabled = False
        
        If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txS4)).Count = 0 Then
            If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, VB6VariantMethods.DateAdd6("d", 1, lblData.Caption), CRBiblioteca.GetTextBoxValue(txS4)).Count = 1 Then
                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, VB6VariantMethods.DateAdd6("d", 1, lblData.Caption), CRBiblioteca.GetTextBoxValue(txS4), "S", 4)
            End If
        Else
            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txS4), "S", 4)
        End If
        HabilitaSetas()
	End Sub
	''' <summary>
	''' Moves entry 4 into exit 3 and marks the AFD record with pair 3.
	''' </summary>
	Private Sub cmdSetaE4E_Click() Handles cmdSetaE4E.Click
		If Not CR_f76ChecaUsrPriv(sUsrPrivInd, SAL, 0) Then Exit Sub

        txS3.Text = CRBiblioteca.GetTextBoxValue(txE4)
        txE4.Text = VB6Methods.Format6("0000", "0#:0#", 0, 0)
        If CRBiblioteca.GetTextBoxValue(txS3) <> "0000" Then
            txS3.Enabled = txE4.Enabled
        End If
        txE4.Enabled = True
        
        cmdSetaE4E.Enabled = False
        cmdSetaE4D.Enabled = False
        
        If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txS3)).Count = 0 Then
            If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, VB6VariantMethods.DateAdd6("d", 1, lblData.Caption), CRBiblioteca.GetTextBoxValue(txS3)).Count = 1 Then
                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, VB6VariantMethods.DateAdd6("d", 1, lblData.Caption), CRBiblioteca.GetTextBoxValue(txS3), "S", 3)
            End If
        Else
            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txS3), "S", 3)
        End If
        HabilitaSetas()
	End Sub
	''' <summary>
	''' Moves entry 5 into exit 5 and marks pair 5; both entry-5 arrows are disabled until
	''' HabilitaSetas runs.
	''' </summary>
	Private Sub cmdSetaE5D_Click() Handles cmdSetaE5D.Click
		If Not CR_f76ChecaUsrPriv(sUsrPrivInd, SAL, 0) Then Exit Sub

        txS5.Text = CRBiblioteca.GetTextBoxValue(txE5)
        txE5.Text = VB6Methods.Format6("0000", "0#:0#", 0, 0)
        If CRBiblioteca.GetTextBoxValue(txS5) <> "0000" Then
            txS5.Enabled = txE5.Enabled
        End If
        txE5.Enabled = True
        
        cmdSetaE5E.Enabled = False
        cmdSetaE5D.Enabled = False
        
        If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txS5)).Count = 0 Then
            If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, VB6VariantMethods.DateAdd6("d", 1, lblData.Caption), CRBiblioteca.GetTextBoxValue(txS5)).Count = 1 Then
                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, VB6VariantMethods.DateAdd6("d", 1, lblData.Caption), CRBiblioteca.GetTextBoxValue(txS5), "S", 5)
            End If
        Else
            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txS5), "S", 5)
        End If
        HabilitaSetas()
	End Sub
	''' <summary>
	''' Moves entry 5 into exit 4 and marks the AFD record with pair 4, looking on the next day only
	''' when the shown day has no match.
	''' </summary>
	Private Sub cmdSetaE5E_Click() Handles cmdSetaE5E.Click
		If Not CR_f76ChecaUsrPriv(sUsrPrivInd, SAL, 0) Then Exit Sub

        txS4.Text = CRBiblioteca.GetTextBoxValue(txE5)
        txE5.Text = VB6Methods.Format6("0000", "0#:0#", 0, 0)
        If CRBiblioteca.GetTextBoxValue(txS4) <> "0000" Then
            txS4.Enabled = txE5.Enabled
        End If
        txE5.Enabled = True
        
        cmdSetaE5E.Enabled = False
        cmdSetaE5D.Enabled = False
        
        If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txS4)).Count = 0 Then
            If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, VB6VariantMethods.DateAdd6("d", 1, lblData.Caption), CRBiblioteca.GetTextBoxValue(txS4)).Count = 1 Then
                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, VB6VariantMethods.DateAdd6("d", 1, lblData.Caption), CRBiblioteca.GetTextBoxValue(txS4), "S", 4)
            End If
        Else
            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txS4), "S", 4)
        End If
        HabilitaSetas()
	End Sub
	
End Class
