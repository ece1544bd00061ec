Option Strict Off
Option Explicit On

Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Cadastros part 2: schedule groups, schedule tables, shifts, rosters and schedule history,
''' each opened from MDIPonto as a user does.
''' </summary>
Public Class CadastrosHorariosTests

    ' ---- the user's hands ----

    Private Shared Function Tela(Of T As Form)() As T
        ' Stays Nothing when no open form is of type T, which fails the Assert.NotNull below; when
        ' several are open, the last one in Application.OpenForms wins, because the loop
        ' overwrites it.
        Dim achada As T = Nothing
        Programa.Ui(Sub()
                        For Each f As Form In Application.OpenForms
                            If TypeOf f Is T Then achada = DirectCast(f, T)
                        Next
                    End Sub)
        Assert.NotNull(achada)
        Return achada
    End Function

    ' The main window with no screen open and the company 0001 chosen in its picker.
    Private Shared Function Inicia() As CtrPto.MDIPonto
        ' All MDI children are closed so a test never starts on a screen left open by an earlier
        ' one.
        Dim m = Programa.Principal()
        Programa.Ui(Sub()
                        For Each f In m.MdiChildren
                            f.Close()
                        Next
                    End Sub)
        ' The company is picked only when P_EmpHorar is empty; once a company is set, later calls
        ' keep it.
        If CtrPto.CR77Lib.P_EmpHorar = "" Then
            Programa.Ui(Sub()
                            ' Picks the first item whose text starts with "0001"; First throws
                            ' when the picker has no such item.
                            m.cbEmpresa.ListIndex = Enumerable.Range(0, m.cbEmpresa.Items.Count).First(Function(i) m.cbEmpresa.Items(i).ToString().StartsWith("0001"))
                            ' The private click handler is called through reflection after
                            ' ListIndex is set, so the choice is applied as a user's click would
                            ' apply it.
                            m.GetType().GetMethod("cbEmpresa_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(m, Nothing)
                        End Sub)
        End If
        Return m
    End Function

    ' A menu item of MDIPonto, through the handler its menu array reaches (mnuCadOpc, 1).
    Private Shared Sub Menu(ByVal arranjo As String, ByVal indice As Short)
        ' Inicia runs on every menu call, so any screen from before is closed before the new one
        ' opens.
        Dim m = Inicia()
        ' The handler name is the array name plus "_Click", with the index as its only argument;
        ' for example ("mnuCadOpc", 2) calls mnuCadOpc_Click(2). GetMethod returns Nothing for a
        ' wrong name, and Invoke then throws.
        Programa.Ui(Sub() m.GetType().GetMethod(arranjo & "_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(m, New Object() {indice}))
    End Sub

    ' A button of the screen's toolbar, pressed; it must be enabled.
    Private Shared Sub Botao(ByVal tela As Form, ByVal legenda As String)
        Programa.Ui(Sub()
                        ' CRTBAR1 is read late-bound with CallByName, so any screen with a member
                        ' of that name works without a shared type.
                        Dim barra As Control = CallByName(tela, "CRTBAR1", CallType.Get)
                        ' The button is found by its tooltip in the toolbar's first ToolStrip;
                        ' First throws when no button has that legend.
                        Dim b = barra.Controls.OfType(Of ToolStrip)().First().Items.OfType(Of ToolStripButton)().First(Function(i) i.ToolTipText = legenda)
                        ' Both Enabled and Visible are required, so pressing a button that the
                        ' screen's current mode hides or disables fails the test with the legend
                        ' in the message.
                        Assert.True(b.Enabled AndAlso b.Visible, legenda & " não está habilitado")
                        b.PerformClick()
                    End Sub)
    End Sub

    ' Clicks the first grid row whose cell in the column holds the text.
    Private Shared Sub ClicaLinha(ByVal grade As VBLibrary.VB6MSFlexGrid, ByVal codigo As String, Optional ByVal coluna As Integer = 0)
        Programa.Ui(Sub()
                        ' The cell value is joined to "" so an empty cell compares as "" instead
                        ' of Nothing; First throws when no row holds the code.
                        Dim linha As DataGridViewRow = CType(grade, DataGridView).Rows.Cast(Of DataGridViewRow)().First(Function(r) ("" & r.Cells(coluna).Value) = codigo)
                        ' Row and Col are set before the event so a handler that reads the grid's
                        ' current row sees the chosen line.
                        grade.Row = linha.Index
                        grade.Col = 0
                        ' OnCellClick is invoked through reflection on DataGridView, at column 0
                        ' of the row found, raising CellClick as a mouse click on that cell would.
                        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grade, New Object() {New DataGridViewCellEventArgs(0, linha.Index)})
                    End Sub)
    End Sub

    ' A control of the screen, clicked.
    Private Shared Sub Clica(ByVal controle As Control)
        ' Raising OnClick through reflection fires the Click handlers even on controls that have
        ' no PerformClick, such as the labels and buttons clicked below.
        Programa.Ui(Sub() GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(controle, New Object() {EventArgs.Empty}))
    End Sub

    Private Shared Function Linhas(ByVal grade As VBLibrary.VB6MSFlexGrid) As List(Of String)
        Dim lista As New List(Of String)
        Programa.Ui(Sub()
                        ' Only column 0 is collected, so callers can check just the codes or dates
                        ' shown there.
                        For Each r As DataGridViewRow In CType(grade, DataGridView).Rows
                            lista.Add("" & r.Cells(0).Value)
                        Next
                    End Sub)
        Return lista
    End Function

    ' ---- jobs ----

    <Fact>
    Public Sub Grupo_de_horarios_inclui_dois_e_edita()
        ' Both codes are removed first so Incluir does not meet rows from an earlier run.
        Programa.Sql("delete from RGL_GRUPO_HORARIO where CodGrupo in ('S14G1', 'S14G2')")
        Menu("mnuCadOpc", 1)
        Dim f = Tela(Of CtrPto.f76HorarioGrupo)()

        Botao(f, "Incluir")
        Programa.Ui(Sub()
                        f.txCodGrupo.Text = "S14G1"
                        f.txDenom.Text = "Grupo principal S14"
                        ' Hours are typed with a decimal comma; "220,00" is read back as 220 at
                        ' the first assertion.
                        f.txCHMes.Text = "220,00"
                        f.txCHSemana.Text = "44,00"
                        f.txCHDia.Text = "8,00"
                        f.txDiasValeTransp.Text = "22"
                    End Sub)
        Botao(f, "Salvar")
        Botao(f, "Incluir")
        Programa.Ui(Sub()
                        f.txCodGrupo.Text = "S14G2"
                        f.txDenom.Text = "Grupo vinculado S14"
                        ' The second group is unmarked as main and given S14G1 through lblGrupo,
                        ' which the third assertion reads back as CodGrpHorPrincipal.
                        f.chkIndGrpPrincipal.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
                        f.lblGrupo.Caption = "S14G1"
                    End Sub)
        Botao(f, "Salvar")

        Assert.Equal(220.0, CDbl(Valor("select CHMensal from RGL_GRUPO_HORARIO where CodGrupo = 'S14G1'")))
        ' S14G1 never touched chkIndGrpPrincipal, so the 1 stored is what Incluir left in the box.
        Assert.Equal(1, CInt(Valor("select IndGrpHorPrincipal from RGL_GRUPO_HORARIO where CodGrupo = 'S14G1'")))
        Assert.Equal("S14G1", Valor("select CodGrpHorPrincipal from RGL_GRUPO_HORARIO where CodGrupo = 'S14G2'"))
        Assert.Contains("S14G2", Linhas(f.grGrade))

        ' The row has to be selected before Editar, because the edit mode loads its fields from
        ' the chosen line, which the next assertion checks.
        ClicaLinha(f.grGrade, "S14G2")
        Botao(f, "Editar")
        Assert.Equal("Grupo vinculado S14", f.txDenom.Text)
        Programa.Ui(Sub() f.txDenom.Text = "Grupo vinculado editado")
        Botao(f, "Salvar")
        Assert.Equal("Grupo vinculado editado", Valor("select Descricao from RGL_GRUPO_HORARIO where CodGrupo = 'S14G2'"))

        ' The print goes to the report stand-in with the company's selection.
        Botao(f, "Imprimir")
        ' Every open form's text boxes are scanned for one whose text contains "raHrgr"; if none
        ' is found relatorio stays "" and Assert.Contains fails.
        Dim relatorio As String = ""
        Programa.Ui(Sub()
                        For Each r As Form In Application.OpenForms
                            For Each t In r.Controls.OfType(Of TextBox)()
                                If t.Text.Contains("raHrgr") Then relatorio = t.Text
                            Next
                        Next
                    End Sub)
        Assert.Contains("{RGL_GRUPO_HORARIO.CodEmpresa} = '0001'", relatorio)
        Botao(f, "Sair")
    End Sub

    <Fact>
    Public Sub Grupo_de_horarios_sem_descricao_e_recusado()
        Programa.Sql("delete from RGL_GRUPO_HORARIO where CodGrupo = 'S14G3'")
        Menu("mnuCadOpc", 1)
        Dim f = Tela(Of CtrPto.f76HorarioGrupo)()
        Botao(f, "Incluir")
        ' Messages are cleared after Incluir, so only what Salvar shows is checked.
        Programa.Mensagens.Clear()
        Programa.Ui(Sub()
                        f.txCodGrupo.Text = "S14G3"
                        f.txDenom.Text = ""
                        f.txCHDia.Text = "8,00"
                    End Sub)
        Botao(f, "Salvar")
        Programa.Espera(300)
        Assert.Contains("Informe a descrição.", Programa.Mensagens)
        ' A null value means no row was written for S14G3.
        Assert.Null(Valor("select CodGrupo from RGL_GRUPO_HORARIO where CodGrupo = 'S14G3'"))
        Botao(f, "Cancelar")
        Botao(f, "Sair")
    End Sub

    <Fact>
    Public Sub Calendario_do_grupo_grava_o_feriado_marcado()
        Programa.Sql("delete from RGL_GRUPO_HORARIO where CodGrupo = 'S14C'")
        ' Calendar rows of the group are cleared too, so the count below is exactly the one day
        ' saved here.
        Programa.Sql("delete from RGL_HORARIO_CALENDARIO where CodGrupo = 'S14C'")
        Menu("mnuCadOpc", 1)
        Dim f = Tela(Of CtrPto.f76HorarioGrupo)()
        Botao(f, "Incluir")
        Programa.Ui(Sub()
                        f.txCodGrupo.Text = "S14C"
                        f.txDenom.Text = "Grupo calendário S14"
                        f.txCHMes.Text = "220,00"
                        f.txCHSemana.Text = "44,00"
                        f.txCHDia.Text = "8,00"
                        f.txDiasValeTransp.Text = "22"
                        f.chkIndGrpPrincipal.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
                    End Sub)
        Botao(f, "Salvar")
        ' The group is chosen in the grid before cmdCalendario, so the calendar opens for S14C.
        ClicaLinha(f.grGrade, "S14C")
        Clica(f.cmdCalendario)
        Dim c = Tela(Of CtrPto.f76HorarioCalendario)()
        ' The day chosen on the calendar, marked a holiday.
        Programa.Ui(Sub()
                        ' Year, month and day set 10 Nov 2025; with optRep(1) chosen, cmdDiaOk
                        ' stores TipoOcorrencia 2 for that date, as asserted.
                        c.CRCalendar1.Ano = 2025
                        c.CRCalendar1.Mes = 11
                        c.CRCalendar1.Dia = 10
                        c.optRep(1).Value = True
                    End Sub)
        Clica(c.cmdDiaOk)
        Assert.Equal(2, CInt(Valor("select TipoOcorrencia from RGL_HORARIO_CALENDARIO where CodEmpresa = '0001' and CodGrupo = 'S14C' and Dia = '2025-11-10'")))
        ' count(*) is read with CLng and compared to 1L, a single row for the group.
        Assert.Equal(1L, CLng(Valor("select count(*) from RGL_HORARIO_CALENDARIO where CodGrupo = 'S14C'")))
        Botao(c, "Sair")
        Botao(f, "Sair")
    End Sub

    <Fact>
    Public Sub Quadro_de_horarios_inclui_dois_horarios_e_a_jornada_de_um_dia()
        Programa.Sql("delete from RGL_HORARIO where CodHorario in ('S14A', 'S14B')")
        ' Day rows are cleared along with the schedules so the ESdurJornada read later comes from
        ' this run.
        Programa.Sql("delete from RGL_HORARIO_DIA where CodHorario in ('S14A', 'S14B')")
        Menu("mnuCadOpc", 2)
        Dim f = Tela(Of CtrPto.f76HorarioCadastro)()

        ' Each pass presses Incluir, fills the fields and presses Salvar, so both schedules are
        ' saved separately.
        For Each h In New String() {"S14A", "S14B"}
            Botao(f, "Incluir")
            Programa.Ui(Sub()
                            f.txCodHorar.Text = h
                            f.txDenom.Text = "Horário " & h
                            f.txRegRevezamento.Text = "12x36"
                        End Sub)
            Botao(f, "Salvar")
        Next
        Assert.Equal("Horário S14B", Valor("select Descricao from RGL_HORARIO where CodHorario = 'S14B'"))
        Assert.Equal("12x36", Valor("select RegRevezamento from RGL_HORARIO where CodHorario = 'S14A'"))
        Assert.Contains("S14A", Linhas(f.grCot))

        ClicaLinha(f.grCot, "S14A")
        ' cmdJornadas opens the days screen for the schedule chosen in grCot just above.
        Programa.Ui(Sub() f.cmdJornadas.PerformClick())
        Dim j = Tela(Of CtrPto.f76HorarioJornadas)()
        Botao(j, "Incluir")
        Programa.Ui(Sub()
                        ' ListIndex 2 is what RGL_HORARIO_DIA stores as DiaSemana 2.
                        j.cbDiaSem.ListIndex = 2
                        ' Times are typed as four digits without a colon.
                        j.txeHoraInicT1.Text = "0800"
                        j.txeHoraFimT1.Text = "1200"
                        j.txeHoraInicT2.Text = "1300"
                        j.txeHoraFimT2.Text = "1700"
                        j.txHorasDia.Text = "8"
                        ' 480 is 8 hours of 60 minutes, matching txHorasDia; the saved row is read
                        ' back by schedule and day.
                        j.txESdurJornada.Text = "480"
                    End Sub)
        Botao(j, "Salvar")
        Assert.Equal(480, CInt(Valor("select ESdurJornada from RGL_HORARIO_DIA where CodHorario = 'S14A' and DiaSemana = 2")))
        Botao(j, "Sair")
        Botao(f, "Sair")
    End Sub

    <Fact>
    Public Sub Jornada_sem_dia_da_semana_e_recusada()
        Programa.Sql("delete from RGL_HORARIO where CodHorario = 'S14C'")
        ' The schedule is inserted straight into the table, with an empty CodGrupo, so this test
        ' needs no group screen.
        Programa.Sql("insert into RGL_HORARIO (CodEmpresa, CodHorario, CodGrupo, Descricao) values ('0001', 'S14C', '', 'Horário S14C')")
        Menu("mnuCadOpc", 2)
        Dim f = Tela(Of CtrPto.f76HorarioCadastro)()
        ClicaLinha(f.grCot, "S14C")
        Programa.Ui(Sub() f.cmdJornadas.PerformClick())
        Dim j = Tela(Of CtrPto.f76HorarioJornadas)()
        Botao(j, "Incluir")
        Programa.Mensagens.Clear()
        ' Only the hours are filled; leaving the day of the week unset is what draws the message.
        Programa.Ui(Sub() j.txHorasDia.Text = "8")
        Botao(j, "Salvar")
        Programa.Espera(300)
        Assert.Contains("Campo obrigatório não informado ou com valor inválido.", Programa.Mensagens)
        Assert.Null(Valor("select CodHorario from RGL_HORARIO_DIA where CodHorario = 'S14C'"))
        Botao(j, "Cancelar")
        Botao(j, "Sair")
        Botao(f, "Sair")
    End Sub

    <Fact>
    Public Sub Horarios_antigo_inclui_dois_horarios_e_a_jornada()
        ' Both the schedules and their journeys are cleared so the minute values read below are
        ' from this run.
        Programa.Sql("delete from CPA_HORARIO where CodHorario in ('S14A', 'S14B')")
        Programa.Sql("delete from CPA_HORARIO_JORNADA where CodHorario in ('S14A', 'S14B')")
        Menu("mnuCadOpc", 3)
        Dim f = Tela(Of CtrPto.f77CadHorario)()

        For Each h In New String() {"S14A", "S14B"}
            Botao(f, "Incluir")
            Programa.Ui(Sub()
                            f.txCodHorario.Text = h
                            ' "8,30" is saved as 510 minutes: the digits after the comma count
                            ' minutes, 8 × 60 + 30 = 510, not a decimal fraction.
                            f.txCHDia.Text = "8,30"
                            ' "24,00" becomes 1440, that is 24 × 60 minutes.
                            f.txDRSemanal.Text = "24,00"
                        End Sub)
            Botao(f, "Salvar")
        Next
        Assert.Equal(510, CInt(Valor("select CHDiaria from CPA_HORARIO where CodHorario = 'S14A'")))
        Assert.Equal(1440, CInt(Valor("select RepousoSemanal from CPA_HORARIO where CodHorario = 'S14B'")))
        Assert.Contains("S14B", Linhas(f.grGrid))

        ClicaLinha(f.grGrid, "S14A")
        ' Selecting the row loads the stored 510 back into the field as "8,30".
        Assert.Equal("8,30", f.txCHDia.Text)
        Botao(f, "Editar")
        Programa.Ui(Sub() f.cmdJornadas.PerformClick())
        Dim j = Tela(Of CtrPto.f77HorarioJornadasNew)()
        ' The first entry of List1 is selected, because Editar works on the chosen journey.
        Programa.Ui(Sub() j.List1.ListIndex = 0)
        Botao(j, "Editar")
        Programa.Ui(Sub()
                        ' Entry and exit times are typed as HHMM; "0800" is stored as 480 and
                        ' "1730" as 17 × 60 + 30 = 1050, as the two assertions below expect.
                        j.txNT1E.Text = "0800"
                        j.txNT1S.Text = "1200"
                        j.txNT2E.Text = "1300"
                        j.txNT2S.Text = "1730"
                    End Sub)
        Botao(j, "Salvar")
        Assert.Equal(480, CInt(Valor("select Turno1Inicio from CPA_HORARIO_JORNADA where CodHorario = 'S14A'")))
        Assert.Equal(1050, CInt(Valor("select Turno2Fim from CPA_HORARIO_JORNADA where CodHorario = 'S14A'")))
        Botao(j, "Sair")
        Botao(f, "Sair")
    End Sub

    <Fact>
    Public Sub Horario_antigo_sem_codigo_e_recusado()
        Menu("mnuCadOpc", 3)
        Dim f = Tela(Of CtrPto.f77CadHorario)()
        Botao(f, "Incluir")
        Programa.Mensagens.Clear()
        Programa.Ui(Sub() f.txCHDia.Text = "8,00")
        Botao(f, "Salvar")
        Programa.Espera(300)
        Assert.Contains("Informe o código do horário.", Programa.Mensagens)
        Botao(f, "Cancelar")
        Botao(f, "Sair")
    End Sub

    ' A person of company 0001 on the roster S14E, admitted on 04/05/2020 with schedule S14E1.
    Private Shared Sub CriaPessoaEscala()
        ' Each insert here is preceded by a delete of the same key, so runs can repeat without
        ' duplicate rows.
        Programa.Sql("delete from CPA_PESSOA where CodPessoa = 914001")
        Programa.Sql("delete from MATRICULA_EXTERNA where mteCodPessoa = 914001")
        ' CodEscala S14E is the value the history created at admission is expected to record, not
        ' the pffCodHorario S14E1 set below.
        Programa.Sql("insert into CPA_PESSOA (CodPessoa, Cracha, CodEscala, TipoHorario) values (914001, '914001', 'S14E', 1)")
        Programa.Sql("insert into MATRICULA_EXTERNA (mteCodEmpresa, mteCodPessoa, mteNroMatrExterno, mteNomeExtenso, mteUltSituacao) values ('0001', 914001, '914001', 'Pessoa S14', 1)")
        Programa.Sql("delete from PESSOA_PESS where pesCodPessoa = 914001")
        Programa.Sql("delete from PESSOA_FUNC where pfuCodPessoa = 914001")
        Programa.Sql("delete from PESSOA_FIS_FUNC where pffCodPessoa = 914001")
        Programa.Sql("insert into PESSOA_PESS (pesCodPessoa, pesNomeExtenso) values (914001, 'Pessoa S14')")
        ' The contract start 2020-05-04 is the date the admission history rows are expected to
        ' carry.
        Programa.Sql("insert into PESSOA_FUNC (pfuCodPessoa, pfuDtInicioContrato) values (914001, '2020-05-04')")
        ' S14E1 is the person's current schedule and S14 the union read back by the union history.
        Programa.Sql("insert into PESSOA_FIS_FUNC (pffCodPessoa, pffCodHorario, pffCodSindicato) values (914001, 'S14E1', 'S14')")
        Programa.Sql("delete from RGL_HORARIO where CodHorario = 'S14E1'")
        Programa.Sql("delete from CPA_HORARIO where CodHorario = 'S14E1'")
        Programa.Sql("insert into RGL_HORARIO (CodEmpresa, CodHorario, CodGrupo, Descricao) values ('0001', 'S14E1', 'S14G1', 'Turno S14')")
        ' TipoCiclo 0 is stored for S14E1 in the older schedule table as well as in RGL_HORARIO
        ' above.
        Programa.Sql("insert into CPA_HORARIO (CodEmpHorario, CodHorario, TipoCiclo) values ('0001', 'S14E1', 0)")
    End Sub

    <Fact>
    Public Sub Escala_por_turma_grava_os_dias_escalados()
        CriaPessoaEscala()
        Programa.Sql("delete from CPA_ESCALA where CodEscala = 'S14E'")
        Programa.Sql("delete from CPA_ESCALA_PADRAO where CodEscala = 'S14E'")
        ' Detail rows are keyed by badge, so the person's rows are cleared through Cracha
        ' '914001'.
        Programa.Sql("delete from CPA_ESCALA_DETALHE where Cracha = '914001'")
        Menu("mnuOperOpc", 10)
        Dim f = Tela(Of CtrPto.f77CadEscalaNew2)()
        Botao(f, "Cancelar")
        Botao(f, "Incluir")
        Dim t = Tela(Of CtrPto.f77EscalaPorTurmaNew)()
        Programa.Ui(Sub()
                        t.txCompetencia.Text = "202401"
                        ' Setting Text does not raise LostFocus, so the handler is called directly
                        ' to apply the competence as leaving the field would.
                        t.txCompetencia_LostFocus()
                        t.txCodEscala.Text = "S14E"
                        t.txDescricao.Text = "Escala S14"
                    End Sub)
        ' GridHorario holds the schedule code in column 1, hence the column argument.
        ClicaLinha(t.GridHorario, "S14E1", 1)
        ' Days 1 and 2 are clicked and 3 is not; that gives two CPA_ESCALA_PADRAO rows, two detail
        ' rows for the person, and captions on labels 1 and 2 only when the roster is reopened.
        Clica(t.lblHorario(1))
        Clica(t.lblHorario(2))
        Programa.Ui(Sub() t.cmdProcessa.PerformClick())
        Assert.Equal("Escala S14", Valor("select Descricao from CPA_ESCALA where CodEscala = 'S14E' and Competencia = 202401"))
        Assert.Equal(2, CInt(Valor("select count(*) from CPA_ESCALA_PADRAO where CodEscala = 'S14E' and CodHorario = 'S14E1'")))
        Assert.Equal(2, CInt(Valor("select count(*) from CPA_ESCALA_DETALHE where Cracha = '914001' and CodHorario = 'S14E1' and Competencia = 202401")))

        ' "Escala Padrão Cadastrada" of the roster chosen in the list shows the stored days, locked.
        Programa.Ui(Sub() t.Close())
        Botao(f, "Cancelar")
        ' The list also holds the roster code in column 1.
        ClicaLinha(f.grGrid, "S14E", 1)
        Botao(f, "Editar")
        Clica(f.cmdPadrao)
        Programa.Espera()
        t = Tela(Of CtrPto.f77EscalaPorTurmaNew)()
        Programa.Ui(Sub()
                        ' The reopened screen must be visible with frEscala disabled, so the
                        ' stored days are shown but cannot be changed.
                        Assert.True(t.Visible AndAlso Not t.frEscala.Enabled)
                        ' Labels 1 to 3 are mapped to whether their caption is non-empty and
                        ' compared in order.
                        Assert.Equal({True, True, False}, {1, 2, 3}.Select(Function(x) t.lblHorario(x).Caption <> "").ToArray())
                    End Sub)
    End Sub

    <Fact>
    Public Sub Escala_sem_codigo_e_recusada()
        CriaPessoaEscala()
        Menu("mnuOperOpc", 10)
        Dim f = Tela(Of CtrPto.f77CadEscalaNew2)()
        Botao(f, "Cancelar")
        Botao(f, "Incluir")
        Dim t = Tela(Of CtrPto.f77EscalaPorTurmaNew)()
        Programa.Mensagens.Clear()
        Programa.Ui(Sub()
                        t.txCompetencia.Text = "202402"
                        t.txCompetencia_LostFocus()
                        ' The code is cleared explicitly; the last assertion checks that no row
                        ' with an empty code was stored for 202402.
                        t.txCodEscala.Text = ""
                    End Sub)
        Programa.Ui(Sub() t.cmdProcessa.PerformClick())
        Programa.Espera(300)
        Assert.Contains("Informe o Código da escala", Programa.Mensagens)
        Assert.Null(Valor("select CodEscala from CPA_ESCALA where CodEscala = '' and Competencia = 202402"))
    End Sub

    <Fact>
    Public Sub Historico_de_horarios_inclui_duas_alteracoes_da_pessoa()
        CriaPessoaEscala()
        Programa.Sql("delete from RGL_HISTORICO_HORARIO where CodPessoa = 914001")
        Menu("mnuOperOpc", 12)
        Dim f = Tela(Of CtrPto.f77CadHistoricoHorario)()
        ' The person is chosen on the matrícula control before Incluir, so each history row is
        ' saved for 914001.
        Programa.Ui(Sub() f.CRMATR1.CR_SetPessoa(914001))
        ' Dates are typed as dd/MM/yyyy; "01/03/2024" is found in the table as '2024-03-01'.
        For Each d In New String() {"01/02/2024", "01/03/2024"}
            Botao(f, "Incluir")
            Programa.Ui(Sub()
                            f.txDataAlteracao.Text = d
                            f.txCodHorario.Text = "S14E1"
                            f.txObservacao.Text = "Troca " & d
                        End Sub)
            Botao(f, "Salvar")
        Next
        Assert.Equal(2, CInt(Valor("select count(*) from RGL_HISTORICO_HORARIO where CodPessoa = 914001 and CodHorario = 'S14E1'")))
        Assert.Equal("Troca 01/03/2024", Valor("select Observacao from RGL_HISTORICO_HORARIO where CodPessoa = 914001 and DataAlteracao = '2024-03-01'"))
        ' The grid lists the dates in column 0 as typed.
        Assert.Contains("01/02/2024", Linhas(f.grGrid))
        Botao(f, "Sair")
    End Sub

    <Fact>
    Public Sub Historico_sem_data_e_recusado()
        CriaPessoaEscala()
        Programa.Sql("delete from RGL_HISTORICO_HORARIO where CodPessoa = 914001")
        Menu("mnuOperOpc", 12)
        Dim f = Tela(Of CtrPto.f77CadHistoricoHorario)()
        Programa.Ui(Sub() f.CRMATR1.CR_SetPessoa(914001))
        Botao(f, "Incluir")
        Programa.Mensagens.Clear()
        Programa.Ui(Sub()
                        f.txCodHorario.Text = "S14E1"
                        f.txObservacao.Text = "Sem data"
                    End Sub)
        Botao(f, "Salvar")
        Programa.Espera(300)
        Assert.Contains("Informe a data do histórico", Programa.Mensagens)
        Assert.Null(Valor("select CodPessoa from RGL_HISTORICO_HORARIO where CodPessoa = 914001"))
        Botao(f, "Sair")
    End Sub

    <Fact>
    Public Sub Cria_historico_da_admissao_com_o_horario_e_o_sindicato_atuais()
        CriaPessoaEscala()
        Programa.Sql("delete from RGL_HISTORICO_HORARIO where CodPessoa = 914001")
        Programa.Sql("delete from RGL_HISTORICO_SINDICATO where CodPessoa = 914001")
        ' An earlier history row dated 2019 with schedule ANT is there before the screen runs.
        Programa.Sql("insert into RGL_HISTORICO_HORARIO (CodPessoa, DataAlteracao, CodHorario, TipoHorario) values (914001, '2019-01-01', 'ANT', 0)")
        Menu("mnuUtilOpc", 7)
        Dim f = Tela(Of CtrPto.f77CriaHistorico)()

        ' A person who has a history keeps it unless the screen is told to clear it.
        Programa.Ui(Sub() f.cmdCria.PerformClick())
        Assert.Equal("ANT", Valor("select CodHorario from RGL_HISTORICO_HORARIO where CodPessoa = 914001"))
        Programa.Ui(Sub()
                        ' With chkMandatorio checked, cmdCria replaces the history: the count is
                        ' 1, dated 2020-05-04 from PESSOA_FUNC, and cmdCriaSind writes the union
                        ' S14 for the same date.
                        f.chkMandatorio.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
                        f.cmdCria.PerformClick()
                        f.cmdCriaSind.PerformClick()
                    End Sub)
        Assert.Equal(1, CInt(Valor("select count(*) from RGL_HISTORICO_HORARIO where CodPessoa = 914001")))
        Assert.Equal("S14E", Valor("select CodHorario from RGL_HISTORICO_HORARIO where CodPessoa = 914001 and DataAlteracao = '2020-05-04'"))
        Assert.Equal("S14", Valor("select CodSindicato from RGL_HISTORICO_SINDICATO where CodPessoa = 914001 and DataAlteracao = '2020-05-04'"))
        Botao(f, "Sair")
    End Sub

    <Fact>
    Public Sub Troca_de_horario_grava_o_historico_e_o_horario_da_pessoa()
        CriaPessoaEscala()
        ' The current schedule is set to S14A so the change to S14E1 can be seen in
        ' PESSOA_FIS_FUNC.
        Programa.Sql("update PESSOA_FIS_FUNC set pffCodHorario = 'S14A' where pffCodPessoa = 914001")
        Programa.Sql("delete from RGL_HISTORICO_HORARIO where CodPessoa = 914001")
        Menu("mnuOperOpc", 17)
        Dim f = Tela(Of CtrPto.F77TrocaHorario)()
        Programa.Ui(Sub()
                        f.txCodHorario.Text = "S14E1"
                        f.optHorario(0).Value = True
                        ' The date is typed as ddMMyyyy digits; "01042024" is stored as
                        ' 2024-04-01.
                        f.txDataAlteracao.Text = "01042024"
                        f.txObservacao.Text = "Troca S14"
                        ' Tab 4 is shown before the person is picked from lstColab by the entry
                        ' that ends in 914001; First throws if the person is not listed.
                        f.SSTab.Tab = 4
                        f.lstColab.Selected(Enumerable.Range(0, f.lstColab.ListCount).First(Function(i) f.lstColab.List(i).EndsWith("914001"))) = True
                    End Sub)
        Botao(f, "Salvar")
        Assert.Equal("S14E1", Valor("select CodHorario from RGL_HISTORICO_HORARIO where CodPessoa = 914001 and DataAlteracao = '2024-04-01'"))
        Assert.Equal("S14E1", Valor("select pffCodHorario from PESSOA_FIS_FUNC where pffCodPessoa = 914001"))
        Botao(f, "Sair")
    End Sub

    <Fact>
    Public Sub Troca_de_horario_sem_horario_e_recusada()
        CriaPessoaEscala()
        Programa.Sql("delete from RGL_HISTORICO_HORARIO where CodPessoa = 914001")
        Menu("mnuOperOpc", 17)
        Dim f = Tela(Of CtrPto.F77TrocaHorario)()
        Programa.Mensagens.Clear()
        ' Only the date is filled, so the missing schedule code draws the message.
        Programa.Ui(Sub() f.txDataAlteracao.Text = "01042024")
        Botao(f, "Salvar")
        Programa.Espera(300)
        Assert.Contains("Informe o código do horário.", Programa.Mensagens)
        Assert.Null(Valor("select CodPessoa from RGL_HISTORICO_HORARIO where CodPessoa = 914001"))
        Botao(f, "Sair")
    End Sub

    <Fact>
    Public Sub Dia_ponte_gera_o_dia_e_o_periodo_de_compensacao_da_pessoa()
        CriaPessoaEscala()
        Programa.Sql("delete from CPA_HORARIO_JORNADA where CodHorario = 'S14E1'")
        ' The journey 480 to 720 and 780 to 1020 is 240 + 240 = 480 minutes, the HorasDebito
        ' expected for the bridge day.
        Programa.Sql("insert into CPA_HORARIO_JORNADA (CodEmpHorario, CodHorario, Ciclo, DiaSemana, Turno1Inicio, Turno1Fim, Turno2Inicio, Turno2Fim, Folga) values ('0001', 'S14E1', 1, 0, 480, 720, 780, 1020, 0)")
        Programa.Sql("delete from CPA_DIA_PONTE where CodPessoa = 914001")
        Menu("mnuCadOpc", 12)
        Dim f = Tela(Of CtrPto.f77CadDiaPonte)()
        Botao(f, "Incluir")
        Dim g = Tela(Of CtrPto.F77DiaPonte)()
        Programa.Ui(Sub()
                        ' Bridge day 02/01/2024, compensated from 01/02 to 29/02/2024, a valid
                        ' date since 2024 is a leap year; txValor 60 is stored as Horas 60.
                        g.txDiaPonte.Text = "02012024"
                        g.txInicio.Text = "01022024"
                        g.txFim.Text = "29022024"
                        g.txValor.Text = "60"
                        g.SSTab.Tab = 4
                        g.lstColab.Selected(Enumerable.Range(0, g.lstColab.ListCount).First(Function(i) g.lstColab.List(i).EndsWith("914001"))) = True
                    End Sub)
        Botao(g, "Salvar")
        Assert.Equal(480, CInt(Valor("select HorasDebito from CPA_DIA_PONTE where CodPessoa = 914001 and DataPte = '2024-01-02'")))
        Assert.Equal(60, CInt(Valor("select Horas from CPA_DIA_PONTE where CodPessoa = 914001 and DataPte = '2024-01-02'")))
        Botao(g, "Sair")
        Botao(f, "Sair")
    End Sub

    <Fact>
    Public Sub Dia_ponte_sem_data_e_recusado()
        CriaPessoaEscala()
        Programa.Sql("delete from CPA_DIA_PONTE where CodPessoa = 914001")
        Menu("mnuCadOpc", 12)
        Dim f = Tela(Of CtrPto.f77CadDiaPonte)()
        Botao(f, "Incluir")
        Dim g = Tela(Of CtrPto.F77DiaPonte)()
        Programa.Mensagens.Clear()
        ' Only the value is filled; the empty dates draw "Data inválida.".
        Programa.Ui(Sub() g.txValor.Text = "60")
        Botao(g, "Salvar")
        Programa.Espera(300)
        Assert.Contains("Data inválida.", Programa.Mensagens)
        Assert.Null(Valor("select CodPessoa from CPA_DIA_PONTE where CodPessoa = 914001"))
        Botao(g, "Sair")
        Botao(f, "Sair")
    End Sub

    ' Controle de pessoa opens the schedule change with the person and the current schedule.
    Private Shared Function AlteraHorario() As CtrPto.f77AlteraHorario
        Dim f As CtrPto.f77AlteraHorario = Nothing
        ' Inicia opens the main window and sets the company before the screen is created on its
        ' own, without a menu.
        Inicia()
        Programa.Ui(Sub()
                        f = New CtrPto.f77AlteraHorario
                        ' All properties are set before Exibe, with Matricula and IUP both 914001
                        ' and S14E1 as the current schedule.
                        f.Matricula = 914001
                        f.IUP = 914001
                        f.Nome = "Pessoa S14"
                        f.CodHorario = "S14E1"
                        f.Descricao = "Turno S14"
                        f.Exibe()
                    End Sub)
        Return f
    End Function

    <Fact>
    Public Sub Alteracao_de_horario_da_pessoa_grava_a_troca_e_o_retorno()
        CriaPessoaEscala()
        Programa.Sql("delete from RGL_HISTORICO_HORARIO where CodPessoa = 914001")
        Dim f = AlteraHorario()
        Programa.Ui(Sub()
                        f.txCodHorario.Text = "S14A"
                        f.txDataAlteracao.Text = "01052024"
                        ' The return date yields a second history row on 2024-06-01 that goes back
                        ' to S14E1, the CodHorario given in AlteraHorario.
                        f.txDataRetorno.Text = "01062024"
                    End Sub)
        Botao(f, "Salvar")
        Assert.Equal("S14A", Valor("select CodHorario from RGL_HISTORICO_HORARIO where CodPessoa = 914001 and DataAlteracao = '2024-05-01'"))
        Assert.Equal("S14E1", Valor("select CodHorario from RGL_HISTORICO_HORARIO where CodPessoa = 914001 and DataAlteracao = '2024-06-01'"))
    End Sub

    <Fact>
    Public Sub Alteracao_de_horario_sem_data_e_recusada()
        CriaPessoaEscala()
        Programa.Sql("delete from RGL_HISTORICO_HORARIO where CodPessoa = 914001")
        Dim f = AlteraHorario()
        Programa.Mensagens.Clear()
        ' The date is cleared, leaving the rest as AlteraHorario set it.
        Programa.Ui(Sub() f.txDataAlteracao.Text = "")
        Botao(f, "Salvar")
        Programa.Espera(300)
        Assert.Contains("Data inválida.", Programa.Mensagens)
        Assert.Null(Valor("select CodPessoa from RGL_HISTORICO_HORARIO where CodPessoa = 914001"))
        Botao(f, "Sair")
    End Sub

    ' The cycle screen of a two-week schedule, opened from Horários (antigo).
    Private Shared Function IniCiclo() As CtrPto.f77IniCiclo
        Programa.Sql("delete from RGL_HORARIO where CodHorario = 'S14F'")
        Programa.Sql("delete from CPA_HORARIO where CodHorario = 'S14F'")
        Programa.Sql("delete from CPA_HORARIO_INICIO_CICLO where CodHorario = 'S14F'")
        Programa.Sql("insert into RGL_HORARIO (CodEmpresa, CodHorario, CodGrupo, Descricao) values ('0001', 'S14F', 'S14G1', 'Ciclo S14')")
        ' S14F gets TipoCiclo 2 and DiaSemanaInicioCiclo 1 in the older table; its old cycle
        ' starts are cleared above so each test starts with none.
        Programa.Sql("insert into CPA_HORARIO (CodEmpHorario, CodHorario, TipoCiclo, DiaSemanaInicioCiclo) values ('0001', 'S14F', 2, 1)")
        Menu("mnuCadOpc", 3)
        Dim f = Tela(Of CtrPto.f77CadHorario)()
        ClicaLinha(f.grGrid, "S14F")
        ' Editar is pressed before cmdCiclos, which then opens the cycle screen of the chosen
        ' schedule.
        Botao(f, "Editar")
        Programa.Ui(Sub() f.cmdCiclos.PerformClick())
        Dim c = Tela(Of CtrPto.f77IniCiclo)()
        ' Returned with Incluir already pressed, so callers only fill the competence and phase and
        ' press Salvar.
        Botao(c, "Incluir")
        Return c
    End Function

    <Fact>
    Public Sub Inicio_de_ciclo_grava_a_fase_da_competencia()
        Dim c = IniCiclo()
        Programa.Ui(Sub()
                        c.mskCompet.Text = "202401"
                        c.txCiclo.Text = "2"
                    End Sub)
        ' Resposta is set to Yes only around Salvar and put back to OK in Finally, so a failing
        ' save does not leave Yes for later tests.
        Programa.Resposta = DialogResult.Yes
        Try
            Botao(c, "Salvar")
        Finally
            Programa.Resposta = DialogResult.OK
        End Try
        Assert.Equal(2, CInt(Valor("select Ciclo from CPA_HORARIO_INICIO_CICLO where CodHorario = 'S14F' and Compet = 202401")))
        Botao(c, "Sair")
    End Sub

    <Fact>
    Public Sub Inicio_de_ciclo_fora_das_fases_e_recusado()
        Dim c = IniCiclo()
        Programa.Mensagens.Clear()
        Programa.Ui(Sub()
                        c.mskCompet.Text = "202401"
                        ' Phase 7 falls outside 1 to 5, so nothing is stored for S14F.
                        c.txCiclo.Text = "7"
                    End Sub)
        Botao(c, "Salvar")
        Programa.Espera(300)
        Assert.Contains("Os Ciclos devem estar entre 1 e 5", Programa.Mensagens)
        Assert.Null(Valor("select Ciclo from CPA_HORARIO_INICIO_CICLO where CodHorario = 'S14F'"))
        Botao(c, "Sair")
    End Sub

    <Fact>
    Public Sub Telas_dos_horarios_abrem_dos_seus_botoes()
        Programa.Sql("delete from RGL_HORARIO where CodHorario = 'S14D'")
        Programa.Sql("delete from CPA_HORARIO where CodHorario = 'S14D'")
        Programa.Sql("insert into RGL_HORARIO (CodEmpresa, CodHorario, CodGrupo, Descricao) values ('0001', 'S14D', 'S14G1', 'Horário S14D')")
        ' S14D is inserted in both tables so the new and the older schedule screens can each list
        ' it.
        Programa.Sql("insert into CPA_HORARIO (CodEmpHorario, CodHorario, TipoCiclo, IntervaloAdicional) values ('0001', 'S14D', 0, 1)")
        Menu("mnuCadOpc", 2)
        Dim f = Tela(Of CtrPto.f76HorarioCadastro)()
        ' Messages are cleared once here and checked empty at the end, so no screen opened along
        ' the chain may show one.
        Programa.Mensagens.Clear()
        ClicaLinha(f.grCot, "S14D")
        Clica(f.cmdVincRubr)
        ' Tela only asserts that the screen opened.
        Tela(Of CtrPto.f76HorarioComposicao)()
        Clica(f.cmdJornadas)
        Dim j = Tela(Of CtrPto.f76HorarioJornadas)()
        Clica(j.cmdVariavel)
        ' Leaving the variable-day screen keeps the schedule-days screen open.
        Botao(Tela(Of CtrPto.f76HorarioVariavel)(), "Sair")
        ' The days screen must still exist after the variable-day screen is left, as the comment
        ' above says.
        Programa.Ui(Sub() Assert.False(j.IsDisposed))
        Botao(j, "Imprimir")
        Tela(Of CtrPto.f76HorJornadaImp)()

        ' The second half goes through the older screen, which needs Editar before its journeys
        ' open.
        Menu("mnuCadOpc", 3)
        Dim h = Tela(Of CtrPto.f77CadHorario)()
        ClicaLinha(h.grGrid, "S14D")
        Botao(h, "Editar")
        Clica(h.cmdJornadas)
        Dim n = Tela(Of CtrPto.f77HorarioJornadasNew)()
        ' A journey has to be selected in List1 before cmdTolerancia opens f77HorarioNucleo.
        Programa.Ui(Sub() n.List1.ListIndex = 0)
        Clica(n.cmdTolerancia)
        Tela(Of CtrPto.f77HorarioNucleo)()
        Programa.Espera(300)
        Assert.Empty(Programa.Mensagens)
    End Sub

End Class
