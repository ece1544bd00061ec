' Loads a person's timecard image for the typed competence and builds the schedules and daily
' workloads shown on the form. cmdBusca_Click validates the inputs, then calls sMontaPeriodo,
' which sets the period bounds Di and Df. It then refreshes oPessoa and runs sBuscaJornadasNew,
' sCarregaGrade and sMontaJornadas in that order. sBuscaJornadasNew fills List2 from the schedule
' history and the scale details, and sMontaJornadas writes CHJornada and Ciclo into the DPP day
' array. These routines share form fields such as IUP, Di, Df, vHist, DPP and fLoading, so the
' call order matters.
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports CR77Serv.L_LIB
Imports CR77Serv.CR77Lib
Imports CRLib80
Imports CR77Serv.modobj

Partial Class f77ImgCartaoPonto
  Inherits VBLibrary.VB6Form


  ''' <summary>
  ''' Checks the competence first and then the badge, showing error 535 or 972 and stopping. Nothing
  ''' else runs unless oPessoa was already set by an earlier selection.
  ''' </summary>
  Public Sub cmdBusca_Click() Handles cmdBusca.Click
    If CRBiblioteca.GetTextBoxValue(txCompetencia) = "" Then
      oErr.CR_ExibeErros(535, "", 16, "Crítica", 1)
      Exit Sub
    End If

    If txCracha.Text = "" Then
      oErr.CR_ExibeErros(972, "", 16, "Crítica", 1)
      Exit Sub
    End If

    If oPessoa Is Nothing = False Then
      Me.MousePointer = 11
      fLoading = True
      grGrid.Visible = False
      ' Must run before sBuscaJornadasNew, because it sets Di and Df, which that routine uses as
      ' the period bounds.
      sMontaPeriodo()

      With oCadPes
        oPessoa = .BuscaImagem(oPessoa.CodPessoa, CRBiblioteca.GetTextBoxValue(txCompetencia))

        If oPessoa Is Nothing = False Then
          ' A returned person with code 0 means there is no image for this competence, so the
          ' selection and the pending link are cleared instead of loading schedules.
          If oPessoa.CodPessoa = 0 Then
            CRMATR1.CR_Reset()
            txCracha.Text = ""
            lblCargo.Caption = ""
            LnkProcPendente.Visible = False
            LnkProcPendente.Text = ""
          Else
            If CRMATR1.CR_SetPessoa(oPessoa.CodPessoa) = True Then
            End If
            SSTab1.Enabled = True
            SSTab1.Tab = 0
            ' IUP holds the current person code and is read by the history lookup in
            ' sBuscaJornadasNew and by the pending-processing query below.
            IUP = oPessoa.CodPessoa

            txCracha.Text = oPessoa.Cracha
            lblCargo.Caption = CR77Lib.oModObj.CR_f76GetCodCargo(IUP) & " - " & _
                               CR77Lib.oModObj.CR_f76GetNomeCargo( _
                                             P_EmpCargo, _
                                             CR77Lib.oModObj.CR_f76GetCodCargo(IUP))

            HNormais = oPessoa.Horario.CHMensal
            ' sMontaJornadas walks the DPP entries, so it has to follow sCarregaGrade.
            sBuscaJornadasNew()
            sCarregaGrade()
            sMontaJornadas()

            oAFDMgr.Competencia = CInt(CRBiblioteca.GetTextBoxValue(txCompetencia))
            Dim cSQL As String

            ' Only whether a row exists matters, and the recordset is closed right after EOF is
            ' tested. Both values are Integers, so they are formatted into the SQL as numeric
            ' literals.
            cSQL = String.Format("Select * from CPA_PROC_PENDENTE where Competencia = {0} and codpessoa = {1}", CInt(CRBiblioteca.GetTextBoxValue(txCompetencia)), IUP)

            Dim rsPend As Recordset = HSIS.BDConexao.Execute(cSQL, , 0)
            Dim fPend As Boolean = (rsPend.EOF = False)
            rsPend.Close()
            If fPend Then
              LnkProcPendente.Visible = True
              LnkProcPendente.Text = "Colaborador(a) com processamento pendente! Clique aqui para visualizar."
            Else
              LnkProcPendente.Visible = False
              LnkProcPendente.Text = ""
            End If
          End If
        Else
          ' BuscaImagem returned Nothing, which is reported with the same code 972 used for an
          ' empty badge.
          oErr.CR_ExibeErros(972, "", 16, "Crítica", 1)
        End If
      End With
      fLoading = False
      Me.MousePointer = 1
      grGrid.Visible = True
    End If

  End Sub

  ''' <summary>
  ''' Builds the period from the competence and the closing-day parameter and shows both dates in
  ''' the caption. On error it shows a message and still restores the cursor through L0.
  ''' </summary>
  Private Sub sMontaPeriodo()
    Dim vlPeriodo As New o77Periodo

    On Error GoTo L1
    Me.MousePointer = 11
    With vlPeriodo
      .Monta(CRBiblioteca.GetTextBoxValue(txCompetencia), oRegParam.DiaFechamPonto)

      Di = .DataInicio
      Df = .DataTermino
      Me.Caption = "Imagem do Cartão Ponto: [" & .DataInicio & " / " & .DataTermino & "]"
    End With
L0:
    Me.MousePointer = 1
    Exit Sub
L1:
    Call CR_s77ExibeMsg(Err, "Carga dos Eventos")
    Resume L0

  End Sub

  Private Sub sLimpaJornada()
    Dim vl As Short
    Me.Caption = "Imagem do Cartão Ponto"
    With grGrid
      ' Shrinking to one row and growing back clears every row's content.
      .Rows = 1
      .Rows = 35
    End With
    SSTab1.Tab = 0
    SSTab1.TabEnabled(1) = False
    SSTab1.TabEnabled(2) = False
    SSTab1.TabEnabled(3) = False
    List1.Clear()
    List2.Clear()
    lblTurno.Caption = ""
    lblPreAssinalado.Caption = ""
    lblCargo.Caption = ""
    lblCompensatoria.Caption = ""
    lblTipoMarcacao.Caption = "Marcação:"
    cmdJornadas.Enabled = False

    For vl = 0 To 4
      lblCor(vl).Caption = ""
      lblCor(vl).BackColor = System.Drawing.SystemColors.AppWorkspace
    Next vl

    Call cmdCancelaOcor_Click()
    With grMovim
      .Rows = 1
      ' The row count follows the grid height at 230 units per row, so a height of 4600 gives 20
      ' rows.
      .Rows = CInt((grMovim.Height / 230))
    End With

  End Sub

  ''' <summary>
  ''' Fills List2 with lines of the form index-date-[code] description, one for each schedule in
  ''' force during the period. Entries come first from the history up to Df, then from the scale
  ''' details for the competence, badge and Di..Df. Scale entries are added only when the schedule
  ''' code differs from the last one listed.
  ''' </summary>
  Private Sub sBuscaJornadasNew()
    Dim col          As New Microsoft.VisualBasic.Collection
    Dim vCadHor      As New o77CadHorario
    Dim vl           As Short
    Dim vlIndAlfa    As Short
    Dim vObj         As o77HistoricoHorario
    Dim oCadEscDet As New o77CadEscDetalheNew
    Dim vObjEsc_Aux As o77EscDetalheNew
    Dim vsCodHorarioAtual As String = ""
    Dim vHor As String
    Dim vDtAn As String

    Me.MousePointer = 11

    List2.Clear()
    lblTurno.Caption = ""
    lblPreAssinalado.Caption = ""
    lblCompensatoria.Caption = ""
    cmdJornadas.Enabled = False
    CodHorario = ""

    Dim auxList As List(Of o77Horario) = fListaHorarios()
    ReDim vHist(0)
    ' Seleciona as Datas de alteração de Horário de todo o mês
    col = oCadHist.BuscaIntervalo(IUP, Df)

    ' With no history, a single entry is listed using the admission date and the person's current
    ' schedule code.
    If col.Count = 0 Then
      Dim a As CtrPto.o77Horario = (From x As o77Horario In auxList Where x.CodHorario = oPessoa.Horario.CodHorario).FirstOrDefault
      List2.AddItem("1-" & Format6(CR77Lib.oModObj.CR_fGetDtAdm(oPessoa.CodPessoa), "dd/mm/yyyy", 0, 0) & "-" & "[" & oPessoa.Horario.CodHorario & "]", -1)
    Else
      For Each vObj In col
        ReDim Preserve vHist(vl)

        With vHist(vl)
          .Data = Format6(vObj.DataAlteracao, "dd/mm/yyyy", 0, 0)
          .Codigo = vObj.CodHorario
          .Usado = False
        End With

        vl = vl + 1
      Next
    End If

    ' An entry is blanked when the next one has the same date, or when the next one is later and
    ' falls on or before Di. This keeps only the last change at or before the period start plus
    ' the changes inside the period. Example: with Di=01/03/2024 and entries 10/01, 15/02 and
    ' 05/03, 10/01 is blanked and 15/02 is kept because 05/03 is after Di.
    For vl = 0 To UBound6(vHist, 1) - 1
      If vHist(vl).Data = vHist(vl + 1).Data Then
        vHist(vl).Data = ""
      ElseIf DateDiff6("d", vHist(vl).Data, vHist(vl + 1).Data, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) > 0 And DateDiff6("d", vHist(vl + 1).Data, Di, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) >= 0 Then
        vHist(vl).Data = ""
      End If
    Next vl

    vlIndAlfa = 1
    ' Surviving entries are numbered from 1 and described from the full schedule list.
    ' vsCodHorarioAtual ends up holding the last listed code, so a scale run on that same code is
    ' not listed again.
    For vl = 0 To UBound6(vHist, 1)
      If vHist(vl).Data <> "" Then
        vHist(vl).Usado = True
        Dim b As CtrPto.o77Horario = (From x As o77Horario In auxList Where x.CodHorario = vHist(vl).Codigo).FirstOrDefault
        vHist(vl).Descricao = b.DescrHorario
        List2.AddItem(vlIndAlfa & "-" & Format6(vHist(vl).Data, "dd/mm/yyyy", 0, 0) & "-" & "[" & vHist(vl).Codigo & "] " & vHist(vl).Descricao, -1)
        vlIndAlfa = vlIndAlfa + 1
        vsCodHorarioAtual = vHist(vl).Codigo
      End If
    Next vl
    List2.ListIndex = 0

    ' vHist is emptied and reused for the scale details.
    Erase6(vHist)
    vl = 0
    ReDim vHist(0)

    With oCadEscDet
      .BDClasse = HSIS.BDClasse
      SetaConexao(.BDConexao)
      .CodEmpresa = HSIS.CodEmpresa

      .CarregaTudo(CInt(CRBiblioteca.GetTextBoxValue(txCompetencia)), txCracha.Text, Di, Df)

      ' Only code changes are recorded, in the order Detalhes yields them, so a run of days on one
      ' schedule produces one entry dated on its first day.
      For Each vObjEsc_Aux In .Detalhes
        If vsCodHorarioAtual <> vObjEsc_Aux.CodHorario Then
          vsCodHorarioAtual = vObjEsc_Aux.CodHorario

          ReDim Preserve vHist(vl)
          With vHist(vl)
            .Data = Format6(vObjEsc_Aux.DataEscalada, "dd/mm/yyyy", 0, 0)
            .Codigo = vObjEsc_Aux.CodHorario
            .Descricao = vObjEsc_Aux.DescrHorario
            .Usado = False
          End With

          vl = vl + 1
        End If
      Next

      ' vl counts the recorded scale entries, so a nonzero value means at least one change was
      ' found.
      If vl Then
        'Verifica se existem datas duplicadas e as limpa
        For vl = 0 To UBound6(vHist, 1) - 1
          ' This is the same pruning as for the history, but the test against Di is strict: an
          ' entry is blanked only when the next change falls strictly before the period start.
          If DateDiff6("d", vHist(vl).Data, vHist(vl + 1).Data, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) > 0 And DateDiff6("d", vHist(vl + 1).Data, Di, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) > 0 Then
            vHist(vl).Data = ""
          End If
        Next vl

        For vl = 0 To UBound6(vHist, 1)
          If vHist(vl).Data <> "" Then
            'Preenche coluna de Data
            If vHist(vl).Data = Di Then
              List2.Clear()
              vlIndAlfa = 1
            End If
            vHist(vl).Usado = True
            List2.AddItem(vlIndAlfa & "-" & Format6(vHist(vl).Data, "dd/mm/yyyy", 0, 0) & "-" & "[" & vHist(vl).Codigo & "] " & vHist(vl).Descricao, -1)
            vlIndAlfa = vlIndAlfa + 1
          End If
        Next vl
        List2.ListIndex = 0
        Erase6(vHist)
        DoEvents6()
      End If
    End With

    vHor = ""
    vDtAn = ""
    ' Elimina elemento repetido na lista
    If List2.ListCount - 1 > 0 Then
      List2.Visible = False
      For vl = 0 To List2.ListCount - 1
        List2.ListIndex = vl
        vDtAn = Mid(List2.List(vl), InStr(1, List2.Text, "-") + 1, 10)
        vHor = List2.List(vl)

        If Trim(vDtAn) = "[]" Then
          Exit Sub
        End If

        ' cmdBusca_Click sets fLoading back to False after all the routines finish.
        fLoading = True
        For vlIndAlfa = vl To List2.ListCount - 1
          List2.ListIndex = vlIndAlfa
          If CDate6(vDtAn) > CDate6(Mid(List2.List(vlIndAlfa), InStr(1, List2.Text, "-") + 1, 10)) Then
            List2.RemoveItem(vl)
            List2.AddItem(vHor, -1)
          End If
        Next vlIndAlfa
      Next
      List2.Visible = True
      Me.MousePointer = 0

    End If

  End Sub

  ''' <summary>
  ''' Walks DPP entries 1 to DPP(0).Cont. At each change of schedule code it looks up the schedule
  ''' and its journey, then writes CHJornada (and Ciclo for cyclic schedules) from that index to the
  ''' end. Each later change therefore overwrites the tail.
  ''' </summary>
  Private Sub sMontaJornadas()
    Dim vlHorario As o77Horario
    Dim vlHorarioJornada As o77HorarioJornada

    Dim vsCodHorario As String = ""

    Dim vlNumTurnos, vlCiclo, VariaCiclo, vlp, pDiaSemana, vlDia As Short
    Dim vlCountCic As Short = 0

    Dim vlData As Integer
    Dim vlAno, vlMes As Object
    Dim oCad As New o77CadIniCiclo
    Dim oObj As New o77IniCiclo
    Dim auxListH As List(Of o77Horario) = fListaHorarios()

    Dim auxListJ As System.Collections.Generic.List(Of o77HorarioJornada) = oCadHor.GetListaJornadas(P_EmpHorar)

    Try

      For vl As Short = 1 To DPP(0).Cont
        If DPP(vl).CodHorario <> vsCodHorario Then
          vsCodHorario = DPP(vl).CodHorario
          vlHorario = auxListH.Where(Function(x) x.CodHorario = vsCodHorario).FirstOrDefault

          If vlHorario Is Nothing Then
            MsgBox6("* [Matrícula: " & oPessoa.Matricula & "], [Horário: " & DPP(vl).CodHorario & "] não encontrado", MsgBoxStyle.Critical, "Crítica")
            Exit For
          Else
            vsCodHorario = DPP(vl).CodHorario

            ' TipoCiclo 0 is a fixed schedule, so every remaining day gets the turn-0 workload.
            If vlHorario.TipoCiclo = 0 Then
              vlHorarioJornada = auxListJ.Where(Function(x) x.CodHorario = vlHorario.CodHorario).FirstOrDefault
              ' VB compares a Nothing string as equal to "", so this stops both on a missing
              ' journey and on one with an empty code.
              If vlHorarioJornada?.CodHorario = "" Then 'jornada não cadastrada
                MsgBox6("* [Matrícula: " & oPessoa.Matricula & "], [Horário: " & vlHorario.CodHorario & "] sem jornada", MsgBoxStyle.Critical, "Crítica")
                Exit For
              End If

              For vli As Short = vl To DPP(0).Cont
                DPP(vli).CHJornada = vlHorarioJornada.CalculaCHTurno(0)
              Next

            Else
              ' PARTE QUE CALCULA / CRIA O VETOR DPP.Ciclo
              vlData = Format6(CRBiblioteca.GetTextBoxValue(txCompetencia), "000000", 0, 0)
              vlMes = VB.Right(CRBiblioteca.GetTextBoxValue(txCompetencia), 2)
              vlAno = VB.Left(CStr(vlData), 4)
              vlMes -= 1
              If vlMes = 0 Then
                vlMes = 12
                vlAno -= 1
              End If

              vlData = CInt(vlAno & Format6(vlMes, "0#", 0, 0))

              oCad.BDClasse = HSIS.BDClasse
              SetaConexao(oCad.BDConexao)

              ' The cycle start is loaded only while vlCountCic is 0, taken from the first item's
              ' Ciclo. Later cyclic schedules in the same walk reuse the running count.
              If vlCountCic = 0 Then
                With oCad
                  .Carrega(P_EmpHorar, vlHorario.CodHorario, vlData)

                  If .InicCiclos Is Nothing = False Then
                    vlCountCic = oCad(1).Ciclo
                  End If
                End With
              End If

              ' When the cycle starts on a weekday after Sunday, one extra turn is counted, and
              ' the last turn wraps to 1 on the day before that weekday. Example: TipoCiclo 2
              ' starting on day 4 gives 3 turns that reset on weekday 3.
              vlNumTurnos = vlHorario.TipoCiclo
              VariaCiclo = vlHorario.TipoCiclo * 7

              pDiaSemana = vlHorario.DiaSemanaInicioCiclo
              If pDiaSemana > 1 Then
                vlNumTurnos = vlNumTurnos + 1
                vlCiclo = pDiaSemana - 1
              Else
                vlCiclo = VariaCiclo
              End If

              ' Replays days 1 to vl to bring the turn counter to the current day. The turn
              ' advances on each Sunday (WDay 1) and wraps after vlNumTurnos.
              vlp = vlCountCic
              Dim vlDiaAux As Short
              For vlDiaAux = 1 To vl
                vlDia = DPP(vlDiaAux).WDay
                If vlp = vlNumTurnos And vlDia = vlCiclo Then
                  vlp = 1
                ElseIf DPP(vlDiaAux).WDay = 1 Then
                  vlp = vlp + 1
                  If vlp > vlNumTurnos Then vlp = 1
                End If
              Next vlDiaAux

              For vli As Short = vl To DPP(0).Cont
                ' A day with no weekday takes it from the previous day's date plus one, counting
                ' Sunday as 1.
                If DPP(vli).WDay = 0 Then DPP(vli).WDay = Weekday6(DateAdd6("d", 1, DPP(vli - 1).Data), 1)
                vlDia = DPP(vli).WDay
                If vlp = 0 Then
                  vlp = 1
                End If

                vlHorarioJornada = auxListJ.Where(Function(x) x.CodHorario = vlHorario.CodHorario).FirstOrDefault
                If vlHorarioJornada?.CodHorario = "" Then 'jornada não cadastrada
                  MsgBox6("* [Matrícula: " & oPessoa.Matricula & "], [Horário: " & vlHorario.CodHorario & "] sem jornada", MsgBoxStyle.Critical, "Crítica")
                  Exit For
                End If
                ' The turn is stored before it advances. Advancing after Saturday (7) here matches
                ' the replay above, which advances on Sunday.
                DPP(vli).Ciclo = vlp

                If vlHorarioJornada.CodHorario = "" Then
                  Exit For
                End If

                DPP(vli).CHJornada = vlHorarioJornada.CalculaCHTurno(0)

                If vlp = vlNumTurnos And vlDia = vlCiclo Then
                  vlp = 1
                ElseIf vlDia = 7 Then
                  vlp = vlp + 1
                  If vlp > vlNumTurnos Then vlp = 1
                End If

                DoEvents6()
              Next vli
            End If
          End If
        End If

        DoEvents6()
      Next vl
      lstAvisos.Visible = lstAvisos.ListCount > 0

    Catch ex As Exception
      MsgBox(ex.Message, , "sMontaJornadas img")
    Finally
      vlHorarioJornada = Nothing
    End Try

  End Sub

  ''' <summary>
  ''' Returns the first index from 1 to 31 whose DPP weekday equals pDiaSemana, or 0, the default
  ''' for Short, when none matches.
  ''' </summary>
  Private Function fIndPrimeiroDiaCiclo(ByVal pDiaSemana As Short) As Short
    Dim llI As Short
    For llI = 1 To 31
      If DPP(llI).WDay = pDiaSemana Then
        fIndPrimeiroDiaCiclo = llI
        Exit Function
      End If
    Next llI
  End Function

  Private Sub sMostraDadosJornada(ByVal pCodHorario As String)
    lblTurno.Caption = ""
    lblPreAssinalado.Caption = ""
    lblCompensatoria.Caption = ""
    cmdJornadas.Enabled = False
    ' fBuscaJornada returns a blank new schedule when none is loaded, so Nothing arrives here only
    ' through its error path.
    Dim vHor As o77Horario = fBuscaJornada(pCodHorario)

    If vHor Is Nothing = False Then
      If vHor.TurnoUnico = 0 Then  'Marcações Normais
        lblTurno.Caption = "Normal"
      Else
        lblTurno.Caption = "Único"
      End If

      If vHor.IntervPreAssinalado = 0 Then
        lblPreAssinalado.Caption = "Não"
      Else
        lblPreAssinalado.Caption = "Sim"
      End If

      If vHor.Compensatoria = False Then
        lblCompensatoria.Caption = "Não"
      Else
        lblCompensatoria.Caption = "Sim"
      End If

      cmdJornadas.Enabled = True
    End If
    vHor = Nothing
  End Sub

  ''' <summary>
  ''' Returns the first schedule loaded for the code, or a blank new instance when the list is empty
  ''' or absent. An absent list also shows a notice, and on error the result is Nothing.
  ''' </summary>
  Private Function fBuscaJornada(ByVal pCodHorario As String) As o77Horario
    Dim VlHor As New o77Horario

    On Error GoTo L1
    With oCadHor
      .Carrega(P_EmpHorar, pCodHorario, "")

      If .Horarios Is Nothing = False Then
        If .Horarios.Count > 0 Then
          VlHor = .Horarios.Item(1)
        End If
      Else
        '--------------------------------------------------
        ' Verifica historico
        '--------------------------------------------------
        MsgBox6("Horário " & pCodHorario & " não cadastrado ou desabilitado, verifique histórico de horários.", MsgBoxStyle.Information, "AVISO")

        '--------------------------------------------------
      End If
    End With
    Return VlHor
L0:
    Exit Function
L1:
    Call CR_s77ExibeMsg(Err, "Busca Jornada Selecionada - ")
    Resume L0
  End Function

  ''' <summary>
  ''' Loading with an empty code fetches all schedules of P_EmpHorar, which are copied into a new
  ''' list. On error the message is shown and the result is Nothing.
  ''' </summary>
  Private Function fListaHorarios() As List(Of o77Horario)
    Dim VlHor As New o77Horario
    Dim oStage As New List(Of o77Horario)

    On Error GoTo L1

    oCadHor.Carrega(P_EmpHorar, "", "")

    If oCadHor.Horarios Is Nothing = False Then
      For Each VlHor In oCadHor.Horarios
        oStage.Add(VlHor)
      Next
    End If
    fListaHorarios = oStage

L0:
    Exit Function
L1:
    Call CR_s77ExibeMsg(Err, "Busca Jornada Selecionada. - ")
    Resume L0
  End Function

End Class
