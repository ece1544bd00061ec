''' <summary>
''' Shows the daily journeys of one schedule, which is passed in through Horario, and lets the user
''' pick a cycle/day row, edit its turn times, rest flags and additional intervals, and save them
''' through the o77CadHorario helper. Control runs from Exibe, which fills the list and lays out the
''' frames, to List1_Click, which parses the chosen row into iCiclo and iDiaSemana and loads that
''' record. From there it goes to the toolbar dispatcher, whose save branch writes the record to the
''' chosen row or to every listed day. Code raises the fLoading flag whenever it fills or clears
''' controls, so the change handlers react only to user edits. Those edits switch the toolbar state
''' and disable the button that copies interval settings onto the seven weekday records. Form_Load
''' connects both data helpers, and Horario must be set before Exibe.
''' </summary>
Friend Class f77HorarioJornadasNew
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Schedule being shown; it is replaced through Horario and read by every method that lists,
    ''' loads or saves a journey.
    ''' </summary>
    Dim mHorario As New o77Horario
    ''' <summary>
    ''' Journey helper that reads and saves records and converts between stored integers and time
    ''' text; Form_Load gives it its connection.
    ''' </summary>
    Dim oCadHor As New o77CadHorario
    Dim oHorario As New o77Horario
    Dim oGrpHor As New o77GrupoHorario
    Dim oJornada As New o77HorarioJornada
    ''' <summary>
    ''' Weekday record used only by cmdAtualizaHor_Click to push interval settings onto each of the
    ''' seven weekdays.
    ''' </summary>
    Dim oHorarDia As New o76HorarioDia
    'V3'>
    Dim sUsrPrivInd As String = ""

    ''' <summary>
    ''' Raised while code fills or clears controls, so the Change and Click handlers ignore those
    ''' assignments and respond only to user edits.
    ''' </summary>
    Dim fLoading As Boolean
    Dim fInclusao As Boolean
    Dim fModoExibe As Boolean
    Dim mCodJornada As String = ""

    ''' <summary>
    ''' Cycle and weekday of the selected list row, parsed in List1_Click and used by
    ''' sCarregaJornada and by the save branch to address the record.
    ''' </summary>
    Dim iCiclo, iDiaSemana As Short

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
        ' Routes toolbar button clicks to CRTBAR1_Clicado, which holds the exit, edit, save and
        ' cancel logic.
        AddHandler CRTBAR1.Clicado, AddressOf CRTBAR1_Clicado
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        opTpIntervaloAdc2 = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTpIntervaloAdc2_001, opTpIntervaloAdc2_000})
        opTpIntervaloAdc1 = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTpIntervaloAdc1_000, opTpIntervaloAdc1_001})
        Me.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Must be assigned before Exibe, since listing and loading read the schedule's company, code,
    ''' cycle type and flags from it.
    ''' </summary>
    WriteOnly Property Horario() As o77Horario

        Set(ByVal Value As o77Horario)
            mHorario = Value
        End Set

    End Property


    ''' <summary>
    ''' Rebuilds the list with one row per day of the cycle: cycle number, dash, weekday number,
    ''' padded weekday name and, when a journey exists, its description and day type. List1_Click
    ''' and the save loop read the first and third characters back, so the cycle number must stay
    ''' one digit.
    ''' </summary>
    Private Sub sExibeJornadas()
        Dim mTit As New Collection

        Dim oJor As o77HorarioJornada


        Dim sDia As String = ""
        Dim sDia2 As String = ""
        ' This local iCiclo shadows the field of the same name, so the loop counter never changes
        ' the selected row.
        Dim iCiclo, iDiaSem, iDias As Short
        Dim iNum As Short = 1
        fLoading = True

        List1.Clear()

        iDiaSem = mHorario.DiaSemanaInicioCiclo

        ' Example: TipoCiclo 2 gives 13, so the loop runs 14 times for two weeks; TipoCiclo 0
        ' gives -1, which is clamped below to a single row.
        iDias = mHorario.TipoCiclo * 7 - 1

        If iDias < 0 Then iDias = 0


        For iCiclo = 0 To iDias
            ' iNum, not the loop counter, is passed as the cycle, so the cycle number advances
            ' only when the weekday wraps past 7.
            oJor = oCadHor.GetJornadaDia(mHorario.CodEmpHorario, mHorario.CodHorario, iNum, iDiaSem)
            ' When the returned Ciclo is zero the row shows only the weekday label, with no
            ' description or day type.
            If oJor.Ciclo <> 0 Then
                If oJor.Folga = 0 Then
                    sDia = "Útil"
                ElseIf oJor.Folga = 1 Then
                    sDia = "Repouso"
                Else
                    sDia = "Repouso/Compensado"
                End If
                sDia2 = " - " & oJor.GetDescricaoJornada() & " (" & sDia & ")"
            Else
                sDia2 = ""
            End If
            sDia = L_LIB.L_fGetDiaSemana(iDiaSem)
            ' Pads the day name to 13 characters so the bracketed names line up; a cycle 1 row for
            ' day 3 begins with 1-3 - [.
            List1.AddItem(CStr(iNum) & "-" & CStr(iDiaSem) & " - [" & sDia & String6(13 - Len6(sDia), " ") & "]" & sDia2, -1)

            iDiaSem = iDiaSem + 1
            ' Example: starting on day 3 with a one-week cycle, rows run 1-3 to 1-7, then a dashed
            ' separator, then 2-1 and 2-2. The separator begins with a dash, which is how
            ' List1_Click and the save loop skip it.
            If iDiaSem > 7 Then
                List1.AddItem("---------------------------------------------------------", -1)
                iDiaSem = 1
                iNum = iNum + 1
            End If
        Next


        fLoading = False

        ' Any nonzero cycle type hides the tolerance button.
        If mHorario.TipoCiclo Then cmdTolerancia.Visible = False


        ' Only a one-week cycle, with 7 rows and iDias 6, leaves the weekday interval update
        ' enabled, matching the seven weekdays cmdAtualizaHor_Click walks.
        If iDias <> 6 Then cmdAtualizaHor.Enabled = False


    End Sub
    ''' <summary>
    ''' List1_Click clears the screen first and raises fLoading around this call, so the assignments
    ''' here do not fire the change handlers.
    ''' </summary>
    Private Sub sCarregaJornada()
        'Carrega Dados do Horário-Dia informado

        On Error GoTo TrataErro

        Dim oHorDia As o77HorarioJornada
        oHorDia = oCadHor.GetJornadaDia(mHorario.CodEmpHorario, mHorario.CodHorario, iCiclo, iDiaSemana)

        ' Single-turn schedules lock the second turn and its interval frame. The two second-turn
        ' texts set here are replaced a few steps below by the record's stored values, while their
        ' disabled state remains.
        If mHorario.TurnoUnico = 1 Then
            txNT2E.Enabled = False : txNT2S.Enabled = False
            txNT2E.Text = "0000"
            txNT2S.Text = "0000"
            FrameInt2.Enabled = False
            FrameDescontoInt.Enabled = False
        Else
            FrameInt2.Enabled = True
            FrameDescontoInt.Enabled = True
        End If

        With oHorDia

            txNT1E.Text = oCadHor.ConvInt2Hora(.T1Inicio, "")
            txNT1S.Text = oCadHor.ConvInt2Hora(.T1Fim, "")
            txNT2E.Text = oCadHor.ConvInt2Hora(.T2Inicio, "")
            txNT2S.Text = oCadHor.ConvInt2Hora(.T2Fim, "")
            'V2.0 Desenvolvimento
            If .Folga = 2 Then  'CompensadoNão Útil
                ' Folga 2 shows as both boxes checked; the save branch maps the pair back the same
                ' way, so the two mappings must stay in step.
                chkNUtil.Value = 1
                chkCompensado.Value = 1
            Else
                ' Folga 0 or 1 goes straight into the non-working box, with compensated cleared.
                chkNUtil.Value = .Folga
                chkCompensado.Value = 0
            End If
            ' Prefixing 0 turns a blank value into 0 and a stored 1 into 01, which converts to 1.
            chkDispensaCalendario.Value = CStr(0) & CStr(.DispensaCalendario)
            ' Shows the day's workload from CalculaCHTurno(0), converted to time text and
            ' reformatted with the 0#:0# mask.
            txCHDia.Text = Format6(oCadHor.ConvInt2Hora(.CalculaCHTurno(0), ""), "0#:0#", 0, 0)

            ' Intervalos adicionais (tabela de cadastro de intervalos adicionais)
            txFixoIni1.Text = oCadHor.ConvInt2Hora(.Interv1Ini, "")
            txFixoFim1.Text = oCadHor.ConvInt2Hora(.Interv1fim, "")
            txFixoIni2.Text = oCadHor.ConvInt2Hora(.Interv2Ini, "")
            txFixoFim2.Text = oCadHor.ConvInt2Hora(.Interv2fim, "")

            'OBS.:
            'No acerto abaixo acrescentei Val(...) em Jan/2004, e verifiquei que, se encontrar 
            'Branco, não ocorre erro pois é retornado 0, mas se em branco vai ocorrer erro pois 
            ' não vai ser possível converter uma cadeia em branco "" para números.
            'A diferença de comportamento deve-se ao fato de que agora a cadeia retornada vem da
            'concatenação de "0" com o valor retornado do banco de dados, e sim dá possibilidade de
            ' converter em número, no outro caso tenta converter "" em números.
            txIntervVariavelDurAdc1.Text = Val(CStr(0) & CStr(.DurInterv1))
            txIntervVariavelDurAdc2.Text = Val(CStr(0) & CStr(.DurInterv2))

            'V3'> ADC/Horários Flexíveis

            If .TipoIntervalo1 > 0 Then
                ' Stored type 1 selects option 0 and type 2 selects option 1; the save branch adds
                ' one back. All three boxes start locked even when a type is stored.
                opTpIntervaloAdc1(.TipoIntervalo1 - 1).Value = True
                txFixoIni1.Enabled = False
                txFixoFim1.Enabled = False
                txIntervVariavelDurAdc1.Enabled = False
            Else
                ' Type 0 leaves both options cleared, and the save branch reads that back as no
                ' interval.
                opTpIntervaloAdc1(0).Value = False  ' Intervalo com horário fixo
                opTpIntervaloAdc1(1).Value = False  ' Intervalo com horário variável
            End If

            If .TipoIntervalo2 > 0 Then
                opTpIntervaloAdc2(.TipoIntervalo2 - 1).Value = True
                txFixoIni2.Enabled = False
                txFixoFim2.Enabled = False
                txIntervVariavelDurAdc2.Enabled = False
            Else
                opTpIntervaloAdc2(0).Value = False
                opTpIntervaloAdc2(1).Value = False
            End If

            'V2.0
            ' Se não há turnos previstos, não
            ' existe a possibilidade de ter desconto de intervalo.
            If (.T1Inicio = 0 And .T2Inicio = 0) Then
                FrameDescontoInt.Enabled = False
            Else
                ' Example: T1Inicio above zero with T2Inicio zero enables the frame and fills the
                ' two values; this overrides the frame state set from TurnoUnico above. In other
                ' cases the two boxes stay blank from sLimpaTela and save as 0.
                If (.T1Inicio > 0 And .T2Inicio = 0) Then   ' Um turno. Chkdesconto ligado
                    FrameDescontoInt.Enabled = True
                    txHorasTrab.Text = Val(CStr(0) & CStr(.TUHorasTrab))
                    TxIntervalo.Text = Val(CStr(0) & CStr(.TUInterv))
                Else
                    FrameDescontoInt.Enabled = False
                End If
            End If

        End With

Sair:

        ' Reached on success and through Resume Sair after an error, so the cursor is reset on
        ' both paths.
        oHorDia = Nothing

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow

        Exit Sub

TrataErro:

        ' A failure is reported with the Err object and the method exits through Sair, leaving any
        ' controls already filled as they are.
        Call CR77Lib.CR_s77ExibeMsg(Err, "Operação")

        Resume Sair

        Resume

    End Sub
    ''' <summary>
    ''' Ignored while fLoading is raised, so loading a record with Folga 2 does not mark the screen
    ''' as edited.
    ''' </summary>
    Private Sub chkCompensado_Click() Handles chkCompensado.Click

        If fLoading = False Then
            CRTBAR1.CR_SetBarra("0201100")     'Nov/2014 
            ' A alteração o campo "Compensado", altera o preenchimento do horário
            ' desabilitando o botão "Atualiza Cadastro Horário", que deve ser ativado somente
            ' quando o usuário solicitar explicitamente salvar o horário.
            cmdAtualizaHor.Enabled = False  'V2.0
        End If

    End Sub
    Private Sub chkDispensaCalendario_Click() Handles chkDispensaCalendario.Click
        If fLoading = False Then
            'Dispensa calendário não pode ter atualização do cadastro
            CRTBAR1.CR_SetBarra("0201100")     'Nov/2014 
            cmdAtualizaHor.Enabled = False  'V2.0
        End If

    End Sub
    Private Sub chkNUtil_Click() Handles chkNUtil.Click
        If fLoading = False Then
            'Jornada não útil não pode ser alterada
            CRTBAR1.CR_SetBarra("0201100")
            cmdAtualizaHor.Enabled = False  'V2.0
            ' Marking the day non-working zeroes every turn and interval time, clears both
            ' interval types and the discount values, and unlocks the compensated box. Unchecking
            ' locks that box; the save branch ignores compensated unless the day is non-working.
            If chkNUtil.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                txNT1E.Text = "0000" : txNT1S.Text = "0000"
                txNT2E.Text = "0000" : txNT2S.Text = "0000"
                'V2.0 : 19/03/10
                'No caso de dia de descanso (não-útil) ou de dia compensando, o cadastro
                ' é zerado
                txFixoIni1.Text = "0000" : txFixoFim1.Text = "0000"
                txFixoIni2.Text = "0000" : txFixoFim2.Text = "0000"
                txIntervVariavelDurAdc1.Text = 0
                txIntervVariavelDurAdc2.Text = 0
                chkCompensado.Enabled = True
                opTpIntervaloAdc1(0).Value = False
                opTpIntervaloAdc1(1).Value = False

                opTpIntervaloAdc2(0).Value = False
                opTpIntervaloAdc2(1).Value = False
                txHorasTrab.Text = 0 : TxIntervalo.Text = 0
            Else
                'SUS-01.0-029
                chkCompensado.Enabled = False
            End If
        End If

    End Sub
    ''' <summary>
    ''' Writes the on-screen interval settings onto each weekday record of the current schedule
    ''' through the o76 weekday object instead of the journey helper; the company comes from
    ''' P_EmpHorar.
    ''' </summary>
    Private Sub cmdAtualizaHor_Click() Handles cmdAtualizaHor.Click

        ' Atualizar os Intervalos Adicionais do cadastro de horário em andamento

        oHorarDia.CodEmpresa = P_EmpHorar
        oHorarDia.CodHorario = mHorario.CodHorario

        With oHorarDia

            'Start lendo os 7 dias da semana
            For i As Short = 0 To 6

                List1.ListIndex = i
                .DiaSemana = i + 1

                .TotalSet = False

                If .BuscaChave() Then
                    .MontaSet()

                    If .Retorno = 0 Then
                        ' Intervalo Adicional 1 **********************************
                        ' Pode haver pelo menos três tipos de intervalos:
                        ' a) horário fixo
                        ' b) horário variável (duração fixa, mas horário inicial e final
                        '                         variáveis dentro de um espaço de tempo.)
                        ' c) sem intervalo
                        ' No momento não existe a opção de alterar manualmente os dados
                        ' ou início de um intervalo de horário flexível.
                        If opTpIntervaloAdc1(0).Value = True Then
                            'horário fixo
                            .ESTipoIntervalo1 = 1
                            ' The fixed times are stored as typed text; the variable duration is
                            ' not written in this branch.
                            .ESTpIntervFx1Ini = txFixoIni1.Text
                            .ESTpIntervFx1Fim = txFixoFim1.Text
                        ElseIf opTpIntervaloAdc1(1).Value = True Then
                            'horário flexível
                            .ESTipoIntervalo1 = 2
                            ' Val turns a blank duration into 0.
                            .ESdurInterv1 = Val(txIntervVariavelDurAdc1.Text)

                        Else
                            'sem intervalo
                            .ESTipoIntervalo1 = 0
                        End If

                        'Intervalo Adicional 2 **********************************
                        If opTpIntervaloAdc2(0).Value = True Then
                            'horário fixo
                            .ESTipoIntervalo2 = 1
                            .ESTpIntervFx2Ini = txFixoIni2.Text
                            .ESTpIntervFx2Fim = txFixoFim2.Text
                        ElseIf opTpIntervaloAdc2(1).Value = True Then
                            'horário flexível
                            .ESTipoIntervalo2 = 2
                            .ESdurInterv2 = Val(txIntervVariavelDurAdc2.Text)
                        Else
                            'sem intervalo
                            .ESTipoIntervalo2 = 0
                        End If

                        ' SUS-01.0-069
                        'Somente será alterado o cadastro de Jornadas diárias caso pelo menos um
                        ' intervalo esteja definido, caso contrário não é necessário atualizar.
                        If (Val(.ESTipoIntervalo1) >= 1 Or Val(.ESTipoIntervalo2) >= 1) Then
                            ' Example: a fixed first interval with no second gives types 1 and 0,
                            ' so each found weekday is saved; with both at 0 nothing is written
                            ' and stored intervals are left unchanged.
                            .Salva(2, 0)
                        End If
                    End If
                End If

            Next i

        End With


    End Sub
    ''' <summary>
    ''' Opens the tolerance form with the schedule caption and the four turn times as currently
    ''' typed; it is enabled only after a data row is chosen.
    ''' </summary>
    Private Sub cmdTolerancia_Click() Handles cmdTolerancia.Click

        Load6(f77HorarioNucleo)
        f77HorarioNucleo.lblHorario.Caption = mHorario.CodHorario & " - " & mHorario.DescrHorario
        f77HorarioNucleo.txNT1E.Text = txNT1E.Text
        f77HorarioNucleo.txNT1S.Text = txNT1S.Text
        f77HorarioNucleo.txNT2E.Text = txNT2E.Text
        f77HorarioNucleo.txNT2S.Text = txNT2S.Text
        f77HorarioNucleo.Exibe(mHorario.CodHorario)

    End Sub
    ''' <summary>
    ''' Sets icon, position and help context, reads the journey permission string used by the edit
    ''' and save checks, and connects both data objects, which every lookup and save needs.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load

        setaHelpContextID(Me)

        Me.Icon = CR77LibView.FMDI.Icon

        Call CR_s77SetLeftPos(Me, 0)

        ' Set after CR_s77SetLeftPos, so this fixed left position replaces whatever that call
        ' chose; the top matches f77CadHorario.
        Me.Left = 7000
        Me.Top = f77CadHorario.Top


        'v3...:
        'Verifica a permissão sobre as jornadas, armazenando em formato
        ' compactado sUsrPrivInd.
        sUsrPrivInd = A_Priv.CadJornada

        lblDiaSemana.Caption = ""

        With oCadHor
            .BDClasse = HSIS.BDClasse
            SetaConexao(.BDConexao)
        End With

        With oHorarDia
            SetaConexao(.BDConexao)
            .BDClasse = HSIS.BDClasse
        End With

    End Sub
    ''' <summary>
    ''' Sets the toolbar title and selection mode, fills the list, then lays out frames from two
    ''' schedule flags. With neither flag, all interval and discount parts are hidden; with only
    ''' IntervaloAdicional, the discount frame is hidden; with only DescontaIntervaloTunico, the
    ''' interval frames and update button are hidden; with both, everything stays visible.
    ''' </summary>
    Overloads Sub Exibe(ByVal ModoSelecao As Boolean, ByVal pCodigo As Short)

        Call CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_PermiteSelecao = ModoSelecao

        Call CRTBAR1.CR_SetBarra("0202200")

        fModoExibe = ModoSelecao

        Call sExibeJornadas()

        With mHorario

            If .IntervaloAdicional = False And .DescontaIntervaloTunico = False Then
                List1.Height = 5100
                frEdicao.Height = 1755
                frEdicao.Top = 6480
                FrameInt1.Visible = False
                FrameInt2.Visible = False
                FrameDescontoInt.Visible = False
                cmdAtualizaHor.Visible = False
                lblAviso.Visible = False
                ' The form height changes only for a nonzero cycle type.
                If mHorario.TipoCiclo <> 0 Then
                    Me.Height = 8835
                End If
            ElseIf .IntervaloAdicional = 1 And .DescontaIntervaloTunico = False Then
                FrameDescontoInt.Visible = False
            ElseIf .IntervaloAdicional = False And .DescontaIntervaloTunico = 1 Then
                FrameInt1.Visible = False : FrameInt2.Visible = False
                cmdAtualizaHor.Visible = False
                lblAviso.Visible = False

            End If

        End With

        ' Shown modeless, so Exibe returns at once.
        Me.Show(0, Nothing)


    End Sub
    ''' <summary>
    ''' Blanks every editing control and locks the tolerance button with fLoading raised, so no
    ''' change handler fires; Sair lowers the flag again, also after an error.
    ''' </summary>
    Private Sub sLimpaTela()

        On Error GoTo TrataErro

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        fLoading = True

        lblCicloN.Caption = ""
        lblDiaSemana.Caption = ""

        txNT1E.Text = ""
        txNT1S.Text = "" : txNT2E.Text = "" : txNT2S.Text = ""
        chkNUtil.Value = 0
        chkCompensado.Value = 0
        chkDispensaCalendario.Value = 0
        cmdTolerancia.Enabled = False

        txFixoIni1.Text = ""
        txFixoFim1.Text = ""
        txFixoIni2.Text = ""
        txFixoFim2.Text = ""
        txIntervVariavelDurAdc1.Text = ""
        txIntervVariavelDurAdc2.Text = ""
        opTpIntervaloAdc1(0).Value = False
        opTpIntervaloAdc1(1).Value = False
        opTpIntervaloAdc2(0).Value = False
        opTpIntervaloAdc2(1).Value = False
        txHorasTrab.Text = ""
        TxIntervalo.Text = ""

Sair:

        fLoading = False
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub

TrataErro:

        Call CR77Lib.CR_s77ExibeMsg(Err, "Limpeza da Tela")

        Resume Sair

    End Sub
    ''' <summary>
    ''' Compares the name in upper case and maps DOMINGO to 1 through SABADO to 7; any other text
    ''' gives 0.
    ''' </summary>
    Private Function fGetDiaSemana(ByVal pDia As String) As Short

        Select Case UCase(pDia)
            Case "DOMINGO"
                fGetDiaSemana = 1
            Case "SEGUNDA"
                fGetDiaSemana = 2
            Case "TERÇA"
                fGetDiaSemana = 3
            Case "QUARTA"
                fGetDiaSemana = 4
            Case "QUINTA"
                fGetDiaSemana = 5
            Case "SEXTA"
                fGetDiaSemana = 6
            Case "SABADO"
                fGetDiaSemana = 7
            Case Else
                fGetDiaSemana = 0
        End Select

    End Function
    ''' <summary>
    ''' Stores the form position through CR_s77SetLeftPos with mode 1; errors there do not stop the
    ''' unload.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

        On Error Resume Next

        Call CR_s77SetLeftPos(Me, 1)

    End Sub
    ''' <summary>
    ''' Ignored while the list is being rebuilt. For a row such as 2-5 - [...] it takes iCiclo 2
    ''' from the first character and iDiaSemana 5 from the third, shows the day and loads its
    ''' record. A separator row only clears the screen.
    ''' </summary>
    Private Sub List1_Click() Handles List1.Click

        If fLoading = True Then
            'N/A
        Else

            sLimpaTela()

            If Strings.Left(List1.List(List1.ListIndex), 1) <> "-" Then

                iDiaSemana = Mid$(List1.List(List1.ListIndex), 3, 1)

                iCiclo = Strings.Left(List1.List(List1.ListIndex), 1)

                ' The repeat-to-all box is offered only when the second list row is selected; any
                ' other row clears and locks it, so a save there touches one day.
                If (List1.ListIndex = 1) Then
                    chkRepete.Enabled = True
                Else
                    chkRepete.Enabled = False : chkRepete.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
                End If

                frEdicao.Caption = "Edita"
                frEdicao.Enabled = True

                lblDiaSemana.Caption = L_LIB.L_fGetDiaSemana(iDiaSemana)
                lblCicloN.Caption = CStr(iCiclo)

                ' Raised around the load so filling the controls does not mark the screen as
                ' edited.
                fLoading = True
                mCodJornada = ""

                Call sCarregaJornada()

                fLoading = False

                CRTBAR1.CR_SetBarra("0102100")
                cmdTolerancia.Enabled = True


            End If
        End If

    End Sub
    ''' <summary>
    ''' The fixed type unlocks the start and end boxes and clears and locks the duration; the
    ''' variable type does the reverse, so only one kind of value reaches the save branch.
    ''' </summary>
    Private Sub opTpIntervaloAdc1_Click(ByRef Index As Short)

        If Index = 0 Then   ' Fixo
            txFixoIni1.Enabled = True
            txFixoFim1.Enabled = True
            txIntervVariavelDurAdc1.Text = ""
            txIntervVariavelDurAdc1.Enabled = False
        Else
            txFixoIni1.Enabled = False
            txFixoFim1.Enabled = False
            txFixoIni1.Text = ""
            txFixoFim1.Text = ""
            txIntervVariavelDurAdc1.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Double-click unselects the option, which the save branch reads as no interval, and locks all
    ''' three boxes; their texts are left unchanged.
    ''' </summary>
    Private Sub opTpIntervaloAdc1_DblClick(ByRef Index As Short)
        opTpIntervaloAdc1(Index).Value = False
        txFixoIni1.Enabled = False
        txFixoFim1.Enabled = False
        txIntervVariavelDurAdc1.Enabled = False
    End Sub
    ''' <summary>
    ''' Same rules as the first interval, applied to the second.
    ''' </summary>
    Private Sub opTpIntervaloAdc2_Click(ByRef Index As Short)

        If Index = 0 Then   ' Fixo
            txFixoIni2.Enabled = True
            txFixoFim2.Enabled = True
            txIntervVariavelDurAdc2.Text = ""
            txIntervVariavelDurAdc2.Enabled = False
        Else
            txFixoIni2.Enabled = False
            txFixoFim2.Enabled = False
            txFixoIni2.Text = ""
            txFixoFim2.Text = ""
            txIntervVariavelDurAdc2.Enabled = True
        End If


    End Sub
    ''' <summary>
    ''' Same as the first interval's double-click, for the second interval.
    ''' </summary>
    Private Sub opTpIntervaloAdc2_DblClick(ByRef Index As Short)
        opTpIntervaloAdc2(Index).Value = False
        txFixoIni2.Enabled = False
        txFixoFim2.Enabled = False
        txIntervVariavelDurAdc2.Enabled = False
    End Sub
    ''' <summary>
    ''' Each change handler below follows this pattern: a user edit sets the toolbar state and locks
    ''' the weekday update, and edits made while fLoading is raised are ignored.
    ''' </summary>
    Private Sub txFixoFim1_Change() Handles txFixoFim1.Change
        If fLoading = False Then
            CRTBAR1.CR_SetBarra("0201100")
            cmdAtualizaHor.Enabled = False  'V2.0
        End If
    End Sub
    ''' <summary>
    ''' Selects the first five characters on entry so typing overwrites the time; the other time
    ''' boxes do the same.
    ''' </summary>
    Private Sub txFixoFim1_GotFocus() Handles txFixoFim1.GotFocus
        txFixoFim1.SelStart = 0
        txFixoFim1.SelLength = 5
    End Sub
    Private Sub txFixoFim2_Change() Handles txFixoFim2.Change
        If fLoading = False Then
            CRTBAR1.CR_SetBarra("0201100")
            cmdAtualizaHor.Enabled = False  'V2.0
        End If
    End Sub
    Private Sub txFixoFim2_GotFocus() Handles txFixoFim2.GotFocus
        txFixoFim2.SelStart = 0
        txFixoFim2.SelLength = 5
    End Sub
    Private Sub txFixoIni1_Change() Handles txFixoIni1.Change
        If fLoading = False Then
            CRTBAR1.CR_SetBarra("0201100")
            cmdAtualizaHor.Enabled = False  'V2.0
        End If
    End Sub
    Private Sub txFixoIni1_GotFocus() Handles txFixoIni1.GotFocus
        txFixoIni1.SelStart = 0
        txFixoIni1.SelLength = 5
    End Sub
    Private Sub txFixoIni2_Change() Handles txFixoIni2.Change
        If fLoading = False Then
            CRTBAR1.CR_SetBarra("0201100")
            cmdAtualizaHor.Enabled = False  'V2.0
        End If
    End Sub
    Private Sub txFixoIni2_GotFocus() Handles txFixoIni2.GotFocus
        txFixoIni2.SelStart = 0
        txFixoIni2.SelLength = 5
    End Sub
    ''' <summary>
    ''' The single-turn discount values follow the same change rule as the time boxes.
    ''' </summary>
    Private Sub txHorasTrab_Change() Handles txHorasTrab.Change
        If fLoading = False Then
            CRTBAR1.CR_SetBarra("0201100")
            cmdAtualizaHor.Enabled = False  'V2.0
        End If
    End Sub
    Private Sub TxIntervalo_Change() Handles TxIntervalo.Change
        If fLoading = False Then
            CRTBAR1.CR_SetBarra("0201100")
            cmdAtualizaHor.Enabled = False  'V2.0
        End If
    End Sub
    Private Sub txIntervVariavelDurAdc1_Change() Handles txIntervVariavelDurAdc1.Change
        If fLoading = False Then
            CRTBAR1.CR_SetBarra("0201100")
            cmdAtualizaHor.Enabled = False  'V2.0
        End If
    End Sub
    Private Sub txIntervVariavelDurAdc2_Change() Handles txIntervVariavelDurAdc2.Change
        If fLoading = False Then
            CRTBAR1.CR_SetBarra("0201100")
            cmdAtualizaHor.Enabled = False  'V2.0
        End If
    End Sub
    Private Sub txNT1E_Change() Handles txNT1E.Change
        If fLoading = False Then
            CRTBAR1.CR_SetBarra("0201100")
            cmdAtualizaHor.Enabled = False  'V2.0
        End If
    End Sub
    Private Sub txNT1E_GotFocus() Handles txNT1E.GotFocus
        txNT1E.SelStart = 0
        txNT1E.SelLength = 5
    End Sub
    Private Sub txNT1S_Change() Handles txNT1S.Change
        If fLoading = False Then
            CRTBAR1.CR_SetBarra("0201100")
            cmdAtualizaHor.Enabled = False  'V2.0
        End If
    End Sub
    Private Sub txNT1S_GotFocus() Handles txNT1S.GotFocus
        txNT1S.SelStart = 0
        txNT1S.SelLength = 5
    End Sub
    Private Sub txNT2E_Change() Handles txNT2E.Change
        If fLoading = False Then
            CRTBAR1.CR_SetBarra("0201100")
            cmdAtualizaHor.Enabled = False  'V2.0
        End If
    End Sub
    Private Sub txNT2E_GotFocus() Handles txNT2E.GotFocus
        txNT2E.SelStart = 0
        txNT2E.SelLength = 5
    End Sub
    Private Sub txNT2S_Change() Handles txNT2S.Change
        If fLoading = False Then
            CRTBAR1.CR_SetBarra("0201100")
            cmdAtualizaHor.Enabled = False  'V2.0
        End If
    End Sub
    Private Sub txNT2S_GotFocus() Handles txNT2S.GotFocus
        txNT2S.SelStart = 0
        txNT2S.SelLength = 5
    End Sub

    ''' <summary>
    ''' Dispatches on the button key; the edit and save branches first check the change privilege
    ''' against sUsrPrivInd and return silently without it.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button)
        Dim oJor As o77HorarioJornada
        Dim i As Short
        On Error GoTo TrataErro
        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
            Case "EDITA"
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivAltera, 0) Then Exit Sub
                frEdicao.Enabled = True
                CRTBAR1.CR_SetBarra("0202100")
                txNT1E.SetFocus()
            Case "SALVA"
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivAltera, 0) Then Exit Sub
                ' Only boxes holding a nonzero value are validated, so blank or zero times pass;
                ' the first invalid one is reported and nothing is saved.
                For Each sHora As String In New String() {txNT1E.Text, txNT1S.Text, txNT2E.Text, txNT2S.Text, txFixoIni1.Text, txFixoFim1.Text, txFixoIni2.Text, txFixoFim2.Text}
                    If fHoraInformada(sHora) And Not oCadHor.ValidaHora(sHora) Then
                        VBLibrary.VB6Methods.MsgBox6("Horário inválido: " & sHora, MsgBoxStyle.Information, "AVISO")
                        Exit Sub
                    End If
                Next
                ' A fresh record is built from the controls; blank numeric boxes become 0 through
                ' Val.
                oJor = New o77HorarioJornada
                With oJor
                    .CodEmpHorario = mHorario.CodEmpHorario
                    .CodHorario = mHorario.CodHorario
                    .T1Inicio = oCadHor.ConvHora2Inteiro(txNT1E.Text)
                    .T1Fim = oCadHor.ConvHora2Inteiro(txNT1S.Text)
                    .T2Inicio = oCadHor.ConvHora2Inteiro(txNT2E.Text)
                    .T2Fim = oCadHor.ConvHora2Inteiro(txNT2S.Text)
                    ' Folga: 0 working day, 1 rest, 2 rest and compensated.
                    .Folga = IIf(chkNUtil.Value = 1, IIf(chkCompensado.Value = 1, 2, 1), 0)
                    .DispensaCalendario = chkDispensaCalendario.Value
                    ' Option 0 stores 1 and option 1 stores 2, the inverse of the index lookup in
                    ' sCarregaJornada; with neither selected, 0 is stored.
                    .TipoIntervalo1 = IIf(opTpIntervaloAdc1(0).Value, 1, IIf(opTpIntervaloAdc1(1).Value, 2, 0))
                    .TipoIntervalo2 = IIf(opTpIntervaloAdc2(0).Value, 1, IIf(opTpIntervaloAdc2(1).Value, 2, 0))
                    .Interv1Ini = oCadHor.ConvHora2Inteiro(txFixoIni1.Text)
                    .Interv1fim = oCadHor.ConvHora2Inteiro(txFixoFim1.Text)
                    .Interv2Ini = oCadHor.ConvHora2Inteiro(txFixoIni2.Text)
                    .Interv2fim = oCadHor.ConvHora2Inteiro(txFixoFim2.Text)
                    .DurInterv1 = Val(txIntervVariavelDurAdc1.Text)
                    .DurInterv2 = Val(txIntervVariavelDurAdc2.Text)
                    .TUHorasTrab = Val(txHorasTrab.Text)
                    .TUInterv = Val(TxIntervalo.Text)
                End With
                ' "Todos" gives every day of the list the same journey.
                For i = 0 To List1.ListCount - 1
                    If Strings.Left(List1.List(i), 1) <> "-" Then
                        If chkRepete.Value = 1 Or (Val(Strings.Left(List1.List(i), 1)) = iCiclo And Val(Mid$(List1.List(i), 3, 1)) = iDiaSemana) Then
                            oJor.Ciclo = Val(Strings.Left(List1.List(i), 1))
                            oJor.DiaSemana = Val(Mid$(List1.List(i), 3, 1))
                            ' An error here stops the loop and leaves the rows already saved in
                            ' place.
                            oCadHor.SalvaJornada(oJor)
                        End If
                    End If
                Next
                ' The audit entry names only the selected cycle and day, even when the repeat box
                ' saved every row.
                oAudit.CR_Registra("Cad. Horários/Jornadas/Horário/Ciclo/Dia: " & mHorario.CodHorario & "/" & iCiclo & "/" & iDiaSemana)
                ' Ends the save by clicking the toolbar's cancel button to leave editing.
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)
            Case "CANCELA"
                ' Clears the controls, locks the editing frame and rebuilds the list, so saved
                ' changes appear in the row text.
                sLimpaTela()
                frEdicao.Caption = "<...>"
                frEdicao.Enabled = False
                sExibeJornadas()
                CRTBAR1.CR_SetBarra("0202200")
        End Select

Sair:
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub
TrataErro:
        ' Errors from any branch are shown here, and the cursor is restored at Sair.
        Call CR77Lib.CR_s77ExibeMsg(Err, "Operação")
        Resume Sair
    End Sub

    ' A time box left blank or all zeros needs no check.
    Private Function fHoraInformada(ByVal pHora As String) As Boolean
        ' Example: 08:00 becomes 800 and counts as given, while __:__, 00:00 and an empty box all
        ' become 0 and are skipped.
        Return Val(Replace(Replace(Replace(pHora, "_", ""), ":", ""), " ", "")) <> 0
    End Function
End Class
