' Lists the variable days of one schedule in a grid and lets the user edit shift times, a rest-day
' flag and up to eight extra intervals per day. Form_Load sets up the data object's connection,
' fills the day combo and grid headers, then calls sMostraGrid, which walks oHorarDia's record
' cursor (MontaSet, Retorno, LeProximo) and writes one grid row per record. A grid click maps the
' row's day label back to its combo index through fDiaSemana, stores it in liDiaSemana and drives
' the toolbar. The option and text handlers switch each interval between fixed start/end boxes and
' a variable duration box, and they push the toolbar's confirm button down, except while fLoading
' is set. The combo's item order is shared state: sMostraGrid shows cbDiaSem.List(.DiaSemana) and
' fDiaSemana reverses that lookup, so both depend on index n holding day n.
Option Strict Off
Option Explicit On

Partial Friend Class f76HorarioVariavel
	Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Returns the editing controls to a blank state: time boxes empty, variable durations zero,
    ''' every interval option cleared and the first tab shown.
    ''' </summary>
    Private Sub sLimpaTela()
        txeHoraInicT1.Text = "" 'hora inicial da manha
        txeHoraFimT1.Text = "" 'hora final da manha
        txeHoraInicT2.Text = "" 'hora inicial do turno 2
        txeHoraFimT2.Text = "" 'hora final do turno 2
        txHorasDia.Text = "" 'horas diarias
        ' Selects the first option of the rest-day group as the default.
        opDiaDesc.Item(0).Value = 1 'tipo do dia se eh de descanso ou nao
        txESdurJornada.Text = "" 'duracao total da Jornada (Em Horas)

        txeESTpIntervFx1Ini.Text = "" 'Ini hora intervalo fixo 1
        txeESTpIntervFx1Fim.Text = "" 'Fim hora intervalo fixo 1
        txeESTpIntervFx2Ini.Text = "" 'Ini hora intervalo fixo 2
        txeESTpIntervFx2Fim.Text = "" 'Fim hora intervalo fixo 2
        txeESTpIntervFx3Ini.Text = "" 'Ini hora intervalo fixo 3
        txeESTpIntervFx3Fim.Text = "" 'Fim hora intervalo fixo 3
        txeESTpIntervFx4Ini.Text = "" 'Ini hora intervalo fixo 4
        txeESTpIntervFx4Fim.Text = "" 'Fim hora intervalo fixo 4
        txeESTpIntervFx5Ini.Text = "" 'Ini hora intervalo fixo 5
        txeESTpIntervFx5Fim.Text = "" 'Fim hora intervalo fixo 5
        txeESTpIntervFx6Ini.Text = "" 'Ini hora intervalo fixo 6
        txeESTpIntervFx6Fim.Text = "" 'Fim hora intervalo fixo 6
        txeESTpIntervFx7Ini.Text = "" 'Ini hora intervalo fixo 7
        txeESTpIntervFx7Fim.Text = "" 'Fim hora intervalo fixo 7
        txeESTpIntervFx8Ini.Text = "" 'Ini hora intervalo fixo 8
        txeESTpIntervFx8Fim.Text = "" 'Fim hora intervalo fixo 8

        ' Variable durations reset to 0, not empty, while the fixed time boxes above reset to
        ' empty text.
        txESTpIntervVariavelDurAdc1.Text = 0 'Hora intervalo variavel 1
        txESTpIntervVariavelDurAdc2.Text = 0 'Hora intervalo variavel 2
        txESTpIntervVariavelDurAdc3.Text = 0 'Hora intervalo variavel 3
        txESTpIntervVariavelDurAdc4.Text = 0 'Hora intervalo variavel 4
        txESTpIntervVariavelDurAdc5.Text = 0 'Hora intervalo variavel 5
        txESTpIntervVariavelDurAdc6.Text = 0 'Hora intervalo variavel 6
        txESTpIntervVariavelDurAdc7.Text = 0 'Hora intervalo variavel 7
        txESTpIntervVariavelDurAdc8.Text = 0 'Hora intervalo variavel 8

        ' Only index 0 of group 0 is cleared here, while groups 1 to 8 clear both of their two
        ' options.
        opTpIntervaloAdc0.Item(0).Value = 0 'tipo intervalo 0
        opTpIntervaloAdc1.Item(0).Value = 0 'tipo intervalo 1
        opTpIntervaloAdc1.Item(1).Value = 0 'tipo intervalo 1
        opTpIntervaloAdc2.Item(0).Value = 0 'tipo intervalo 2
        opTpIntervaloAdc2.Item(1).Value = 0 'tipo intervalo 2
        opTpIntervaloAdc3.Item(0).Value = 0 'tipo intervalo 3
        opTpIntervaloAdc3.Item(1).Value = 0 'tipo intervalo 3
        opTpIntervaloAdc4.Item(0).Value = 0 'tipo intervalo 4
        opTpIntervaloAdc4.Item(1).Value = 0 'tipo intervalo 4
        opTpIntervaloAdc5.Item(0).Value = 0 'tipo intervalo 5
        opTpIntervaloAdc5.Item(1).Value = 0 'tipo intervalo 5
        opTpIntervaloAdc6.Item(0).Value = 0 'tipo intervalo 6
        opTpIntervaloAdc6.Item(1).Value = 0 'tipo intervalo 6
        opTpIntervaloAdc7.Item(0).Value = 0 'tipo intervalo 7
        opTpIntervaloAdc7.Item(1).Value = 0 'tipo intervalo 7
        opTpIntervaloAdc8.Item(0).Value = 0 'tipo intervalo 8
        opTpIntervaloAdc8.Item(1).Value = 0 'tipo intervalo 8

        SSTab1.Tab = 0 'Aba de trabalho 0

    End Sub

    ''' <summary>
    ''' Order matters: the connection must be set and the combo filled before sMostraGrid runs at
    ''' the end, because it reads records and uses combo items as row labels.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        Call CR77Lib.setaHelpContextID(Me) 'Help on-line

        CR77LibView.CR_s76CenterForm(Me) 'centraliza formulario

        ' oHorarDia receives the login connection and DB class here, and MontaSet in sMostraGrid
        ' relies on them.
        With oHorarDia
            Call CR77LibLogin.SetaConexao(.BDConexao) 'seta conexao
            .BDClasse = CR77LibLogin.HSIS.BDClasse
        End With


        ' Panels 1 to 3 show the group code, schedule code and description passed in through the
        ' P_ values.
        With stBar 'mostra as variaveis no statusbar
            .Panels.Item(1).Text = P_horCodGrupo
            .Panels.Item(2).Text = P_horCodHorario
            .Panels.Item(3).Text = P_horDescricao
        End With

        CRTBAR1.CR_SetBarra("1222202")

        ' Keeps a local copy of the user's privilege indicator passed in with the other P_ values.
        lsUsrPrivInd = P_horUsrPrivInd

        ' seta as opcoes de seleção do combobox - Para saber o que representam entre em HorarioDiaVariavel.sql - Sp02 - Sp30
        cbDiaSem.AddItem("<Selecione um>")
        ' The placeholder added just above holds index 0, so "Dia Variável 01" is index 1 and day
        ' n sits at index n; fDiaSemana and sMostraGrid both depend on this, and fDiaSemana only
        ' scans indexes 1 to 30.
        cbDiaSem.AddItem("Dia Variável 01")
        cbDiaSem.AddItem("Dia Variável 02")
        cbDiaSem.AddItem("Dia Variável 03")
        cbDiaSem.AddItem("Dia Variável 04")
        cbDiaSem.AddItem("Dia Variável 05")
        cbDiaSem.AddItem("Dia Variável 06")
        cbDiaSem.AddItem("Dia Variável 07")
        cbDiaSem.AddItem("Dia Variável 08")
        cbDiaSem.AddItem("Dia Variável 09")
        cbDiaSem.AddItem("Dia Variável 10")
        cbDiaSem.AddItem("Dia Variável 11")
        cbDiaSem.AddItem("Dia Variável 12")
        cbDiaSem.AddItem("Dia Variável 13")
        cbDiaSem.AddItem("Dia Variável 14")
        cbDiaSem.AddItem("Dia Variável 15")
        cbDiaSem.AddItem("Dia Variável 16")
        cbDiaSem.AddItem("Dia Variável 17")
        cbDiaSem.AddItem("Dia Variável 18")
        cbDiaSem.AddItem("Dia Variável 19")
        cbDiaSem.AddItem("Dia Variável 20")
        cbDiaSem.AddItem("Dia Variável 21")
        cbDiaSem.AddItem("Dia Variável 22")
        cbDiaSem.AddItem("Dia Variável 23")
        cbDiaSem.AddItem("Dia Variável 24")
        cbDiaSem.AddItem("Dia Variável 25")
        cbDiaSem.AddItem("Dia Variável 26")
        cbDiaSem.AddItem("Dia Variável 27")
        cbDiaSem.AddItem("Dia Variável 28")
        cbDiaSem.AddItem("Dia Variável 29")
        cbDiaSem.AddItem("Dia Variável 30")

        ' Eight columns match the eight fields sMostraGrid writes per record.
        With grCot 'define o grid
            .Cols = 8 'seta o numero de colunas
            ' The row count is derived from the grid height so the empty grid fills its visible
            ' area, for example a height of 2300 gives 10 rows.
            .Rows = .Height / 230 'seta o numero de linhas

            .FixedAlignment(0) = 4 '4-Centraliza títulos fixos
            .FixedAlignment(1) = 4 '4-Centraliza títulos fixos
            .FixedAlignment(2) = 4 '4-Centraliza títulos fixos
            .FixedAlignment(3) = 4 '4-Centraliza títulos fixos
            .FixedAlignment(4) = 4 '4-Centraliza títulos fixos
            .FixedAlignment(5) = 4 '4-Centraliza títulos fixos
            .FixedAlignment(6) = 4 '4-Centraliza títulos fixos
            .FixedAlignment(7) = 4 '4-Centraliza títulos fixos

            .ColWidth(0) = 1350 'largura
            .ColWidth(1) = 1250 'largura
            .ColWidth(2) = 1250 'largura
            .ColWidth(3) = 1250 'largura
            .ColWidth(4) = 1250 'largura
            .ColWidth(5) = 1250 'largura
            .ColWidth(6) = 1400 'largura
            .ColWidth(7) = 1400 'largura

            ' Row 0 is the header row; cells are addressed by moving the Row/Col cursor and then
            ' writing Text, the same pattern sMostraGrid uses.
            .Row = 0 'seta a linha 0
            .Col = 0 'seta a coluna 0
            .Text = "Variável" 'cabecalho
            .Col = 1 'seta a coluna 1
            .Text = "Inicio T1" 'cabecalho
            .Col = 2 'seta a coluna 2
            .Text = "Fim T1" 'cabecalho
            .Col = 3 'seta a coluna 3
            .Text = "Inicio T2" 'cabecalho
            .Col = 4 'seta a coluna 4
            .Text = "Fim T2" 'cabecalho
            .Col = 5 'seta a coluna 5
            .Text = "Descanso" 'cabecalho
            .Col = 6 'seta a coluna 6
            .Text = "Horas Dia" 'cabecalho
            .Col = 7 'seta a coluna 7
            .Text = "Minutos Dia" 'cabecalho
        End With

        Call sMostraGrid()

    End Sub

    ''' <summary>
    ''' Hourglass shown while the default form instance in My.Forms is set to Nothing, so the next
    ''' use of f76HorarioVariavel creates a fresh form; On Error Resume Next keeps any error there
    ''' from blocking the unload.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload
        On Error Resume Next

        Me.MousePointer = 11
        My.Forms.f76HorarioVariavel = Nothing
        Me.MousePointer = 0

    End Sub

    ''' <summary>
    ''' Column 0 of the clicked row holds the day label; an empty label means a filler row with no
    ''' record, so toolbar button 7 is clicked instead of selecting anything.
    ''' </summary>
    Private Sub grCot_Click() Handles grCot.Click
        With grCot
            .Col = 0
            If Trim(.Text) = "" Then
                CRTBAR1.CR_ClicaBotao(7)
                Exit Sub
            End If

            ' Highlights the row and extends the selection from column 0 to column 6, and records
            ' the day number, for example "Dia Variável 12" gives liDiaSemana = 12.
            .HighLight = 1 'flexHighlightAlways 'destaca linha selecionada
            liDiaSemana = fDiaSemana(.Text)
            .ColSel = 6

            ' Sets the toolbar state for a selected row.
            CRTBAR1.CR_SetBarra("2112101")

        End With
    End Sub


    ''' <summary>
    ''' Same row checks as the single click, but it then clicks toolbar button 4 directly instead of
    ''' only setting the toolbar state.
    ''' </summary>
    Private Sub grCot_DblClick() Handles grCot.DblClick
        With grCot
            .Col = 0
            If Trim(.Text) = "" Then
                CRTBAR1.CR_ClicaBotao(7)
                Exit Sub
            End If

            .HighLight = 1 'destaca linha selecionada
            liDiaSemana = fDiaSemana(.Text)
            .ColSel = 6

            CRTBAR1.CR_ClicaBotao(4)

        End With


    End Sub


    ''' <summary>
    ''' Linear search over combo indexes 1 to 30 for an exact text match; the result is 0 when
    ''' nothing matches, the same as the placeholder's index, so 0 means no day found.
    ''' </summary>
    Private Function fDiaSemana(pDiaExt As String) As Short
        On Error Resume Next
        Dim i As Short

        fDiaSemana = 0 'inicia a variável de retorno

        For i = 1 To 30 'varre as opções do combo
            If cbDiaSem.List(i) = pDiaExt Then 'procura o dia da semana
                fDiaSemana = i
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Rebuilds the grid from the database: setting Rows to 1 drops all earlier data rows, and
    ''' regrowing to the height-based count gives blank rows to fill.
    ''' </summary>
    Private Sub sMostraGrid()
        On Error GoTo L1

        Me.MousePointer = 11 'mousepointer=11(hourglass)
        With grCot
            .Rows = 1
            .Rows = .Height / 235
        End With

        SSTab1.Tab = 0


        Dim liLinha As Short
        With oHorarDia
            ' The record set is filtered by the current company and schedule code.
            .CodEmpresa = CR77Lib.P_EmpHorar
            .CodHorario = L_LIB.P_horCodHorario

            'define tipo de select - totalSet - todos os dados dos IFs
            .TotalSet = True

            ' After MontaSet, a nonzero Retorno means there is no record to show, so only the
            ' toolbar is set and the grid stays blank.
            Call .MontaSet()

            If .Retorno Then
                CRTBAR1.CR_SetBarra("1222201")
            Else
                ' Data starts at row 1 because row 0 holds the headers.
                liLinha = 1

                'varre o objeto
                Do While .Retorno = 0
                    'define a linha que vai receber o dado
                    grCot.Row = liLinha

                    'preenche coluna variável
                    grCot.Col = 0
                    grCot.ColAlignment(0) = 4
                    ' DiaSemana is used directly as the combo index, so day 3 shows "Dia Variável
                    ' 03".
                    grCot.Text = cbDiaSem.List(.DiaSemana)

                    'preenche coluna inicio T1
                    grCot.Col = 1
                    grCot.ColAlignment(1) = 4
                    ' The mask puts a colon before the last two digits, so a value of 830 shows as
                    ' 08:30 and 1745 as 17:45; the same mask is used for all four shift times.
                    grCot.Text = VBLibrary.VB6Methods.Format6(.HoraInicioTurno1, "0#\:0#", 0, 0)

                    'preenche coluna fim T1
                    grCot.Col = 2
                    grCot.ColAlignment(2) = 4
                    grCot.Text = VBLibrary.VB6Methods.Format6(.HoraFimTurno1, "0#\:0#", 0, 0)

                    'preenche coluna inicio T2
                    grCot.Col = 3
                    grCot.ColAlignment(3) = 4
                    grCot.Text = VBLibrary.VB6Methods.Format6(.HoraInicioTurno2, "0#\:0#", 0, 0)

                    'preenche coluna fim T2
                    grCot.Col = 4
                    grCot.ColAlignment(4) = 4
                    grCot.Text = VBLibrary.VB6Methods.Format6(.HoraFimTurno2, "0#\:0#", 0, 0)


                    'preenche coluna descanso
                    grCot.Col = 5
                    grCot.ColAlignment(5) = 4
                    ' Only a Descanso of 0 shows "Não"; any other value shows "Sim".
                    grCot.Text = If(.Descanso = 0, "Não", "Sim")

                    'preenche coluna horas dia
                    grCot.Col = 6
                    ' Alignment 7 right-aligns the numeric columns, while the text and time
                    ' columns use 4 (centered).
                    grCot.ColAlignment(6) = 7
                    ' Four decimals with a thousands separator, so 8.5 shows as 8.5000.
                    grCot.Text = VBLibrary.VB6Methods.Format6(.HorasDia, "#,##0.0000", 0, 0)

                    'preenche coluna duracao da jornada
                    grCot.Col = 7
                    grCot.ColAlignment(7) = 7
                    ' Column 7 receives ESdurJornada in the same four-decimal format.
                    grCot.Text = VBLibrary.VB6Methods.Format6(.ESdurJornada, "#,##0.0000", 0, 0)

                    'incrementa a linha
                    liLinha = liLinha + 1

                    'verifica se a linha não é maior que a última linha
                    If liLinha > grCot.Rows - 1 Then
                        'se for maior que a última linha, acrescenta mais 1 linha de grade(GRID)
                        grCot.Rows = liLinha + 1
                    End If

                    'le proximo
                    .LeProximo()
                Loop
                CRTBAR1.CR_SetBarra("1222201")
            End If
        End With

' Both the normal path and the error path end here, so the hourglass is always reset.
L0:
        Me.MousePointer = 0
        Exit Sub
' Errors go to the shared error display with the "Exibição da Tela" context, then Resume L0
' restores the pointer and leaves the grid partly filled.
L1:
        Dim scod As Short
        scod = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Exibição da Tela", 0)
        Resume L0
    End Sub

    ''' <summary>
    ''' While fLoading is set, changes come from code and are not flagged; otherwise the confirm
    ''' button is pushed down to mark a pending edit.
    ''' </summary>
    Private Sub opDiaDesc_Click(ByRef Index As Short)
        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBConfirma, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoStatusDOWN)
    End Sub

    ''' <summary>
    ''' Group 0 has no enabled or disabled boxes tied to it, so a click only flags the pending edit.
    ''' </summary>
    Private Sub opTpIntervaloAdc0_Click(ByRef Index As Short)
        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBConfirma, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoStatusDOWN)
    End Sub

    ''' <summary>
    ''' A double click clears the clicked option, which a single click on an option button cannot
    ''' do, so the interval can be left with no type.
    ''' </summary>
    Private Sub opTpIntervaloAdc0_DblClick(ByRef Index As Short)
        opTpIntervaloAdc0.Item(Index).Value = 0 'desmarca o controle de opção
    End Sub

    ''' <summary>
    ''' Option 0 selects a fixed interval: its start and end boxes are enabled and the variable
    ''' duration is cleared and disabled. Any other state, option 1 or none, clears and disables the
    ''' fixed boxes and enables the duration.
    ''' </summary>
    Private Sub opTpIntervaloAdc1_Click(ByRef Index As Short)
        If opTpIntervaloAdc1.Item(0).Value Then
            txeESTpIntervFx1Ini.Enabled = True
            txeESTpIntervFx1Fim.Enabled = True
            txESTpIntervVariavelDurAdc1.Text = ""
            txESTpIntervVariavelDurAdc1.Enabled = False
        Else
            txeESTpIntervFx1Ini.Text = ""
            txeESTpIntervFx1Fim.Text = ""
            txeESTpIntervFx1Ini.Enabled = False
            txeESTpIntervFx1Fim.Enabled = False
            txESTpIntervVariavelDurAdc1.Enabled = True
        End If

        ' The enable/disable step runs before this check, so the boxes match the option even while
        ' fLoading is set; only the pending-edit flag is skipped.
        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBConfirma, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoStatusDOWN)
    End Sub

    Private Sub opTpIntervaloAdc1_DblClick(ByRef Index As Short)
        opTpIntervaloAdc1.Item(Index).Value = 0 'desmarca o controle de opção
    End Sub

    ''' <summary>
    ''' Same fixed or variable switch for interval 2, with its own boxes.
    ''' </summary>
    Private Sub opTpIntervaloAdc2_Click(ByRef Index As Short)
        If opTpIntervaloAdc2.Item(0).Value Then
            txeESTpIntervFx2Ini.Enabled = True
            txeESTpIntervFx2Fim.Enabled = True
            txESTpIntervVariavelDurAdc2.Text = ""
            txESTpIntervVariavelDurAdc2.Enabled = False
        Else
            txeESTpIntervFx2Ini.Text = ""
            txeESTpIntervFx2Fim.Text = ""
            txeESTpIntervFx2Ini.Enabled = False
            txeESTpIntervFx2Fim.Enabled = False
            txESTpIntervVariavelDurAdc2.Enabled = True
        End If

        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBConfirma, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoStatusDOWN)
    End Sub

    Private Sub opTpIntervaloAdc2_DblClick(ByRef Index As Short)
        opTpIntervaloAdc2.Item(Index).Value = 0 'desmarca o controle de opção
    End Sub

    ''' <summary>
    ''' Same switch for interval 3.
    ''' </summary>
    Private Sub opTpIntervaloAdc3_Click(ByRef Index As Short)
        If opTpIntervaloAdc3.Item(0).Value Then
            txeESTpIntervFx3Ini.Enabled = True
            txeESTpIntervFx3Fim.Enabled = True
            txESTpIntervVariavelDurAdc3.Text = ""
            txESTpIntervVariavelDurAdc3.Enabled = False
        Else
            txeESTpIntervFx3Ini.Text = ""
            txeESTpIntervFx3Fim.Text = ""
            txeESTpIntervFx3Ini.Enabled = False
            txeESTpIntervFx3Fim.Enabled = False
            txESTpIntervVariavelDurAdc3.Enabled = True
        End If

        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBConfirma, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoStatusDOWN)
    End Sub

    Private Sub opTpIntervaloAdc3_DblClick(ByRef Index As Short)
        opTpIntervaloAdc3.Item(Index).Value = 0 'desmarca o controle de opção
    End Sub

    ''' <summary>
    ''' Same switch for interval 4.
    ''' </summary>
    Private Sub opTpIntervaloAdc4_Click(ByRef Index As Short)
        If opTpIntervaloAdc4.Item(0).Value Then
            txeESTpIntervFx4Ini.Enabled = True
            txeESTpIntervFx4Fim.Enabled = True
            txESTpIntervVariavelDurAdc4.Text = ""
            txESTpIntervVariavelDurAdc4.Enabled = False
        Else
            txeESTpIntervFx4Ini.Text = ""
            txeESTpIntervFx4Fim.Text = ""
            txeESTpIntervFx4Ini.Enabled = False
            txeESTpIntervFx4Fim.Enabled = False
            txESTpIntervVariavelDurAdc4.Enabled = True
        End If

        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBConfirma, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoStatusDOWN)
    End Sub

    Private Sub opTpIntervaloAdc4_DblClick(ByRef Index As Short)
        opTpIntervaloAdc4.Item(Index).Value = 0 'desmarca o controle de opção
    End Sub

    ''' <summary>
    ''' Same switch for interval 5.
    ''' </summary>
    Private Sub opTpIntervaloAdc5_Click(ByRef Index As Short)
        If opTpIntervaloAdc5.Item(0).Value Then
            txeESTpIntervFx5Ini.Enabled = True
            txeESTpIntervFx5Fim.Enabled = True
            txESTpIntervVariavelDurAdc5.Text = ""
            txESTpIntervVariavelDurAdc5.Enabled = False
        Else
            txeESTpIntervFx5Ini.Text = ""
            txeESTpIntervFx5Fim.Text = ""
            txeESTpIntervFx5Ini.Enabled = False
            txeESTpIntervFx5Fim.Enabled = False
            txESTpIntervVariavelDurAdc5.Enabled = True
        End If

        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBConfirma, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoStatusDOWN)
    End Sub

    Private Sub opTpIntervaloAdc5_DblClick(ByRef Index As Short)
        opTpIntervaloAdc5.Item(Index).Value = 0 'desmarca o controle de opção
    End Sub

    ''' <summary>
    ''' Same switch for interval 6.
    ''' </summary>
    Private Sub opTpIntervaloAdc6_Click(ByRef Index As Short)
        If opTpIntervaloAdc6.Item(0).Value Then
            txeESTpIntervFx6Ini.Enabled = True
            txeESTpIntervFx6Fim.Enabled = True
            txESTpIntervVariavelDurAdc6.Text = ""
            txESTpIntervVariavelDurAdc6.Enabled = False
        Else
            txeESTpIntervFx6Ini.Text = ""
            txeESTpIntervFx6Fim.Text = ""
            txeESTpIntervFx6Ini.Enabled = False
            txeESTpIntervFx6Fim.Enabled = False
            txESTpIntervVariavelDurAdc6.Enabled = True
        End If

        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBConfirma, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoStatusDOWN)
    End Sub

    Private Sub opTpIntervaloAdc6_DblClick(ByRef Index As Short)
        opTpIntervaloAdc6.Item(Index).Value = 0 'desmarca o controle de opção
    End Sub

    ''' <summary>
    ''' Same switch for interval 7.
    ''' </summary>
    Private Sub opTpIntervaloAdc7_Click(ByRef Index As Short)
        If opTpIntervaloAdc7.Item(0).Value Then
            txeESTpIntervFx7Ini.Enabled = True
            txeESTpIntervFx7Fim.Enabled = True
            txESTpIntervVariavelDurAdc7.Text = ""
            txESTpIntervVariavelDurAdc7.Enabled = False
        Else
            txeESTpIntervFx7Ini.Text = ""
            txeESTpIntervFx7Fim.Text = ""
            txeESTpIntervFx7Ini.Enabled = False
            txeESTpIntervFx7Fim.Enabled = False
            txESTpIntervVariavelDurAdc7.Enabled = True
        End If

        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBConfirma, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoStatusDOWN)
    End Sub

    Private Sub opTpIntervaloAdc7_DblClick(ByRef Index As Short)
        opTpIntervaloAdc7.Item(Index).Value = 0 'desmarca o controle de opção
    End Sub

    ''' <summary>
    ''' Same switch for interval 8.
    ''' </summary>
    Private Sub opTpIntervaloAdc8_Click(ByRef Index As Short)
        If opTpIntervaloAdc8.Item(0).Value Then
            txeESTpIntervFx8Ini.Enabled = True
            txeESTpIntervFx8Fim.Enabled = True
            txESTpIntervVariavelDurAdc8.Text = ""
            txESTpIntervVariavelDurAdc8.Enabled = False
        Else
            txeESTpIntervFx8Ini.Text = ""
            txeESTpIntervFx8Fim.Text = ""
            txeESTpIntervFx8Ini.Enabled = False
            txeESTpIntervFx8Fim.Enabled = False
            txESTpIntervVariavelDurAdc8.Enabled = True
        End If

        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBConfirma, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoStatusDOWN)
    End Sub

    ''' <summary>
    ''' Clears the double-clicked option of group 8, as for the other groups.
    ''' </summary>
    Private Sub opTpIntervaloAdc8_DblClick(ByRef Index As Short)
        opTpIntervaloAdc8.Item(Index).Value = 0 'desmarca o controle de opção
    End Sub

    ''' <summary>
    ''' Typing in a fixed interval box flags a pending edit unless fLoading is set; the other
    ''' fixed-interval Change handlers below follow the same rule.
    ''' </summary>
    Private Sub txeESTpIntervFx1Fim_Change() Handles txeESTpIntervFx1Fim.Change
        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBConfirma, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoStatusDOWN)
    End Sub

    ''' <summary>
    ''' Selects the whole text on focus so typing replaces the current time instead of inserting
    ''' into it.
    ''' </summary>
    Private Sub txeESTpIntervFx1Fim_GotFocus() Handles txeESTpIntervFx1Fim.GotFocus
        txeESTpIntervFx1Fim.SelStart = 0
        txeESTpIntervFx1Fim.SelLength = VBLibrary.VB6Methods.Len6(txeESTpIntervFx1Fim.Text)
    End Sub

    Private Sub txeESTpIntervFx1Ini_Change() Handles txeESTpIntervFx1Ini.Change
        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBConfirma, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoStatusDOWN)
    End Sub

    Private Sub txeESTpIntervFx1Ini_GotFocus() Handles txeESTpIntervFx1Ini.GotFocus
        txeESTpIntervFx1Ini.SelStart = 0
        txeESTpIntervFx1Ini.SelLength = VBLibrary.VB6Methods.Len6(txeESTpIntervFx1Ini.Text)
    End Sub

    Private Sub txeESTpIntervFx2Fim_Change() Handles txeESTpIntervFx2Fim.Change
        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBConfirma, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoStatusDOWN)
    End Sub

    Private Sub txeESTpIntervFx2Fim_GotFocus() Handles txeESTpIntervFx2Fim.GotFocus
        txeESTpIntervFx2Fim.SelStart = 0
        txeESTpIntervFx2Fim.SelLength = VBLibrary.VB6Methods.Len6(txeESTpIntervFx2Fim.Text)
    End Sub

    Private Sub txeESTpIntervFx2Ini_Change() Handles txeESTpIntervFx2Ini.Change
        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBConfirma, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoStatusDOWN)
    End Sub

    Private Sub txeESTpIntervFx2Ini_GotFocus() Handles txeESTpIntervFx2Ini.GotFocus
        txeESTpIntervFx2Ini.SelStart = 0
        txeESTpIntervFx2Ini.SelLength = VBLibrary.VB6Methods.Len6(txeESTpIntervFx2Ini.Text)
    End Sub

    Private Sub txeESTpIntervFx3Fim_Change() Handles txeESTpIntervFx3Fim.Change
        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBConfirma, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoStatusDOWN)
    End Sub

    Private Sub txeESTpIntervFx3Fim_GotFocus() Handles txeESTpIntervFx3Fim.GotFocus
        txeESTpIntervFx3Fim.SelStart = 0
        txeESTpIntervFx3Fim.SelLength = VBLibrary.VB6Methods.Len6(txeESTpIntervFx3Fim.Text)
    End Sub

    Private Sub txeESTpIntervFx3Ini_Change() Handles txeESTpIntervFx3Ini.Change
        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBConfirma, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoStatusDOWN)
    End Sub

    Private Sub txeESTpIntervFx3Ini_GotFocus() Handles txeESTpIntervFx3Ini.GotFocus
        txeESTpIntervFx3Ini.SelStart = 0
        txeESTpIntervFx3Ini.SelLength = VBLibrary.VB6Methods.Len6(txeESTpIntervFx3Ini.Text)
    End Sub

    ''' <summary>
    ''' Change handler for the end box of interval 4, with the same fLoading check.
    ''' </summary>
    Private Sub txeESTpIntervFx4Fim_Change() Handles txeESTpIntervFx4Fim.Change
        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBConfirma, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoStatusDOWN)
    End Sub

    ''' <summary>
    ''' Whole-text selection on focus for the end box of interval 4.
    ''' </summary>
    Private Sub txeESTpIntervFx4Fim_GotFocus() Handles txeESTpIntervFx4Fim.GotFocus
        txeESTpIntervFx4Fim.SelStart = 0
        txeESTpIntervFx4Fim.SelLength = VBLibrary.VB6Methods.Len6(txeESTpIntervFx4Fim.Text)
    End Sub

End Class
