' Button handlers for the timecard image form, all acting on shared form state: the person (IUP,
' oPessoa), the selected day (Indice, oDia, lblData) and the competence typed in txCompetencia.
' Handlers that change data first check the user's privilege and then check that the competence is
' still open, and they stop at the first failed check. Ignoring punches checks every ticked slot,
' then updates them, then drives f77ProcessaMarcacaoNew to reprocess the employee and reloads the
' grid. The justification, lotação and occurrence buttons only open pickers, so their results
' arrive later through other code.
Option Strict Off
Option Explicit On

Imports ADODB
Imports System.Data.SqlClient
Imports System.Management
Imports CRCalUnv80.Calendario
Imports CRSegMgr80
Imports VBLibrary
Imports VB = Microsoft.VisualBasic

Partial Friend Class f77ImgCartaoPonto
    Inherits VBLibrary.VB6Form

	
	''' <summary>
	''' Only disables the marking-edit controls and leaves their contents as they are, unlike
	''' cmdCancelaOcor_Click, which also clears every field.
	''' </summary>
	Private Sub cmdCancelaMarcacao_Click() Handles cmdCancelaMarcacao.Click
        cmdCancelaMarcacao.Enabled = False
        cmdSalvaMarcacao.Enabled = False
        cmdJustifMarcacao.Enabled = False
        txcodJustMarcacao.Enabled = False
    End Sub
	
	Private Sub cmdCancelaOcor_Click() Handles cmdCancelaOcor.Click
		frOcorrencia.Enabled = False
		frOcorrencia.Caption = "<...>"
		' fLoading stays True for the whole clearing block and is reset at the end, so code that
		' reads this flag sees the clearing as one load step.
		fLoading = True
		lblCodO.Caption = ""
		lblODescricao.Caption = ""
		lblCodOA.Text = ""
		lblOAbDescricao.Caption = ""
		txJustifAtual.Text = ""
		txValorOcorr.Text = ""
		txValorAbono.Text = ""
		txCodJustificativa.Text = ""
        txcodJustMarcacao.Text = ""
        lblJustificativa.Text = ""
        lblJustifMarcacao.Caption = ""
        txE1.Text = ""
		txS1.Text = ""
		txE2.Text = ""
		txS2.Text = ""
		txE3.Text = ""
        txS3.Text = ""
        txCodLotacao.Text = ""
        lblLotacao.Caption = ""
        cmdCancelaOcor.Enabled = False
		cmdSalvaOcor.Enabled = False
		cmdExcluiOcor.Enabled = False
		cmdMarca.Enabled = False
		' Puts the caption back to "Abono", the default label that cmdMarca shows when no
		' occurrence is selected.
		cmdMarca.Caption = "Abono"
		fLoading = False
	End Sub


    Private Sub cmdDesconsidera_Click() Handles cmdDesconsidera.Click
        Dim iCont_y As Short
        Dim fConsidera As Boolean

        Dim stSQL As String = ""

        If CR_f76ChecaUsrPriv(sUsrPrivInd, crEnumPrivilegios.PrivEdicao, 0) = False Then Exit Sub

        Dim iComp As Integer = CInt(VB6SpecialMethods.ByVal6(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)))
        Dim iControle As Short = 0

        ' A False result means the competence is closed for calculation, and nothing is written in
        ' that case.
        If fVerificaCompetencia(iComp, iControle) = False Then
            VB6Methods.MsgBox6("Competência encerrada para cálculo, para o processamento habilite a competência na listagem de competências.", MsgBoxStyle.Information, "AVISO")
            Exit Sub
        End If

        ' cmdJustifMarcacao_Click empties this caption before it opens the motive picker, so an
        ' empty caption means no justification was chosen for this change.
        If lblJustifMarcacao.Caption = "" Then
            VB6Methods.MsgBox6("Falta a justificativa para a alteração!", MsgBoxStyle.Information, "AVISO")
            Exit Sub
        End If

        ' The button stays disabled while the work runs, and each exit after this point turns it
        ' back on.
        cmdDesconsidera.Enabled = False
        fConsidera = False
        HoraDesconsiderada = ""
        DataDesconsiderada = lblData.Caption
        MotivoDesconsiderada = lblJustifMarcacao.Caption

        'verificar se a marcação vai ser desconsiderada no dia anterior ou posterior
        If OpDia(0).Value = True Then
            DataDesconsiderada = DataDesconsiderada 'mesmo dia
        Else
            If OpDia(1).Value = True Then
                DataDesconsiderada = VB6VariantMethods.DateAdd6("d", 1, DataDesconsiderada)
            Else
                DataDesconsiderada = VB6VariantMethods.DateAdd6("d", -1, DataDesconsiderada)
            End If

        End If

        ' Verificar se tem marcações a desconsiderar
        For iCont_y = 1 To 12
            ' This first pass only checks the data. Every ticked slot among the 12 must match an
            ' existing punch before any update runs, so one missing punch leaves all of them
            ' unchanged.
            If OpDesconsidera(iCont_y).Value = 1 Then
                fConsidera = True
                HoraDesconsiderada = CRLib80.CRBiblioteca.GetTextBoxValue(txHoraDesconsiderada(iCont_y))
                ' A typed 2400 is searched for and updated as 0000.
                If HoraDesconsiderada = "2400" Then
                    HoraDesconsiderada = "0000"
                End If

                ' Single quotes in the PIS and hour values are doubled so they can sit inside SQL
                ' string literals.
                stSQL = "select * from CPA_AFD_TR3 Where NroPIS = '" & Replace(oPessoa.NroPIS, "'", "''") & "'"
                stSQL = stSQL & " and DataMarcacao = " & oLib.CR_fFormatData(DataDesconsiderada, HSIS.BDClasse)
                stSQL = stSQL & " and HoraMarcacao = '" & Replace(HoraDesconsiderada, "'", "''") & "'"

                If HSIS.BDConexao.Execute(stSQL, , 0).EOF = True Then
                    VB6Methods.MsgBox6("Marcação não encontrada nesse dia", MsgBoxStyle.Information, "AVISO")
                    cmdDesconsidera.Enabled = True
                    Exit Sub
                End If

            End If
        Next iCont_y

        ' No slot was ticked, so there is nothing to ignore.
        If fConsidera = False Then
            VB6Methods.MsgBox6("Informe a marcação a ser desconsiderada", MsgBoxStyle.Information, "AVISO")
            cmdDesconsidera.Enabled = True
            Exit Sub
        End If

        ' Desconsidera as marcações
        grGrid.Visible = False


        ' The second pass sets Desconsidera = 1 on each ticked punch and writes one audit entry
        ' per punch, with the hour formatted as 00:00.
        For iCont_y = 1 To 12
            If OpDesconsidera(iCont_y).Value = 1 Then
                HoraDesconsiderada = CRLib80.CRBiblioteca.GetTextBoxValue(txHoraDesconsiderada(iCont_y))
                If HoraDesconsiderada = "2400" Then
                    HoraDesconsiderada = "0000"
                End If

                stSQL = "Update CPA_AFD_TR3 set Desconsidera = 1 Where NroPIS = '" & Replace(oPessoa.NroPIS, "'", "''") & "'"
                stSQL = stSQL & " and DataMarcacao = " & oLib.CR_fFormatData(DataDesconsiderada, HSIS.BDClasse)
                stSQL = stSQL & " and HoraMarcacao = '" & Replace(HoraDesconsiderada, "'", "''") & "'"
                HSIS.BDConexao.Execute(stSQL)
                oAudit.CR_Registra("Marcação desconsiderada" & " Cracha-Dia-Marcação: " & txCracha.Text & " - " & DataDesconsiderada & " - " & VB6Methods.Format6(HoraDesconsiderada, "00:00", 0, 0))
            End If
        Next iCont_y

        'Reprocessamento do dia em questão
        f77ProcessaMarcacaoNew.FrameProcessamento.Enabled = False
        f77ProcessaMarcacaoNew.txCompetencia.Text = txCompetencia.Text
        ' The competence is copied and LostFocus is called directly, so the processing form reacts
        ' as if the user had typed it.
        f77ProcessaMarcacaoNew.txCompetencia_LostFocus()

        ' Only for this custom ID is the processing range limited to the shown day (lblData, not
        ' the shifted DataDesconsiderada).
        If HSIS.CustomID = "CST0288" Then
        f77ProcessaMarcacaoNew.txDataInicial.Text = lblData.Caption
        f77ProcessaMarcacaoNew.txDataFinal.Text = lblData.Caption

        End If


        ' Using the same badge as start and end limits reprocessing to this employee. The three
        ' options are unchecked before cmdProcessa_Click runs.
        f77ProcessaMarcacaoNew.txCrachaI.Text = txCracha.Text
        f77ProcessaMarcacaoNew.txCrachaF.Text = txCracha.Text
        f77ProcessaMarcacaoNew.chkDesconsideradas.Value = 0
        f77ProcessaMarcacaoNew.chkDesfazerAbonos.Value = 0
        f77ProcessaMarcacaoNew.chkDesfazerDigitadas.Value = 0
        f77ProcessaMarcacaoNew.cmdProcessa_Click()

        fConsidera = False
        DataDesconsiderada = ""
        HoraDesconsiderada = ""
        MotivoDesconsiderada = ""

        ' The slot ticks are cleared after the run, and cmdBusca_Click then reloads the card with
        ' the new result.
        For iCont_y = 1 To 12
            OpDesconsidera(iCont_y).Value = 0
        Next iCont_y
        f77ProcessaMarcacaoNew.FrameProcessamento.Enabled = True
        VB6Methods.Unload6(f77ProcessaMarcacaoNew)
        cmdDesconsidera.Enabled = True
        cmdBusca_Click()

    End Sub

    Private Sub cmdExcluiOcor_Click() Handles cmdExcluiOcor.Click
        ' Any error goes to L1, which shows the message and resumes at L0 to restore the mouse
        ' pointer.
        On Error GoTo L1
        Dim oDiaOcorr As o77DiaOcorrencia
        If CR_f76ChecaUsrPriv(sUsrPrivInd, crEnumPrivilegios.PrivExclusao, 0) = False Then Exit Sub

        Dim iComp As Integer = CInt(VB6SpecialMethods.ByVal6(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)))
        Dim iControle As Short = 0

        If fVerificaCompetencia(iComp, iControle) = False Then
            VB6Methods.MsgBox6("Competência encerrada para cálculo, para o processamento habilite a competência na listagem de competências.", MsgBoxStyle.Information, "AVISO")
            Exit Sub
        End If


        ' The occurrence to remove is identified by person, competence, day index and the code in
        ' lblCodO. An empty or non-numeric code makes CInt fail and jumps to L1.
        oDiaOcorr = New o77DiaOcorrencia
        oDiaOcorr.CodPessoa = IUP
        oDiaOcorr.Competencia = CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)
        oDiaOcorr.Indice = Indice
        oDiaOcorr.CodOcorrencia = CInt(lblCodO.Caption)

        oCPonto.RemoveOcorrencia(oDiaOcorr)
        oAudit.CR_Registra("Ocorrência excluída : " & lblCodO.Caption & " / " & "Crachá : " & txCracha.Text & " / " & "Competência : " & txCompetencia.Text & " / " & "Dia : " & lblData.Caption)

        ' DSR loss entries are regenerated only when the parameter equals 1.
        If oRegParam.GeraPerdaDSR = 1 Then
            sGeraDSR_Dig()
        End If
        grGrid.Visible = False
        sCarregaGrade()
        Call cmdCancelaOcor_Click()
        Call sCarregaOcorrencias()

        ' Movement totals for the person and competence are added up again after the removal.
        oCadMov.SomaMovimentosNovo(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), IUP, "", "")

        grGrid.Visible = True
L0:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub
L1:
        CR_s77ExibeMsg(Err, "Salva abono")
        Resume L0
    End Sub


    Private Sub cmdJornadas_Click() Handles cmdJornadas.Click
        sExibeJornadas(CodHorario)
    End Sub


    Private Sub cmdJustificativa_Click() Handles cmdJustificativa.Click
        ' IndJust 0 goes with lblJustificativa, which is cleared here. cmdJustifMarcacao_Click
        ' uses 1 with lblJustifMarcacao.
        IndJust = 0
        lblJustificativa.Text = ""
        fCadAFDTMot = New f77CadAFDTMotivos
        VB6Methods.Load6(fCadAFDTMot)
        fCadAFDTMot.Exibe(True, 0)
    End Sub


    Private Sub cmdJustifMarcacao_Click() Handles cmdJustifMarcacao.Click

        'altera abonos e faltas
        IndJust = 1
        lblJustifMarcacao.Caption = ""
        fCadAFDTMot = New f77CadAFDTMotivos
        VB6Methods.Load6(fCadAFDTMot)
        fCadAFDTMot.Exibe(True, 0)
    End Sub


    Private Sub cmdLotacao_Click() Handles cmdLotacao.Click
        'Picklist Lotação ***************************************************************
        PL1.Indice = 1
        PL1.Tipo = CRPLst80.crEnumTipoPickList.PickSimples
        PL1.Titulo = "Lotações"
        PL1.Campo1 = "lotCodLotacao"
        PL1.Campo2 = "lotDenominacao"
        ' Lists only lotações of the company set in P_EmpLotac that have type 0 and lotHabilitado
        ' = 0.
        PL1.Sql = "LOTACAO WHERE lotCodEmpresa='" & CR77Lib.P_EmpLotac & "' AND lotTipoLotacao = 0 AND lotHabilitado=0"
        PL1.SqlOrdCod = "ORDER BY lotCodLotacao ASC"
        PL1.SqlOrdAlfa = "ORDER BY lotDenominacao ASC"
        PL1.Ativa()
        '*********************************************************************************
        'Agora o form fica esperando o retorno do Pick.
    End Sub


    Private Sub cmdMarca_Click() Handles cmdMarca.Click

        If CR_f76ChecaUsrPriv(sUsrPrivInd, crEnumPrivilegios.PrivEdicao, 0) = False Then Exit Sub

        Dim iComp As Integer = CInt(VB6SpecialMethods.ByVal6(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)))
        Dim iControle As Short = 0

        If fVerificaCompetencia(iComp, iControle) = False Then
            VB6Methods.MsgBox6("Competência encerrada para cálculo, para o processamento habilite a competência na listagem de competências.", MsgBoxStyle.Information, "AVISO")
            Exit Sub
        End If

        ' The value works as a toggle. When fTicado is True it sends 0, otherwise it sends 1.
        Dim sAbono As Short = 1
        If fTicado = True Then
            sAbono = 0
        End If
        oCPonto.SetOcorrenciaAbonada(IUP, CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), Indice, lblCodO.Caption, sAbono)
        sCarregaOcorrencias()
        Call cmdCancelaOcor_Click()

    End Sub


    Private Sub cmdPListOcor_Click() Handles cmdPListOcor.Click
        lblCodOA.Text = ""
        lblOAbDescricao.Caption = ""
        fCadOcorr = New f77CadOcorrenciasNew
        VB6Methods.Load6(fCadOcorr)
        ' bGeraTabAux is set only after Exibe has been called.
        fCadOcorr.Exibe(True, 50, True)
        fCadOcorr.bGeraTabAux = False
    End Sub


    Private Sub cmdProcessa_Click() Handles cmdProcessa.Click
        Reprocessar()
    End Sub

    ''' <summary>
    ''' This is Public so other code can start the same reprocessing of oDia and reload of
    ''' occurrences as the button does.
    ''' </summary>
    Public Sub Reprocessar()
        sReprocessa(oDia)
        sCarregaOcorrencias()
    End Sub

End Class
