Option Strict Off
Option Explicit On

Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Time bank on the two people of ProcessamentoTests (17001 day schedule, 17002
''' night schedule, competence 2026/11 processed from the processing screen). The balances come
''' from the payroll sheet 0917 (FICHAFINANC, which no part of this program writes: the test makes
''' it) and the realized hours from the competence's movement, which the Apuração do ponto counts
''' from the processed occurrences (occurrence 8, overtime, mapped to rubric 1704).
''' Parameters 36 to 40 as the parameter register stores them: sheet 0917 of the month before
''' (09171), 1701 balance -, 1702 balance +, 1703 realized -, 1704 realized +; and 29, the rubric
''' group 917 of the mirror's columns.
''' </summary>
Public Class BancoHorasTests

    Private Const Dia As Integer = 17001
    Private Const Noite As Integer = 17002

    Private Shared ReadOnly Parametros As New Dictionary(Of Integer, String) From {{29, "917"}, {36, "09171"}, {37, "1701"}, {38, "1702"}, {39, "1703"}, {40, "1704"}}

    ' ---- the data ----

    ' Sheet 0917 of 2026/10: 17001 holds 5.50 h positive balance (1702) and 9.00 of a rubric out of
    ' the time bank (1705); 17002 holds 1.25 h negative balance (1701). The mirror's rubric group 917.
    Private Shared Sub Folha()
        Programa.Sql("delete from TIPOFOLHA where tflCodFolha = '0917'")
        Programa.Sql("insert into TIPOFOLHA (tflCodEmpresa, tflCodFolha, tflDenominFolha, tflHabilitado) values ('0001', '0917', 'Folha 0917', 0)")
        Programa.Sql("delete from RUBRICA where rubCodigoRubrica between 1701 and 1705")
        For Each r In New String() {"1701, 'Saldo negativo'", "1702, 'Saldo positivo'", "1703, 'Realizado negativo'", "1704, 'Realizado positivo'", "1705, 'Salário'"}
            Programa.Sql("insert into RUBRICA (rubCodEmpresa, rubCodigoRubrica, rubDenominacao, rubHabilitada, rubTipo) values ('0001', " & r & ", 0, 'P')")
        Next
        Programa.Sql("delete from GRUPAMENTO where gsgCodGrupo = 917")
        Programa.Sql("insert into GRUPAMENTO (gsgCodGrupo, gsgCodSubGrupo, gsgDenomGrupamento, gsgCodEmpresa) values (917, 1, 'Banco de horas', '0001')")
        Programa.Sql("delete from FICHAFINANC_HEADER where fihTipoFolhaSecund = '0917'")
        Programa.Sql("delete from FICHAFINANC_DETALHE where finTipoFolhaSecund = '0917'")
        For Each p In New Integer() {Dia, Noite}
            Programa.Sql("insert into FICHAFINANC_HEADER (fihCodEmpresa, fihCodPessoa, fihDataCompet, fihTipoFolha, fihTipoFolhaSecund, fihCaracFolha, fihDtInicVigencia, fihDtFimVigencia, fihNroFilial, fihCodLotacao)" &
                         " values ('0001', " & p & ", 202610, '1', '0917', '1', '2026-10-01', '2026-10-31', 1, 'L17')")
        Next
        For Each d In New String() {Dia & ", 1702, 5.5, 0", Dia & ", 1705, 9, 1000", Noite & ", 1701, 1.25, 0"}
            Programa.Sql("insert into FICHAFINANC_DETALHE (finCodPessoa, finCodigoRubrica, finValorReferencia, finValor, finDataCompet, finTipoFolha, finTipoFolhaSecund, finCaracFolha, finDtInicVigencia)" &
                         " values (" & d & ", 202610, '1', '0917', '1', '2026-10-01')")
        Next
    End Sub

    Private Shared Function Valor(ByVal sql As String) As Object
        Dim rs = Programa.Sql(sql)
        If rs.EOF OrElse IsDBNull(rs.Fields(0).Value) Then Return Nothing
        Return rs.Fields(0).Value
    End Function

    ' Parameters 29 and 36 to 40 of company 0001 as the parameter register writes them (or none, with
    ' Nothing), read anew as the program does when the user picks the company. The values that
    ' were there are given back.
    Private Shared Function DefineParametros(ByVal valores As Dictionary(Of Integer, String)) As Dictionary(Of Integer, Object)
        Dim antes As New Dictionary(Of Integer, Object)
        For Each cod In Parametros.Keys
            antes(cod) = Valor("select Valor from CPA_PARAMETRO where CodEmpresa = '0001' and Codigo = " & cod)
            Programa.Sql("delete from CPA_PARAMETRO where CodEmpresa = '0001' and Codigo = " & cod)
            If valores IsNot Nothing AndAlso valores.ContainsKey(cod) AndAlso valores(cod) IsNot Nothing Then
                Programa.Sql("insert into CPA_PARAMETRO (CodEmpresa, Codigo, Descricao, Valor) values ('0001', " & cod & ", 'Banco de Horas', '" & valores(cod) & "')")
            End If
        Next
        Empresa()
        Return antes
    End Function

    Private Shared Sub Empresa()
        Dim m = Programa.Principal()
        Programa.Ui(Sub()
                        m.cbEmpresa.ListIndex = Enumerable.Range(0, m.cbEmpresa.Items.Count).First(Function(i) m.cbEmpresa.Items(i).ToString().StartsWith("0001"))
                        m.GetType().GetMethod("cbEmpresa_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(m, Nothing)
                    End Sub)
    End Sub

    ' The parameters given back, and the movement of rubric 1704 taken away.
    Private Shared Sub Restaura(ByVal antes As Dictionary(Of Integer, Object))
        Programa.Sql("delete from CPA_MOVIMENTO_APURADO where CodRubrica = 1704")
        Dim valores As New Dictionary(Of Integer, String)
        For Each par In antes
            valores(par.Key) = If(par.Value Is Nothing, Nothing, CStr(par.Value))
        Next
        DefineParametros(valores)
    End Sub

    ' The overtime occurrence (8) of the occurrence register mapped to rubric 1704, and the
    ' Apuração do ponto (Operações > Processos) of 17001 for 2026/11, which counts the movement of
    ' the processed occurrences. The register's row is given back after.
    Private Shared Sub Apura()
        ProcessamentoTests.Processa()
        Programa.Sql("insert into SINDICATO (sinCodSindicato, sinNomeSindicato, sinHabilitado) select '017', 'Sindicato 017', 1 from dual where not exists (select 1 from SINDICATO where sinCodSindicato = '017')")
        Programa.Sql("insert into TIPO_PESSOA (tppCodTipoPessoa, tppDenominacao) select '01', 'Empregado' from dual where not exists (select 1 from TIPO_PESSOA where tppCodTipoPessoa = '01')")
        Dim antes = Valor("select CodRubrica from CPA_OCORRENCIA where Codigo = 8 and Sindicato = 'XXX' and TpPessoa = 'XX'")
        Dim existia = CInt(Valor("select count(*) from CPA_OCORRENCIA where Codigo = 8 and Sindicato = 'XXX' and TpPessoa = 'XX'")) > 0
        If existia Then
            Programa.Sql("update CPA_OCORRENCIA set CodRubrica = 1704 where Codigo = 8 and Sindicato = 'XXX' and TpPessoa = 'XX'")
        Else
            Programa.Sql("insert into CPA_OCORRENCIA (Codigo, Sindicato, TpPessoa, Descricao, Opcional, Duracao, CodRubrica, CausaExcecao, VisNoPortal, Habilitado) values (8, 'XXX', 'XX', 'Horas extras', 0, 0, 1704, 0, 0, 0)")
        End If
        Try
            Menu("mnuOperProcOpc_Click", 0)
            Programa.Ui(Sub()
                            Dim t = CtrPto.My.MyProject.Forms.f77ListaApuracao
                            t.txCompetencia.Text = "202611"
                            t.txCracha.Text = CStr(Dia)
                            t.GetType().GetMethod("cmdBusca_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(t, Nothing)
                            t.Close()
                        End Sub)
        Finally
            If Not existia Then
                Programa.Sql("delete from CPA_OCORRENCIA where Codigo = 8 and Sindicato = 'XXX' and TpPessoa = 'XX'")
            Else
                Programa.Sql("update CPA_OCORRENCIA set CodRubrica = " & If(antes Is Nothing, "null", antes) & " where Codigo = 8 and Sindicato = 'XXX' and TpPessoa = 'XX'")
            End If
            ' The station's copy of the register made again without rubric 1704.
            Programa.Ui(Sub() CtrPto.L_LIB.sGeraTabDetalhe(0))
        End Try
    End Sub

    ' ---- the user's hands ----

    Private Shared Sub Menu(ByVal metodo As String, ByVal indice As Short)
        Dim m = Programa.Principal()
        If CtrPto.CR77LibLogin.HSIS.CodEmpresa <> "0001" Then Empresa()
        Programa.Mensagens.Clear()
        Programa.Ui(Sub() m.GetType().GetMethod(metodo, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(m, New Object() {indice}))
        Programa.Espera(200)
    End Sub

    Private Shared Function Tela(Of T As Form)() As T
        Dim achada As T = Nothing
        Programa.Ui(Sub() achada = Application.OpenForms.OfType(Of T)().Concat(CtrPto.My.MyProject.Forms.MDIPonto.MdiChildren.OfType(Of T)()).FirstOrDefault(Function(f) f.Visible))
        Assert.True(achada IsNot Nothing, GetType(T).Name & " não abriu: " & String.Join(" | ", Programa.Mensagens))
        Return achada
    End Function

    ' The user chooses the row of that code in the list the action opens (the picklist's window).
    Private Shared Sub NaLista(ByVal codigo As String, ByVal acao As Action)
        Programa.Ui(Sub()
                        Dim relogio As New Timer With {.Interval = 50}
                        AddHandler relogio.Tick, Sub()
                                                     Dim f = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType().Name = "PLForm")
                                                     If f Is Nothing Then Return
                                                     relogio.Stop()
                                                     Dim item = f.Controls.OfType(Of ListView)().First().Items.Cast(Of ListViewItem)().FirstOrDefault(Function(i) i.Text = codigo)
                                                     Dim botoes = f.Controls.OfType(Of FlowLayoutPanel)().First().Controls.OfType(Of Button)()
                                                     If item IsNot Nothing Then item.Selected = True
                                                     botoes.First(Function(b) b.Text = If(item Is Nothing, "Cancelar", "OK")).PerformClick()
                                                 End Sub
                        relogio.Start()
                        acao()
                        relogio.Dispose()
                    End Sub)
    End Sub

    ' The report stand-in's records of this program (its report files lie under the program's
    ' folder; other programs share the folder of the records).
    Private Shared Function Registros() As String()
        Dim pasta = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Relatorios")
        Return IO.Directory.GetFiles(CtrPto.CR77LibLogin.HSIS.DiretorioTemp, "Relatorio_*.txt").Where(Function(f) IO.File.ReadAllText(f).Contains(pasta)).OrderBy(Function(f) IO.File.GetLastWriteTime(f)).ToArray()
    End Function

    ' The station's CPA_BANCO_HORAS rows of 2026/11 of the two people: person:columns in minutes.
    Private Shared Function Banco(ByVal colunas As String) As String
        Dim rs = Programa.Sql("select CodPessoa, " & colunas & " from CPA_BANCO_HORAS where NroEstacao = " & CtrPto.CR77LibLogin.HSIS.NroEstacao &
                              " and Competencia = 202611 and CodPessoa in (" & Dia & ", " & Noite & ") order by CodPessoa")
        Dim linhas As New List(Of String)
        Do Until rs.EOF
            Dim l As New List(Of String)
            For i = 1 To rs.Fields.Count - 1
                l.Add(If(IsDBNull(rs.Fields(i).Value), "-", CStr(rs.Fields(i).Value)))
            Next
            linhas.Add(rs.Fields(0).Value & ":" & String.Join(",", l))
            rs.MoveNext()
        Loop
        Return String.Join(" ", linhas)
    End Function

    ' ---- Processos > Banco de horas ----

    ' The time bank of 17001 in sheet 0917 of 2026/10: only the time-bank rubrics of parameters 37
    ' to 40 (1702, 5.50 h), not the rubric 1705 of the same sheet.
    <Fact>
    Public Sub BancoDeHoras_lista_as_rubricas_do_banco_da_folha()
        ProcessamentoTests.Processa()
        Folha()
        Dim antes = DefineParametros(Parametros)
        Try
            Menu("mnuOperProcOpc_Click", 2)
            Dim t = Tela(Of CtrPto.f77BancoHoras)()
            Programa.Ui(Sub() t.txCompetencia.Text = "202610")
            NaLista("0917", Sub() t.cmdPlist_000.PerformClick())
            Dim linhas As New List(Of String)
            Programa.Ui(Sub()
                            Assert.Equal("Folha 0917", t.lblNomeFolha.Caption)
                            t.CRMATR1.CR_SetPessoa(Dia)
                            For r = 1 To t.grGrid.Rows - 1
                                If t.grGrid.TextMatrix(r, 0) <> "" Then linhas.Add(t.grGrid.TextMatrix(r, 0) & " " & t.grGrid.TextMatrix(r, 1) & " " & t.grGrid.TextMatrix(r, 2) & " " & t.grGrid.TextMatrix(r, 3))
                            Next
                            t.Close()
                        End Sub)
            Assert.Equal("1702 Saldo positivo 5,50 0,00", String.Join(" | ", linhas))
        Finally
            Restaura(antes)
        End Try
    End Sub

    ' Without a sheet chosen the screen refuses the person with its message and lists nothing.
    <Fact>
    Public Sub BancoDeHoras_sem_folha_e_recusado()
        ProcessamentoTests.Processa()
        Menu("mnuOperProcOpc_Click", 2)
        Dim t = Tela(Of CtrPto.f77BancoHoras)()
        Programa.Mensagens.Clear()
        Dim primeira As String = Nothing
        Programa.Ui(Sub()
                        t.txCompetencia.Text = "202610"
                        t.CRMATR1.CR_SetPessoa(Dia)
                    End Sub)
        Programa.Espera(200)
        Programa.Ui(Sub()
                        primeira = t.grGrid.TextMatrix(1, 0)
                        t.Close()
                    End Sub)
        Assert.Contains("Folha de Pagamento não selecionada!", Programa.Mensagens)
        Assert.Equal("", primeira)
    End Sub

    ' ---- Relatórios > Banco de horas ----

    ' Relatórios 5 for 2026/11 with these parameters and these people picked, printed; gives the
    ' payroll competence the screen proposed.
    Private Shared Function RelatorioBancoHoras(ByVal valores As Dictionary(Of Integer, String), ByVal ParamArray pessoas As Integer()) As String
        Dim antes = DefineParametros(valores)
        Dim folhaCompet As String = Nothing
        Try
            Menu("mnuRelatOpc_Click", 5)
            Dim t = Tela(Of CtrPto.F77RelBancoHorasNew2)()
            Programa.Ui(Sub()
                            t.mskCompet.Text = "202611"
                            folhaCompet = t.mskCompetFolha.Text
                            t.SSTab.Tab = 4
                            For i = 0 To t.lstColab.ListCount - 1
                                t.lstColab.Selected(i) = pessoas.Contains(CInt(Val(Trim(Strings.Right(t.lstColab.List(i), 8)))))
                            Next
                        End Sub)
            Imprime(t)
            Programa.Ui(Sub() t.Close())
        Finally
            Restaura(antes)
        End Try
        Return folhaCompet
    End Function

    ' Banco de horas (item 5) of 2026/11 for the two people: the balances of sheet 0917 of the
    ' month before (5.50 h = 330 min positive for 17001, 1.25 h = 75 min negative for 17002) and the
    ' realized hours of the competence (17001's 2 h of overtime on 4/11, rubric 1704: 120 min).
    <Fact>
    Public Sub RelatorioBancoHoras_soma_saldos_da_folha_e_horas_extras_apuradas()
        Apura()
        Folha()
        Dim inicio As Date = Now.AddSeconds(-1)
        Assert.Equal("202610", RelatorioBancoHoras(Parametros, Dia, Noite))
        Dim texto = Registro(inicio)
        Assert.Contains("Fórmula de seleção: {CPA_BANCO_HORAS.NROESTACAO} = " & CtrPto.CR77LibLogin.HSIS.NroEstacao & " and {CPA_BANCO_HORAS.COMPETENCIA} = 202611", texto)
        Assert.Contains("Competencia='2026/11'", texto)
        Assert.Equal("17001:0,330,0,120 17002:75,0,-,-", Banco("SaldoNeg, SaldoPos, AtualNeg, AtualPos"))
    End Sub

    ' A rubric counts only in the lists that name it: 1702 is not part of "11702".
    <Fact>
    Public Sub RelatorioBancoHoras_rubrica_conta_so_na_lista_que_a_contem()
        Apura()
        Folha()
        Dim valores = New Dictionary(Of Integer, String)(Parametros)
        valores(37) = "11702"
        RelatorioBancoHoras(valores, Dia)
        Assert.Equal("17001:0,330", Banco("SaldoNeg, SaldoPos"))
    End Sub

    ' A fifth character 2 in parameter 36 reads the sheet of the competence itself.
    <Fact>
    Public Sub RelatorioBancoHoras_parametro_36_terminado_em_2_le_a_folha_da_competencia()
        ProcessamentoTests.Processa()
        Dim valores = New Dictionary(Of Integer, String)(Parametros)
        valores(36) = "09172"
        Dim antes = DefineParametros(valores)
        Dim folhaCompet As String = Nothing
        Try
            Menu("mnuRelatOpc_Click", 5)
            Dim t = Tela(Of CtrPto.F77RelBancoHorasNew2)()
            Programa.Ui(Sub()
                            t.mskCompet.Text = "202611"
                            folhaCompet = t.mskCompetFolha.Text
                            t.Close()
                        End Sub)
        Finally
            Restaura(antes)
        End Try
        Assert.Equal("202611", folhaCompet)
    End Sub

    ' ---- Relatórios > Espelho de ponto, type 2 (with the time bank) ----

    ' The same balances and realized hours land in the station's CPA_BANCO_HORAS for the mirror.
    <Fact>
    Public Sub EspelhoComBancoDeHoras_preenche_o_banco_de_horas()
        Apura()
        Folha()
        Dim antes = DefineParametros(Parametros)
        Dim inicio As Date = Now.AddSeconds(-1)
        Try
            Programa.Sql("delete from CPA_BANCO_HORAS where NroEstacao = " & CtrPto.CR77LibLogin.HSIS.NroEstacao)
            Menu("mnuRelatOpc_Click", 3)
            Dim t = Tela(Of CtrPto.F77RelEspelhoPontoNew)()
            Programa.Ui(Sub()
                            t.mskCompet.Text = "202611"
                            t.opTipoRelat(2).Value = True
                        End Sub)
            Imprime(t)
            Programa.Ui(Sub() t.Close())
        Finally
            Restaura(antes)
        End Try
        Dim texto = Registro(inicio)
        Assert.Contains("(ISNULL({CPA_BANCO_HORAS.NROESTACAO}) OR {CPA_BANCO_HORAS.NROESTACAO} =" & CtrPto.CR77LibLogin.HSIS.NroEstacao & ")", texto)
        Assert.Contains("Col 1 = 'Banco de horas'", texto)
        Assert.Equal("17001:0,330,0,0,0,120 17002:75,0,0,0,0,0", Banco("SaldoNeg, SaldoPos, PagoNeg, PagoPos, AtualNeg, AtualPos"))
    End Sub

    ' Without parameter 36 the mirror with the time bank is refused with its message.
    <Fact>
    Public Sub EspelhoComBancoDeHoras_sem_parametro_36_e_recusado()
        ProcessamentoTests.Processa()
        Dim antes = DefineParametros(Nothing)
        Dim antesDe = Registros()
        Try
            Menu("mnuRelatOpc_Click", 3)
            Dim t = Tela(Of CtrPto.F77RelEspelhoPontoNew)()
            Programa.Ui(Sub()
                            t.mskCompet.Text = "202611"
                            t.opTipoRelat(5).Value = True
                        End Sub)
            Programa.Mensagens.Clear()
            Imprime(t)
            Programa.Ui(Sub() t.Close())
        Finally
            Restaura(antes)
        End Try
        Assert.Contains("Parâmetro de Ponto 36 (Banco de Horas Folha) não informado!", Programa.Mensagens)
        Assert.Equal(antesDe, Registros())
    End Sub

    ' ---- Relatórios > Banco de horas for the customizations CST0080 and CST0111 ----

    ' The program's CustomID setting (HSIS.CustomID, read at sign-in) is CST0080 while the screen
    ' is open; the run of sheet 0917 of 2026/10 (PARAMCALC) and the rubric group 16 (the only ones
    ' this customization lists, with 23) with its subgroup 1.
    Private Shared Function Resumos(ByVal fAcao As Action(Of CtrPto.F77ResumosGrupoRubircasPto)) As String
        Folha()
        Programa.Sql("delete from PARAMCALC where pclCodFolha = '0917'")
        Programa.Sql("insert into PARAMCALC (pclCodEmpresa, pclCodFolha, pclDataCompetencia, pclReserva, pclDtInicVigencia, pclDtFimVigencia, pclCaracFolha) values ('0001', '0917', 202610, '', '2026-10-01', '2026-10-31', 0)")
        Programa.Sql("delete from GRUPO where grpCodEmpresa = '0001' and grpCodGrupo = 16")
        Programa.Sql("insert into GRUPO (grpCodEmpresa, grpCodGrupo, grpDenominacao) values ('0001', 16, 'Banco de horas 16')")
        Programa.Sql("delete from GRUPAMENTO where gsgCodGrupo = 16")
        Programa.Sql("insert into GRUPAMENTO (gsgCodGrupo, gsgCodSubGrupo, gsgDenomGrupamento, gsgCodEmpresa) values (16, 1, 'Saldo', '0001')")
        Dim inicio As Date = Now
        Try
            Programa.Ui(Sub() CtrPto.CR77LibLogin.HSIS.CustomID = "CST0080")
            Menu("mnuRelatOpc_Click", 5)
            Dim t = Tela(Of CtrPto.F77ResumosGrupoRubircasPto)()
            Programa.Mensagens.Clear()
            Programa.Ui(Sub()
                            t.txeCompet(0).Text = "2026/10"
                            t.cmdBuscaFolhas.PerformClick()
                        End Sub)
            fAcao(t)
            Imprime(t)
            Programa.Ui(Sub() t.Close())
        Finally
            Programa.Ui(Sub() CtrPto.CR77LibLogin.HSIS.CustomID = "")
            Programa.Sql("delete from GRUPO where grpCodEmpresa = '0001' and grpCodGrupo = 16")
            Programa.Sql("delete from GRUPAMENTO where gsgCodGrupo = 16")
        End Try
        Dim a = Registros().LastOrDefault(Function(f) IO.File.GetLastWriteTime(f) >= inicio)
        Return If(a Is Nothing, Nothing, IO.File.ReadAllText(a))
    End Function

    ' The user ticks the run of sheet 0917 in the grid and picks group 16: the report reads that
    ' run's payroll (company, group, subgroups below 20, sheet, competence, validity, kind Normal).
    <Fact>
    Public Sub ResumoPorGrupo_seleciona_a_folha_marcada_e_o_grupo()
        Dim texto = Resumos(Sub(t)
                                Programa.Ui(Sub()
                                                Assert.Equal("09.17", t.grCot.TextMatrix(1, 0))
                                                t.grCot.Row = 1
                                                t.GetType().GetMethod("grCot_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(t, Nothing)
                                            End Sub)
                                NaLista("16", Sub() t.cmdPLst_004.PerformClick())
                            End Sub)
        Assert.True(texto IsNot Nothing, "nenhum relatório registrado: " & String.Join(" | ", Programa.Mensagens))
        Assert.Contains("Fórmula de seleção: {FICHAFINANC_HEADER.fihCodEmpresa} = '0001' AND {GRUPAMENTO_RUBRICA.grrCodGrupo} = 16 and {GRUPAMENTO_RUBRICA.grrCodSubGrupo} < 20 AND " &
                        " (({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '0917' AND {FICHAFINANC_HEADER.fihDataCompet} = 202610 AND {FICHAFINANC_HEADER.fihDtInicVigencia} = Date(2026,10,1)" &
                        " AND {FICHAFINANC_HEADER.fihDtFimVigencia} = Date(2026,10,31) AND {FICHAFINANC_HEADER.fihCaracFolha} = 0))", texto)
        Assert.Contains("DtCompetAux= '2026/10 a 2026/10'", texto)
        Assert.Contains("Titulo= 'Banco de horas 16'", texto)
        Assert.Contains("Cabec01= 'Saldo'", texto)
        Assert.Contains("ptorrgrc.rpt", texto)
    End Sub

    ' With the run ticked but no group picked, the screen refuses to print with its message.
    <Fact>
    Public Sub ResumoPorGrupo_sem_grupo_e_recusado()
        Dim texto = Resumos(Sub(t)
                                Programa.Ui(Sub()
                                                t.grCot.Row = 1
                                                t.GetType().GetMethod("grCot_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(t, Nothing)
                                            End Sub)
                            End Sub)
        Assert.Null(texto)
        Assert.Contains("Campo obrigatório não informado ou com valor inválido.", Programa.Mensagens)
    End Sub

End Class
