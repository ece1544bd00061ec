Option Strict Off
Option Explicit On

Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' More reports on the two processed people of ProcessamentoTests (17001 day, 17002 night,
''' competence 2026/11): Frequência, Jornada, Audita abono, Marcações and Valorização de horas,
''' each opened from its MDIPonto menu item, filled and printed as a user does, with the helpers
''' of RelatoriosDadosTests.
''' </summary>
Public Class RelatoriosDados2Tests

    Private Const Dia As Integer = 17001
    Private Const Noite As Integer = 17002

    Private Shared Sub Metodo(ByVal tela As Form, ByVal nome As String)
        Programa.Ui(Sub() tela.GetType().GetMethod(nome, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(tela, Nothing))
    End Sub

    ' The rows of a query, one "a:b=c" or "a=b" a row, joined by spaces.
    Private Shared Function Linhas(ByVal sql As String) As String
        Dim rs = Programa.Sql(sql)
        Dim l As New List(Of String)
        Do Until rs.EOF
            Dim c As New List(Of String)
            For i = 0 To rs.Fields.Count - 1
                c.Add("" & rs.Fields(i).Value)
            Next
            l.Add(If(c.Count = 1, c(0), String.Join(":", c.Take(c.Count - 1)) & "=" & c.Last()))
            rs.MoveNext()
        Loop
        Return String.Join(" ", l)
    End Function

    ' Frequência (item 7) for 2026/11, the two people picked in the Colaboradores tab, grouped by
    ' Filial: CPA_REL_FICHAFREQ holds a row for each day of the period and person, with the day's
    ' absence, lateness or user occurrence (codes 1, 2, 6, 22, 23, 50 on). Every day is an absence
    ' (6) but the day person's late 2/11 (2, the first of its two codes: a 22 is added), overtime
    ' 4/11 and worked Sunday 8/11 (0, not counted), and the night person's night shift 2/11 and
    ' Sunday off 8/11 (0).
    <Fact>
    Public Sub FrequenciaDasDuasPessoas()
        RelatoriosDadosTests.Processa()
        Dim antes As Date = Now.AddSeconds(-1)
        Programa.Sql("insert into CPA_OCORRENCIA_PONTO (CodPessoa, Competencia, Indice, CodOcorrencia, ValorOcorrencia, Sindicato, TpPessoa) values (" & Dia & ", 202611, 2, 22, 10, '017', '01')")
        Try
            RelatoriosDadosTests.Menu(7)
            Dim t = RelatoriosDadosTests.Tela(Of CtrPto.F77RelFreq)()
            Programa.Ui(Sub()
                            t.mskCompetenciaIni.Text = "202611"
                            t.mskCompetenciaFim.Text = "202611"
                            t.SSTab.Tab = 2
                            For i = 0 To t.lstColab.ListCount - 1
                                Dim cod = Val(Strings.Right(t.lstColab.List(i), 8))
                                t.lstColab.Selected(i) = (cod = Dia Or cod = Noite)
                            Next
                            Assert.Equal(2, CInt(t.lstColab.SelCount))
                            t.optQbr(3).Value = True
                        End Sub)
            Imprime(t)
            Programa.Ui(Sub() t.Close())
        Finally
            Programa.Sql("delete from CPA_OCORRENCIA_PONTO where CodPessoa = " & Dia & " and CodOcorrencia = 22")
        End Try
        Dim texto As String = Registro(antes)
        Assert.Contains("Fórmula de seleção: {CPA_REL_FICHAFREQ.NroEstacao} = " & CtrPto.CR77LibLogin.HSIS.NroEstacao, texto)
        Assert.Contains("Fórmula 0: OptQbr = 3", texto)
        Dim est = " from CPA_REL_FICHAFREQ where NroEstacao = " & CtrPto.CR77LibLogin.HSIS.NroEstacao & " and CodPessoa in (" & Dia & ", " & Noite & ")"
        Assert.Equal("17001:202611=30 17002:202611=30", Linhas("select CodPessoa, Competencia, count(*)" & est & " group by CodPessoa, Competencia order by 1"))
        Assert.Equal("17001:2=2 17001:4=0 17001:8=0 17002:2=0 17002:8=0", Linhas("select CodPessoa, Indice, CodOcorrencia" & est & " and CodOcorrencia <> 6 order by 1, 2"))
    End Sub

    ' The branch (filial) of the two people and their lotação L17, in the registers where missing;
    ' the statements that take them away again.
    Private Shared Function Cadastros() As List(Of String)
        Dim apaga As New List(Of String)
        Dim rs = Programa.Sql("select distinct mteNroFilial from MATRICULA_EXTERNA where mteCodPessoa in (" & Dia & ", " & Noite & ")" &
                              " and not exists (select 1 from FILIAL where filCodEmpresa = '0001' and filNroFilial = mteNroFilial)")
        Do Until rs.EOF
            Programa.Sql("insert into FILIAL (filCodEmpresa, filNroFilial, filNomeFilial, filHabilitado) values ('0001', " & rs.Fields(0).Value & ", 'Filial " & rs.Fields(0).Value & "', 0)")
            apaga.Add("delete from FILIAL where filCodEmpresa = '0001' and filNroFilial = " & rs.Fields(0).Value)
            rs.MoveNext()
        Loop
        If Linhas("select 1 from LOTACAO where lotCodEmpresa = '0001' and lotCodLotacao = 'L17'") = "" Then
            Programa.Sql("insert into LOTACAO (lotCodEmpresa, lotCodLotacao, lotDenominacao, lotHabilitado, lotTipoLotacao) values ('0001', 'L17', 'Lotação 17', 0, 0)")
            apaga.Add("delete from LOTACAO where lotCodEmpresa = '0001' and lotCodLotacao = 'L17'")
        End If
        Return apaga
    End Function

    ' Marcações (item 11) for 2026/11 from 2/11 to 4/11, days inside the competence: the record
    ' selects the image of those days in the competence, for the company chosen.
    <Fact>
    Public Sub MarcacoesDeUmPeriodoDaCompetencia()
        RelatoriosDadosTests.Processa()
        Dim antes As Date = Now.AddSeconds(-1)
        RelatoriosDadosTests.Menu(11)
        Dim t = RelatoriosDadosTests.Tela(Of CtrPto.F77RelMarcacoes)()
        Programa.Ui(Sub() t.mskCompet.Text = "202611")
        Metodo(t, "mskCompet_LostFocus")
        Programa.Ui(Sub()
                        Assert.Equal("01/11/2026 30/11/2026", t.txDataInicial.FormattedText & " " & t.txDataFinal.FormattedText)
                        t.txDataInicial.Text = "02/11/2026"
                        t.txDataFinal.Text = "04/11/2026"
                    End Sub)
        Imprime(t)
        Programa.Ui(Sub() t.Close())
        Dim texto As String = Registro(antes)
        Assert.Contains("Fórmula de seleção: {CPA_IMAGEM_PONTO.Competencia} = 202611 AND  {CPA_IMAGEM_PONTO.DATAMARCADA} In Date(2026,11,2) To Date(2026,11,4)  and {MATRICULA_EXTERNA.MTECODEMPRESA} = '0001'", texto)
    End Sub

    ' Jornada (item 8) for 2026/11, the day schedule's end moved to 16:00 after processing: of the
    ' two people's days only the day person's 4/11 leaves more than 2h after the schedule (19:00,
    ' 3h), and the report keeps the hour past those 2h; the night shift ends on time and no two
    ' worked days follow each other, so no rest is short. The record selects the station's rows
    ' and gets the period and the lotação width.
    <Fact>
    Public Sub JornadaDasDuasPessoas()
        RelatoriosDadosTests.Processa()
        Dim apaga = Cadastros()
        Programa.Sql("update CPA_HORARIO_JORNADA set Turno2Fim = 960 where CodHorario = 'H17D'")
        Dim antes As Date = Now.AddSeconds(-1)
        Try
            RelatoriosDadosTests.Menu(8)
            Dim t = RelatoriosDadosTests.Tela(Of CtrPto.F77RelJornada)()
            Programa.Ui(Sub() t.mskCompet.Text = "202611")
            Imprime(t)
            Programa.Ui(Sub() t.Close())
        Finally
            Programa.Sql("update CPA_HORARIO_JORNADA set Turno2Fim = 1020 where CodHorario = 'H17D'")
            apaga.ForEach(Sub(c) Programa.Sql(c))
        End Try
        Dim texto As String = Registro(antes)
        Assert.Contains("Fórmula de seleção: {CPA_REL_JORNADA.NroEstacao} = " & CtrPto.CR77LibLogin.HSIS.NroEstacao & " AND {EMPRESA_DESCRITOR.dcrCodEmpLotac}={LOTACAO.lotCodEmpresa}", texto)
        Assert.Contains("Fórmula 1: Compet = 'Período: 01/11/2026 até 30/11/2026'", texto)
        Assert.Contains("Fórmula 2: NroPosLot = 17", texto)
        Assert.Equal("17001:202611:4:4:08:00:19:00:01:00=00:00", Linhas("select CodPessoa, Competencia, Indice, day(Data), HoraInicio, HoraPonto, Excesso, Jornada from CPA_REL_JORNADA where NroEstacao = " &
                                                                     CtrPto.CR77LibLogin.HSIS.NroEstacao & " and CodPessoa in (" & Dia & ", " & Noite & ")"))
    End Sub

    ' The excuse of the day person's absence of 3/11 (8h of occurrence 6 turned into 518), as the
    ' timecard screen records it in the excuse trail with the program's class.
    Private Shared Sub Abono()
        Programa.Sql("delete from CPA_AUDITA_ABONO where caaCodPessoa = " & Dia)
        Programa.Sql("delete from CPA_OCORRENCIA where Codigo in (518, 519)")
        Programa.Sql("insert into CPA_OCORRENCIA (Codigo, Sindicato, TpPessoa, Descricao, Habilitado) values (518, 'XXX', 'XX', 'Abono 518', 0), (519, 'XXX', 'XX', 'Abono 519', 0)")
        Dim filial = Linhas("select mteNroFilial from MATRICULA_EXTERNA where mteCodPessoa = " & Dia)
        Programa.Ui(Sub()
                        Dim a As New CtrPto.o77AuditaAbono With {
                            .CodEmpresa = "0001", .Filial = filial,
                            .DataOper = Today.ToString("dd/MM/yyyy"), .HoraOper = "10:00:00", .DataAbonada = "03/11/2026",
                            .Estacao = CtrPto.CR77LibLogin.HSIS.NroEstacao, .Competencia = 202611, .CodUser = CtrPto.CR77LibLogin.HSIS.UsrNome,
                            .Index = CtrPto.CR77Lib.oModObj.f77SequenciaGenerica("CPA_AUDITA_ABONO", "caaIndex"),
                            .CodPessoa = Dia, .TpPessAbonado = "01", .MatriculaAbonado = "17001", .NomeAbonado = "Pessoa 17001", .CodEmpLotac = "0001", .CodLotacao = "L17",
                            .CodOcorrOrig = 6, .DescOcorrOrig = "Falta", .CodSindOcorrOrig = "017", .CodTpPessOcorrOrig = "01",
                            .CodOcorrDest = 518, .DescOcorrDest = "Abono 518", .ValorHora = 480, .ValorHoraTexto = "08:00", .Justificativa = "Atestado"}
                        CtrPto.CR77LibLogin.SetaConexao(a.BDConexao)
                        a.BDClasse = CtrPto.CR77LibLogin.HSIS.BDClasse
                        a.Salva()
                    End Sub)
    End Sub

    ' The Audita abono screen (item 10) for 2026/11, its period filled from the competence, the
    ' user and the excusing occurrence 518 chosen; exporta ticks its export box.
    Private Shared Function AuditaAbono(ByVal exporta As Boolean) As Date
        Dim antes As Date = Now.AddSeconds(-1)
        RelatoriosDadosTests.Menu(10)
        Dim t = RelatoriosDadosTests.Tela(Of CtrPto.F77RelAuditaAbono)()
        Programa.Ui(Sub() t.mskCompet.Text = "202611")
        Metodo(t, "mskCompet_LostFocus")
        Programa.Ui(Sub()
                        t.cboUsers.Text = CtrPto.CR77LibLogin.HSIS.UsrNome
                        For i = 0 To t.lstOcorrDestino.ListCount - 1
                            t.lstOcorrDestino.Selected(i) = t.lstOcorrDestino.List(i).StartsWith("0518")
                        Next
                        t.chkExportacao.Value = If(exporta, 1, 0)
                    End Sub)
        Imprime(t)
        Programa.Ui(Sub() t.Close())
        Return antes
    End Function

    ' Audita abono printed: the record selects the company's excuses of the competence, to 518, by
    ' the user, abonadas in the period the competence gives.
    <Fact>
    Public Sub AuditaAbonoDaFaltaDaPessoaDoDia()
        RelatoriosDadosTests.Processa()
        Abono()
        Dim antes As Date
        Try
            antes = AuditaAbono(False)
        Finally
            Programa.Sql("delete from CPA_AUDITA_ABONO where caaCodPessoa = " & Dia)
            Programa.Sql("delete from CPA_OCORRENCIA where Codigo in (518, 519)")
        End Try
        Dim texto As String = Registro(antes)
        Assert.Contains("Fórmula de seleção: {CPA_AUDITA_ABONO.caaCodEmpresa} = '0001' AND {CPA_AUDITA_ABONO.caaCodOcorrDest} IN [518] AND {CPA_AUDITA_ABONO.caaCompetencia} = 202611" &
                        " AND {CPA_AUDITA_ABONO.caaCodUser} = '" & CtrPto.CR77LibLogin.HSIS.UsrNome & "' AND {CPA_AUDITA_ABONO.caaDataAbonada} >= cdate('01/11/2026') AND {CPA_AUDITA_ABONO.caaDataAbonada} <= cdate('30/11/2026')" & Environment.NewLine, texto)
    End Sub

    ' Audita abono exported: the file holds the excused day of the day person, its branch, the
    ' schedule planned (08:00 12:00 13:00 17:00), no punches, 08:00 excused from 6 to 518 and the
    ' user.
    <Fact>
    Public Sub AuditaAbonoExportaOsAbonosDoFiltro()
        RelatoriosDadosTests.Processa()
        Abono()
        Dim apaga = Cadastros()
        Dim antes As Date
        Try
            antes = AuditaAbono(True)
        Finally
            apaga.ForEach(Sub(c) Programa.Sql(c))
            Programa.Sql("delete from CPA_AUDITA_ABONO where caaCodPessoa = " & Dia)
            Programa.Sql("delete from CPA_OCORRENCIA where Codigo in (518, 519)")
        End Try
        Dim arq = IO.Directory.GetFiles(CtrPto.CR77LibLogin.HSIS.DiretorioTemp, "Abonos_202611_*.csv").Where(Function(f) IO.File.GetLastWriteTime(f) >= antes).SingleOrDefault()
        Assert.True(arq IsNot Nothing, String.Join(" | ", Programa.Mensagens))
        Dim conteudo = IO.File.ReadAllLines(arq)
        Dim filial = "Filial " & Linhas("select mteNroFilial from MATRICULA_EXTERNA where mteCodPessoa = " & Dia)
        Assert.Equal(New String() {"Relatorio de Ocorrências", "Filial;Matricula;Nome;Data;Jornada Prevista;Jornada Realizada;Total Ocorrência;Ocorrência;Tratativa da Ocorrência;Tratativa efetuada por",
                                   filial & ";17001;Pessoa 17001;03/11/2026;08:00 12:00 13:00 17:00;;08:00;6 Falta;518 Abono 518;" & CtrPto.CR77LibLogin.HSIS.UsrNome}, conteudo)
    End Sub

    ' Company 0001 picked again in the main window, so that its parameters are read anew.
    Private Shared Sub ReleParametros()
        Dim m = Programa.Principal()
        Programa.Ui(Sub()
                        m.cbEmpresa.ListIndex = Enumerable.Range(0, m.cbEmpresa.Items.Count).First(Function(i) m.cbEmpresa.Items(i).ToString().StartsWith("0001"))
                        m.GetType().GetMethod("cbEmpresa_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(m, Nothing)
                    End Sub)
    End Sub

    ' Valorização de horas (item 12) for 2026/11, lotação L17 chosen: the union 017 puts
    ' overtime (8) in the time bank at 50% and takes lateness (2) out of it, as the register of
    ' Valorização de horas saves them; the payroll of the bank (parameter 36) is open for 2026/11
    ' and holds no balance. The day person gets a row a day: 2/11 20 min out (-0.3333 h), 4/11
    ' 120 min in, 180 with the 50% (the balance 2.6667 h); the closing balance is 2h at 50% less
    ' 20 min, 2.6667 h. The night person's payroll pays 2h of the bank (rubric 9100), pinned to
    ' 15/11: -2 h.
    <Fact>
    Public Sub ValorizacaoDeHorasDaPessoaDoDia()
        RelatoriosDadosTests.Processa()
        Dim incluidas As List(Of Integer) = RelatoriosDadosTests.Ocorrencias()
        Dim apaga = Cadastros()
        Dim antes As Date = Now.AddSeconds(-1)
        Programa.Sql("delete from CPA_PARAMETRO where CodEmpresa = '0001' and Codigo in (36, 37, 38)")
        Programa.Sql("insert into CPA_PARAMETRO (CodEmpresa, Codigo, Descricao, Valor) values ('0001', 36, 'Folha do banco', 'BH17'), ('0001', 37, 'Saldo negativo', '9037'), ('0001', 38, 'Saldo positivo', '9038')")
        Programa.Sql("delete from PARAMCALC where pclCodEmpresa = '0001' and pclCodFolha = 'BH17'")
        Programa.Sql("insert into PARAMCALC (pclCodEmpresa, pclCodFolha, pclDataCompetencia, pclReserva) values ('0001', 'BH17', 202611, '1')")
        Programa.Sql("delete from CPA_OCORRENCIA_BH where Sindicato = '017'")
        Programa.Sql("insert into LOTACAO (lotCodEmpresa, lotCodLotacao, lotDenominacao, lotHabilitado, lotTipoLotacao) values ('0001', 'L18', 'Lotação 18', 0, 0)")
        Programa.Sql("insert into FICHAFINANC_HEADER (fihCodEmpresa, fihCodPessoa, fihDataCompet, fihTipoFolha, fihTipoFolhaSecund, fihCaracFolha, fihDtInicVigencia, fihCodLotacao, fihCodSindicato) values ('0001', " & Noite & ", 202611, '1', 'BH17', '1', '2026-11-01', 'L17', '017')")
        Programa.Sql("insert into FICHAFINANC_DETALHE (finCodPessoa, finCodigoRubrica, finValorReferencia, finDataCompet, finTipoFolha, finTipoFolhaSecund, finCaracFolha, finDtInicVigencia) values (" & Noite & ", 9100, 2, 202611, '1', 'BH17', '1', '2026-11-01')")
        Try
            ReleParametros()
            Programa.Ui(Sub()
                            Dim cad As New CtrPto.o77CadValorizacaoHoras With {.BDClasse = CtrPto.CR77LibLogin.HSIS.BDClasse}
                            CtrPto.CR77LibLogin.SetaConexao(cad.BDConexao)
                            cad.Salva(New CtrPto.o77ValorizacaoHoras With {.Sindicato = "017", .Codigo = 8, .SindicatoOcor = "017", .TpPessoa = "01", .Quantidade = 50, .Natureza = 1, .Pagamento = "9100"})
                            cad.Salva(New CtrPto.o77ValorizacaoHoras With {.Sindicato = "017", .Codigo = 2, .SindicatoOcor = "017", .TpPessoa = "01", .Natureza = 2})
                            ' The station's copy of the occurrences, as the main window builds it.
                            CtrPto.L_LIB.sGeraTabDetalhe(0)
                        End Sub)
            RelatoriosDadosTests.Menu(12)
            Dim t = RelatoriosDadosTests.Tela(Of CtrPto.F77RelValorizaHoras)()
            Metodo(t, "mskCompetIni_GotFocus")
            Programa.Ui(Sub()
                            t.mskCompetIni.Text = "202611"
                            t.mskCompetFim.Text = "202611"
                            For i = 0 To t.lstLotacao.ListCount - 1
                                t.lstLotacao.Selected(i) = t.lstLotacao.List(i).StartsWith("L17 ")
                            Next
                        End Sub)
            Imprime(t)
            Programa.Ui(Sub() t.Close())
        Finally
            apaga.ForEach(Sub(c) Programa.Sql(c))
            Programa.Sql("delete from LOTACAO where lotCodEmpresa = '0001' and lotCodLotacao = 'L18'")
            Programa.Sql("delete from CPA_PARAMETRO where CodEmpresa = '0001' and Codigo in (36, 37, 38)")
            Programa.Sql("delete from PARAMCALC where pclCodEmpresa = '0001' and pclCodFolha = 'BH17'")
            Programa.Sql("delete from CPA_OCORRENCIA_BH where Sindicato = '017'")
            Programa.Sql("delete from FICHAFINANC_HEADER where fihTipoFolhaSecund = 'BH17'")
            Programa.Sql("delete from FICHAFINANC_DETALHE where finTipoFolhaSecund = 'BH17'")
            If incluidas.Count > 0 Then Programa.Sql("delete from CPA_OCORRENCIA where Sindicato = 'XXX' and TpPessoa = 'XX' and Codigo in (" & String.Join(", ", incluidas) & ")")
            ReleParametros()
        End Try
        Dim texto As String = Registro(antes)
        Dim est = CtrPto.CR77LibLogin.HSIS.NroEstacao
        Assert.Contains("Fórmula de seleção: (isnull({CPA_VALORIZACAO_HORAS.NROESTACAO}) or {CPA_VALORIZACAO_HORAS.NROESTACAO} = " & est & ") and {CPA_VALORIZACAO_HORAS_COMP.NROESTACAO} = " & est &
                        " AND (isnull({CPA_VALORIZACAO_HORAS_SALDO.NroEstacao}) or {CPA_VALORIZACAO_HORAS_SALDO.NroEstacao} = " & est & ") and {CPA_PESSOA.VIP}=0 and {CPA_PESSOA.CRACHA}<>'0'" &
                        " and {PESSOA_FUNC.PFUCODLOTACAO} in ['L17']" & Environment.NewLine, texto)
        Assert.Contains("Fórmula 0: Competencia='2026/11 a 2026/11'", texto)
        Dim onde = " where NroEstacao = " & est & " and Origem = 1 and CodPessoa in (" & Dia & ", " & Noite & ")"
        Assert.Equal("17001:2:0:0:20:-0.3333=0.3333 17001:4:120:180:0:2.6667=0 17002:15:0:0:0:-2=", Linhas("select CodPessoa, day(DataMarcada), HorasOrig, BancoPOS, BancoNEG, round(ValorCent, 4), round(BancoNEGCent, 4) from CPA_VALORIZACAO_HORAS" & onde & " order by DataMarcada"))
        Assert.Equal("17001=2.6667 17002=-2", Linhas("select CodPessoa, round(SaldoFim, 4) from CPA_VALORIZACAO_HORAS_SALDO" & onde & " order by CodPessoa"))
        Assert.Equal("17001:0=0 17002:0=0", Linhas("select CodPessoa, Compensacao, CompensacaoCent from CPA_VALORIZACAO_HORAS_COMP" & onde & " order by CodPessoa"))
    End Sub

    ' ---- the rules these reports rest on ----

    ' The controls of a window, all levels down.
    Private Shared Function Controles(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(f) {f}.Concat(Controles(f)))
    End Function

    ' Jornada grouped by lotação with the sub-division picked in its list (PL1's Change): the
    ' lotação code is cut at the positions of the levels up to the one picked, 2 + 3. Both people
    ' hold job position C17, the one chosen of two; as customer CST0046 the day person's 1h of
    ' occurrence 58 on 4/11 goes to Aux1.
    <Fact>
    Public Sub JornadaPorSubdivisaoDaLotacao()
        RelatoriosDadosTests.Processa()
        Dim apaga = Cadastros()
        Programa.Sql("delete from ESTRUTURA_LOTACAO where eslLotacaoNroSeql in (1, 2)")
        Programa.Sql("insert into ESTRUTURA_LOTACAO (eslLotacaoNroSeql, eslLotacaoDenominacao, eslLotacaoNroPosicoes) values (1, 'Diretoria 17', 2), (2, 'Gerência 17', 3)")
        Programa.Sql("insert into CES_CARGO (CodEmpresa, CodCargo, Denominacao, Habilitado) values ('0001', 'C17', 'Cargo 17', 0), ('0001', 'C19', 'Cargo 19', 0)")
        Programa.Sql("update PESSOA_FIS_FUNC set pffCodCargo = 'C17' where pffCodPessoa in (" & Dia & ", " & Noite & ")")
        Programa.Sql("insert into CPA_OCORRENCIA_PONTO (CodPessoa, Competencia, Indice, CodOcorrencia, ValorOcorrencia, Sindicato, TpPessoa) values (" & Dia & ", 202611, 4, 58, 60, '017', '01')")
        CtrPto.CR77LibLogin.HSIS.CustomID = "CST0046"
        Dim antes As Date = Now.AddSeconds(-1)
        Try
            RelatoriosDadosTests.Menu(8)
            Dim t = RelatoriosDadosTests.Tela(Of CtrPto.F77RelJornada)()
            Programa.Ui(Sub()
                            t.mskCompet.Text = "202611"
                            t.optQbr(3).Value = True
                            For i = 0 To t.LstCargo.ListCount - 1
                                t.LstCargo.Selected(i) = t.LstCargo.List(i).StartsWith("C17 ")
                            Next
                            Dim relogio As New Timer With {.Interval = 50}
                            AddHandler relogio.Tick, Sub()
                                                         Dim lista = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Text = "Estrutura Lotação")
                                                         If lista Is Nothing Then Return
                                                         relogio.Stop()
                                                         Controles(lista).OfType(Of TextBox)().First().Text = "Gerência 17"
                                                         Controles(lista).OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                                                     End Sub
                            relogio.Start()
                            t.cmdPLst_000.Value = True
                            Assert.Equal("Gerência 17", t.txSubDvLot.Text)
                        End Sub)
            Imprime(t)
            Programa.Ui(Sub() t.Close())
        Finally
            CtrPto.CR77LibLogin.HSIS.CustomID = ""
            Programa.Sql("delete from CPA_OCORRENCIA_PONTO where CodPessoa = " & Dia & " and CodOcorrencia = 58")
            Programa.Sql("update PESSOA_FIS_FUNC set pffCodCargo = null where pffCodPessoa in (" & Dia & ", " & Noite & ")")
            Programa.Sql("delete from CES_CARGO where CodCargo in ('C17', 'C19')")
            apaga.ForEach(Sub(c) Programa.Sql(c))
            Programa.Sql("delete from ESTRUTURA_LOTACAO where eslLotacaoNroSeql in (1, 2)")
        End Try
        Dim texto As String = Registro(antes)
        Assert.Contains("Fórmula 0: OptQbr = 3", texto)
        Assert.Contains("Fórmula 2: NroPosLot = 5", texto)
        Assert.Equal("01:00", Linhas("select Aux1 from CPA_REL_JORNADA where NroEstacao = " & CtrPto.CR77LibLogin.HSIS.NroEstacao & " and CodPessoa = " & Dia))
    End Sub

    ' Jornada for a branch, or a job position, that nobody holds is refused with the screen's
    ' message, unprinted.
    <Theory>
    <InlineData("lstFilial", "0018")>
    <InlineData("LstCargo", "C18 ")>
    Public Sub JornadaDeFiltroSemNinguemRecusada(ByVal lista As String, ByVal item As String)
        RelatoriosDadosTests.Processa()
        Dim apaga = Cadastros()
        Programa.Sql("delete from FILIAL where filCodEmpresa = '0001' and filNroFilial = 18")
        Programa.Sql("insert into FILIAL (filCodEmpresa, filNroFilial, filNomeFilial, filHabilitado) values ('0001', 18, 'Filial 18', 0)")
        Programa.Sql("delete from CES_CARGO where CodEmpresa = '0001' and CodCargo in ('C18', 'C19')")
        Programa.Sql("insert into CES_CARGO (CodEmpresa, CodCargo, Denominacao, Habilitado) values ('0001', 'C18', 'Cargo 18', 0), ('0001', 'C19', 'Cargo 19', 0)")
        Dim antes As Date = Now
        Try
            RelatoriosDadosTests.Menu(8)
            Dim t = RelatoriosDadosTests.Tela(Of CtrPto.F77RelJornada)()
            Programa.Ui(Sub()
                            t.mskCompet.Text = "202611"
                            Dim l As Object = CallByName(t, lista, CallType.Get)
                            For i = 0 To l.ListCount - 1
                                l.Selected(i) = l.List(i).StartsWith(item)
                            Next
                        End Sub)
            Imprime(t)
            Programa.Ui(Sub() t.Close())
        Finally
            apaga.ForEach(Sub(c) Programa.Sql(c))
            Programa.Sql("delete from FILIAL where filCodEmpresa = '0001' and filNroFilial = 18")
            Programa.Sql("delete from CES_CARGO where CodEmpresa = '0001' and CodCargo in ('C18', 'C19')")
        End Try
        Assert.Contains("Nenhum Colaborador selecionado com os filtros Informados", Programa.Mensagens)
        Assert.Empty(IO.Directory.GetFiles(CtrPto.CR77LibLogin.HSIS.DiretorioTemp, "Relatorio_ptoExcJor_*.txt").Where(Function(f) IO.File.GetLastWriteTime(f) >= antes))
    End Sub

    ' Frequência from a later competence to an earlier one is refused with the screen's message.
    <Fact>
    Public Sub FrequenciaDeCompetenciasInvertidasRecusada()
        Dim antes As Date = Now
        RelatoriosDadosTests.Menu(7)
        Dim t = RelatoriosDadosTests.Tela(Of CtrPto.F77RelFreq)()
        Programa.Ui(Sub()
                        t.mskCompetenciaIni.Text = "202612"
                        t.mskCompetenciaFim.Text = "202611"
                    End Sub)
        Imprime(t)
        Programa.Ui(Sub() t.Close())
        Assert.Contains("Competência Inicial não pode ser maior que a Final.", Programa.Mensagens)
        Assert.Empty(IO.Directory.GetFiles(CtrPto.CR77LibLogin.HSIS.DiretorioTemp, "Relatorio_ptoFichaFreq_*.txt").Where(Function(f) IO.File.GetLastWriteTime(f) >= antes))
    End Sub

    ' Marcações from a day before the competence: the record selects the days alone, of whatever
    ' competence; a day that is no date is refused with the screen's message.
    <Fact>
    Public Sub MarcacoesForaDaCompetenciaEDataInvalida()
        Dim antes As Date = Now.AddSeconds(-1)
        RelatoriosDadosTests.Menu(11)
        Dim t = RelatoriosDadosTests.Tela(Of CtrPto.F77RelMarcacoes)()
        Programa.Ui(Sub()
                        t.mskCompet.Text = "202611"
                        t.txDataInicial.Text = "25/10/2026"
                        t.txDataFinal.Text = "04/11/2026"
                    End Sub)
        Imprime(t)
        Dim texto As String = Registro(antes)
        Assert.Contains("Fórmula de seleção:  {CPA_IMAGEM_PONTO.DATAMARCADA} In Date(2026,10,25) To Date(2026,11,4)  and {MATRICULA_EXTERNA.MTECODEMPRESA} = '0001'", texto)
        Programa.Mensagens.Clear()
        Programa.Ui(Sub() t.txDataFinal.Text = "31/11/2026")
        Imprime(t)
        Programa.Ui(Sub() t.Close())
        Assert.Contains("Data inválida.", Programa.Mensagens)
    End Sub

    ' Valorização de horas with no payroll of the time bank open for the final competence is
    ' refused with the screen's message, unprinted.
    <Fact>
    Public Sub ValorizacaoSemFolhaRecusada()
        Dim antes As Date = Now
        RelatoriosDadosTests.Menu(12)
        Dim t = RelatoriosDadosTests.Tela(Of CtrPto.F77RelValorizaHoras)()
        Programa.Ui(Sub()
                        t.mskCompetIni.Text = "202611"
                        t.mskCompetFim.Text = "202611"
                    End Sub)
        Imprime(t)
        Programa.Ui(Sub() t.Close())
        Assert.Contains("Folha não encontrada na Competência Final.", Programa.Mensagens)
        Assert.Empty(IO.Directory.GetFiles(CtrPto.CR77LibLogin.HSIS.DiretorioTemp, "Relatorio_ptoValorizacao_*.txt").Where(Function(f) IO.File.GetLastWriteTime(f) >= antes))
    End Sub

    ' Audita abono exported when no excuse fits the filters: the screen says so and writes no file.
    <Fact>
    Public Sub AuditaAbonoSemAbonosNaoExporta()
        Programa.Sql("delete from CPA_AUDITA_ABONO where caaCodPessoa = " & Dia)
        Dim antes As Date = Now
        AuditaAbono(True)
        Assert.Contains("Não existem registros com os filtros informados", Programa.Mensagens)
        Assert.Empty(IO.Directory.GetFiles(CtrPto.CR77LibLogin.HSIS.DiretorioTemp, "Abonos_202611_*.csv").Where(Function(f) IO.File.GetLastWriteTime(f) >= antes))
    End Sub

End Class
