Option Strict Off
Option Explicit On

Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Relatórios 9, 13, 14, 16 and 17 on the two processed people of the processing tests
''' (17001 day schedule, 17002 night schedule, competence 2026/11): each report opened from its
''' MDIPonto menu item, its filters filled and printed as a user does; the temporary tables it
''' fills, read back, and the record of the report stand-in (or the file it writes).
''' </summary>
Public Class RelatoriosDados3Tests

    Private Const Dia As Integer = 17001
    Private Const Noite As Integer = 17002
    Private Shared ReadOnly Privado As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic

    Private Shared Sub Processa()
        RelatoriosDadosTests.Processa()
    End Sub

    Private Shared Function Estacao() As Integer
        Return CtrPto.CR77LibLogin.HSIS.NroEstacao
    End Function

    ' The rows of a query, each row's fields joined by ":", rows by " ".
    Private Shared Function Linhas(ByVal sql As String) As String
        Dim rs = Programa.Sql(sql)
        Dim l As New List(Of String)
        Do Until rs.EOF
            l.Add(String.Join(":", Enumerable.Range(0, rs.Fields.Count).Select(Function(i) "" & rs.Fields(i).Value)))
            rs.MoveNext()
        Loop
        Return String.Join(" ", l)
    End Function

    ' Occurrences of the predefined range that the register lacks, added (and listed, to be taken away after).
    Private Shared Function Ocorrencias(ByVal ParamArray codigos As Integer()) As List(Of Integer)
        Dim incluidas As New List(Of Integer)
        For Each cod In codigos
            If Linhas("select 1 from CPA_OCORRENCIA where Codigo = " & cod & " and Sindicato = 'XXX' and TpPessoa = 'XX'") = "" Then
                Programa.Sql("insert into CPA_OCORRENCIA (Codigo, Sindicato, TpPessoa, Descricao, Opcional, Duracao, CodRubrica, CausaExcecao, VisNoPortal, Habilitado) values (" & cod & ", 'XXX', 'XX', 'Ocorrência " & cod & "', 0, 0, 0, 0, 0, 0)")
                incluidas.Add(cod)
            End If
        Next
        Return incluidas
    End Function

    Private Shared Sub TiraOcorrencias(ByVal incluidas As List(Of Integer))
        If incluidas.Count > 0 Then Programa.Sql("delete from CPA_OCORRENCIA where Sindicato = 'XXX' and TpPessoa = 'XX' and Codigo in (" & String.Join(", ", incluidas) & ")")
    End Sub

    Private Shared Sub Menu(ByVal arranjo As String, ByVal indice As Integer)
        Programa.EscolheEmpresa()
        Dim m As Object = Programa.Principal()
        Programa.Ui(Sub()
                        m = CtrPto.My.MyProject.Forms.MDIPonto
                        If CtrPto.CR77LibLogin.HSIS.CodEmpresa <> "0001" Then
                            m.cbEmpresa.ListIndex = Enumerable.Range(0, m.cbEmpresa.ListCount).First(Function(i) m.cbEmpresa.List(i).StartsWith("0001 "))
                        End If
                    End Sub)
        Programa.Mensagens.Clear()
        Programa.Ui(Sub() m.GetType().GetMethod(arranjo & "_Click", Privado).Invoke(m, New Object() {CShort(indice)}))
        Programa.Espera(200)
    End Sub

    Private Shared Function Tela(Of T As Form)() As T
        Dim achada As T = Nothing
        Programa.Ui(Sub() achada = Application.OpenForms.Cast(Of Form)().Concat(CtrPto.My.MyProject.Forms.MDIPonto.MdiChildren).OfType(Of T)().FirstOrDefault(Function(f) f.Visible))
        Assert.NotNull(achada)
        Return achada
    End Function

    ' The user leaves a field: its LostFocus event, as the form's handlers receive it.
    Private Shared Sub Sai(ByVal campo As Control)
        GetType(Control).GetMethod("OnLostFocus", Privado).Invoke(campo, New Object() {EventArgs.Empty})
    End Sub

    ' The file the next save dialog is answered with, typed in its name box and saved.
    Private Shared Sub SalvaComo(ByVal arquivo As String)
        Programa.Ui(Sub()
                        Dim relogio As New Timer With {.Interval = 50}
                        AddHandler relogio.Tick, Sub()
                                                     Dim f = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(j) j.GetType().Name = "DialogForm" AndAlso j.Visible)
                                                     If f Is Nothing Then Return
                                                     relogio.Stop()
                                                     Dim d As Object = f.GetType().GetField("owner", Privado).GetValue(f)
                                                     DirectCast(GetType(FileDialog).GetField("fileNameComboBox", Privado).GetValue(d), ComboBox).Text = arquivo
                                                     DirectCast(GetType(FileDialog).GetField("openSaveButton", Privado).GetValue(d), Button).PerformClick()
                                                 End Sub
                        relogio.Start()
                    End Sub)
    End Sub

    ' Ocorrências in its second mode (item 9): absences (6) on 3 days in a row back from 5/11/2026.
    ' The night person was absent on 5/11, 4/11 and 3/11, so CPA_TEMP holds those three days and
    ' the formula selects him; the day person's overtime on 4/11 (8) breaks his run.
    <Fact>
    Public Sub OcorrenciasConsecutivas()
        Processa()
        Dim incluidas = Ocorrencias(6, 8)
        Dim antes As Date = Now.AddSeconds(-1)
        Try
            Menu("mnuRelatOpc", 9)
            Dim t = Tela(Of CtrPto.F77RelOcorrencias)()
            Programa.Ui(Sub()
                            t.txDataRetroagida.Text = "05/11/2026"
                            t.txQtdeDias.Text = "3"
                            For i = 0 To t.lstOcorrencias.ListCount - 1
                                t.lstOcorrencias.Selected(i) = t.lstOcorrencias.List(i).StartsWith("0006 ")
                            Next
                        End Sub)
            Imprime(t)
            Programa.Ui(Sub() t.Close())
        Finally
            TiraOcorrencias(incluidas)
        End Try
        Dim texto = Registro(antes)
        Assert.Equal("17002:202611:3 17002:202611:4 17002:202611:5", Linhas("select CodPessoa, Competencia, Indice from CPA_TEMP where NroEstacao = " & Estacao() & " and CodPessoa in (" & Dia & ", " & Noite & ") order by CodPessoa, Indice"))
        Dim pessoas = System.Text.RegularExpressions.Regex.Match(texto, "\{MATRICULA_EXTERNA\.mteCodPessoa\} IN \[([0-9,]*)\]").Groups(1).Value.Split(","c)
        Assert.Contains(CStr(Noite), pessoas)
        Assert.DoesNotContain(CStr(Dia), pessoas)
        Assert.Contains("{CPA_OCORRENCIA_PONTO.Competencia} <= 202611 AND {MATRICULA_EXTERNA.mteCodEmpresa} = '0001' and (({CPA_OCORRENCIA_PONTO.CodOcorrencia} = 6)) and ({CPA_OCORRENCIA_PONTO.CODOCORRENCIA} = 6)", texto)
        Assert.Contains("ptoOcorrenciaSinteticoOC.rpt", texto)
    End Sub

    ' Marcações incompletas (item 14): an entry at 08:00 with no exit, included on 5/11 for the day
    ' person through the timecard, makes 5/11 his only incomplete day of 2026/11 in CPA_REL_MARC.
    <Fact>
    Public Sub MarcacaoIncompletaIncluidaNoCartao()
        Processa()
        Dim aberta = Linhas("select 1 from CPA_COMPETENCIA where CodEmpresa = '0001' and Competencia = 202611") = ""
        If aberta Then Programa.Sql("insert into CPA_COMPETENCIA (CodEmpresa, Competencia, Sit) values ('0001', 202611, 1)")
        Programa.Sql("delete from CPA_AFDT_MOTIVO where Codigo = 918")
        Programa.Sql("insert into CPA_AFDT_MOTIVO (Codigo, Descricao) values (918, 'Esquecimento 18')")
        Dim antes As Date = Now.AddSeconds(-1)
        Try
            Menu("mnuOperOpc", 7)
            Dim c = Tela(Of CtrPto.f77ImgCartaoPonto)()
            Programa.Ui(Sub()
                            c.txCompetencia.Text = "2026/11"
                            c.CRMATR1.CR_SetPessoa(Dia)
                            c.grGrid.Row = 5
                            c.grGrid.RowSel = 5
                            c.GetType().GetMethod("grGrid_MouseDown", Privado).Invoke(c, New Object() {c.grGrid, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
                            c.txE1.Text = "08:00"
                            c.txcodJustMarcacao.Text = "918"
                            c.GetType().GetMethod("txcodJustMarcacao_KeyPress", Privado).Invoke(c, New Object() {CShort(13)})
                            c.cmdSalvaMarcacao_Click()
                            c.Close()
                        End Sub)
            Assert.Equal("0800:0000", Linhas("select T1Entrada, T1Saida from CPA_IMAGEM_PONTO where CodPessoa = " & Dia & " and Competencia = 202611 and Indice = 5"))
            ' The competence closed again: the report's own competence is then another month's.
            If aberta Then Programa.Sql("delete from CPA_COMPETENCIA where CodEmpresa = '0001' and Competencia = 202611")
            aberta = False

            Menu("mnuRelatOpc", 14)
            Dim t = Tela(Of CtrPto.F77RelMarcacaoInc)()
            Programa.Ui(Sub()
                            t.mskCompet.Text = "202611"
                            Sai(t.mskCompet)
                        End Sub)
            Imprime(t)
            Programa.Ui(Sub() t.Close())
        Finally
            ' The day as processing left it: no punch, an absence of the whole day.
            Programa.Sql("update CPA_IMAGEM_PONTO set T1Entrada = '0000', T1Saida = '0000', Controle = '000000000000', Editada = 0 where CodPessoa = " & Dia & " and Competencia = 202611 and Indice = 5")
            Programa.Sql("delete from CPA_OCORRENCIA_PONTO where CodPessoa = " & Dia & " and Competencia = 202611 and Indice = 5")
            Programa.Sql("insert into CPA_OCORRENCIA_PONTO (CodPessoa, Competencia, Indice, CodOcorrencia, ValorOcorrencia, ValorAbonado, Justificativa, Sindicato, TpPessoa) values (" & Dia & ", 202611, 5, 6, 480, 0, '', '017', '01')")
            Programa.Sql("delete from CPA_AFDT_TR2 where NroPIS = '1700000001' and DataMarcacao = '2026-11-05'")
            If aberta Then Programa.Sql("delete from CPA_COMPETENCIA where CodEmpresa = '0001' and Competencia = 202611")
        End Try
        Assert.Equal("17001:202611:5", Linhas("select CodPessoa, Competencia, Indice from CPA_REL_MARC where NroEstacao = " & Estacao() & " and CodPessoa in (" & Dia & ", " & Noite & ") order by CodPessoa, Indice"))
        Dim texto = Registro(antes)
        Assert.Contains("{CPA_REL_MARC.NROESTACAO} = " & Estacao() & " and {CPA_REL_MARC.Competencia} = 202611", texto)
        Assert.Contains("ptoMarcInc.rpt", texto)
    End Sub

    ' Jornada de trabalho (item 13) for 2026/11, the night schedule made a two-week cycle that starts
    ' the month in its 2nd week (from 2026/10): Sunday 1/11 opens week 2, each Saturday turns the
    ' week, so the rest days of the cycle (Saturday of week 2, Sunday of week 1) fall on 7, 8, 21
    ' and 22/11. CPA_REL_JORNADA_TRAB holds the 30 days of the night person with those four as
    ' rest; the day person's plain schedule gives no rows.
    <Fact>
    Public Sub JornadaDeTrabalhoEmCiclo()
        Processa()
        Dim antes As Date = Now.AddSeconds(-1)
        Programa.Sql("delete from CPA_REL_JORNADA_TRAB where NroEstacao = " & Estacao())
        Programa.Sql("update CPA_HORARIO set TipoCiclo = 2 where CodEmpHorario = '0001' and CodHorario = 'H17N'")
        Programa.Sql("insert into CPA_HORARIO_JORNADA (CodEmpHorario, CodHorario, Ciclo, DiaSemana, Folga) values ('0001', 'H17N', 1, 1, 1), ('0001', 'H17N', 2, 7, 1)")
        Programa.Sql("insert into CPA_HORARIO_INICIO_CICLO (CodEmpHorario, CodHorario, Compet, Ciclo) values ('0001', 'H17N', 202610, 2)")
        Try
            Menu("mnuRelatOpc", 13)
            Dim t = Tela(Of CtrPto.F77RelJornadaTrab)()
            Programa.Ui(Sub()
                            t.mskCompetenciaIni.Text = "202611"
                            t.SSTab.Tab = 2
                            For i = 0 To t.lstColab.ListCount - 1
                                t.lstColab.Selected(i) = t.lstColab.List(i).EndsWith(CStr(Dia)) OrElse t.lstColab.List(i).EndsWith(CStr(Noite))
                            Next
                        End Sub)
            Imprime(t)
            Programa.Ui(Sub() t.Close())
        Finally
            Programa.Sql("update CPA_HORARIO set TipoCiclo = 0 where CodEmpHorario = '0001' and CodHorario = 'H17N'")
            Programa.Sql("delete from CPA_HORARIO_JORNADA where CodHorario = 'H17N' and Ciclo in (1, 2) and DiaSemana in (1, 7)")
            Programa.Sql("delete from CPA_HORARIO_INICIO_CICLO where CodHorario = 'H17N'")
        End Try
        Assert.Equal("17002:30:01/11:30/11:7,8,21,22", Linhas("select CodPessoa, count(*), date_format(min(Data), '%d/%m'), date_format(max(Data), '%d/%m'), group_concat(case when Trab = '1' then Indice end order by Indice)" &
                                                           " from CPA_REL_JORNADA_TRAB where NroEstacao = " & Estacao() & " and Competencia = 202611 and CodPessoa in (" & Dia & ", " & Noite & ") group by CodPessoa"))
        Dim texto = Registro(antes)
        Assert.Contains("{CPA_REL_JORNADA_TRAB.NroEstacao} = " & Estacao() & " AND {MATRICULA_EXTERNA.mteCodEmpresa}='0001'", texto)
        Assert.Contains("TituloSub = 'Competência 2026/11 (01/11/2026 a 30/11/2026)'", texto)
        Assert.Contains("ptoJornadaTrab.rpt", texto)
    End Sub

    ' Especiais (item 16): the customer's own report file, in its folder of Relatorios, chosen and
    ' printed for 2026/11: the record names that file, the competence and the company.
    <Fact>
    Public Sub EspecialDoCliente()
        Dim pasta = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Relatorios", "CST1718")
        IO.Directory.CreateDirectory(pasta)
        IO.File.WriteAllText(IO.Path.Combine(pasta, "ptoEspecial18.rpt"), "")
        Programa.EscolheEmpresa()
        Dim custom = CtrPto.CR77LibLogin.HSIS.CustomID
        Dim antes As Date = Now.AddSeconds(-1)
        Try
            ' The installation of a customer with its own reports.
            CtrPto.CR77LibLogin.HSIS.CustomID = "CST1718"
            Menu("mnuRelatOpc", 16)
            Dim t = Tela(Of CtrPto.f77DlgRelatEspecial)()
            Programa.Ui(Sub()
                            t.lstRelat.ListIndex = Enumerable.Range(0, t.lstRelat.ListCount).First(Function(i) t.lstRelat.List(i) = "ptoEspecial18.rpt")
                            t.mskCompet.Text = "202611"
                            t.cmdImprime.PerformClick()
                            t.Close()
                        End Sub)
        Finally
            CtrPto.CR77LibLogin.HSIS.CustomID = custom
            IO.Directory.Delete(pasta, True)
        End Try
        Dim texto = Registro(antes)
        Assert.Contains(IO.Path.Combine(pasta, "ptoEspecial18.rpt"), texto)
        Assert.Contains("Competencia = 202611", texto)
        Assert.Contains("{EMPRESA.empCodEmpresa} = '0001'", texto)
    End Sub

    ' Ocorrências recebidas (item 17) for 2026/11, late arrival (2) and night work (18) chosen,
    ' exported as CSV: one line a person and day with those occurrences, the day person's 2/11 with
    ' 00:20 of lateness, the night person's 2/11 with 07:00 of night work, each beside the day's
    ' punches and its own schedule.
    <Fact>
    Public Sub OcorrenciasRecebidasEmCSV()
        Processa()
        Dim incluidas = Ocorrencias(2, 18, 36)
        Programa.Sql("delete from FILIAL where filCodEmpresa = '0001' and filNroFilial = 17")
        Programa.Sql("insert into FILIAL (filCodEmpresa, filNroFilial, filNomeFilial, filHabilitado, filCGCCompleto, filCEINumero) values ('0001', 17, 'Filial 17', 0, '17000000000117', '')")
        Programa.Sql("update MATRICULA_EXTERNA set mteNroFilial = 17 where mteCodPessoa in (" & Dia & ", " & Noite & ")")
        Programa.Sql("insert into LOTACAO (lotCodEmpresa, lotCodLotacao, lotDenominacao, lotHabilitado) values ('0001', 'L17', 'Lotação 17', 0)")
        Programa.Sql("insert into CES_CARGO (CodEmpresa, CodCargo, Denominacao, Habilitado) values ('0001', 'C17', 'Cargo 17', 0)")
        Programa.Sql("update PESSOA_FIS_FUNC set pffCodCargo = 'C17' where pffCodPessoa in (" & Dia & ", " & Noite & ")")
        Dim arquivo = IO.Path.Combine(CtrPto.CR77LibLogin.HSIS.DiretorioTemp, "REC18.CSV")
        If IO.File.Exists(arquivo) Then IO.File.Delete(arquivo)
        Try
            ' The station's copy of the occurrences, as the register rebuilds it.
            Programa.Ui(Sub() CtrPto.L_LIB.sGeraTabDetalhe(0))
            Menu("mnuRelatOpc", 17)
            Dim t = Tela(Of CtrPto.F77RelOcorrenciasRec)()
            Programa.Ui(Sub()
                            t.mskCompet.Text = "202611"
                            Sai(t.mskCompet)
                            For i = 0 To t.lstOcorrencias.ListCount - 1
                                t.lstOcorrencias.Selected(i) = t.lstOcorrencias.List(i).StartsWith("0002 ") OrElse t.lstOcorrencias.List(i).StartsWith("0018 ")
                            Next
                            t.optQbr(5).Value = True
                            t.optCSV.Checked = True
                        End Sub)
            SalvaComo(arquivo)
            Imprime(t)
            Programa.Ui(Sub() t.Close())
        Finally
            TiraOcorrencias(incluidas)
            Programa.Sql("update PESSOA_FIS_FUNC set pffCodCargo = null where pffCodPessoa in (" & Dia & ", " & Noite & ")")
            Programa.Sql("delete from CES_CARGO where CodCargo = 'C17'")
            Programa.Sql("delete from LOTACAO where lotCodLotacao = 'L17'")
        End Try
        Assert.True(IO.File.Exists(arquivo), String.Join(" | ", Programa.Mensagens))
        Dim conteudo = IO.File.ReadAllLines(arquivo)
        IO.File.Delete(arquivo)
        ' 47 columns, then one for each occurrence chosen, named as the station's table names it.
        Dim titulo = conteudo(0).Split(";"c)
        Assert.Equal(49, titulo.Length)
        Dim d2 = Linhas("select Descricao from CPA_OCORRENCIA_TMP where NroEstacao = " & Estacao() & " and Codigo = 2 and Sindicato = '017' and TpPessoa = '01'")
        Dim d18 = Linhas("select Descricao from CPA_OCORRENCIA_TMP where NroEstacao = " & Estacao() & " and Codigo = 18 and Sindicato = '017' and TpPessoa = '01'")
        Dim cd = conteudo.Single(Function(l) l.Contains(";Pessoa 17001;")).Split(";"c)
        Dim cn = conteudo.Single(Function(l) l.Contains(";Pessoa 17002;")).Split(";"c)
        Dim p = "0001;Empresa Padrão;17;Filial 17;L17;Lotação 17;"
        Assert.Equal(p & "17001;Pessoa 17001;C17;Cargo 17;;02/11/2026;SEG;Normal;02;11;2026;08:00;12:00;13:00;17:00;08:00;017;01;;;H17D;Horário H17D;0;;;08:20;12:00;13:00;17:00;;;;;;;;;;;;", String.Join(";", cd.Take(47)))
        Assert.Equal(p & "17002;Pessoa 17002;C17;Cargo 17;;02/11/2026;SEG;Normal;02;11;2026;22:00;05:00;00:00;00:00;07:00;017;01;;;H17N;Horário H17N;0;;;22:00;05:00;;;;;;;;;;;;;;", String.Join(";", cn.Take(47)))
        Assert.Equal({"00:20", "", ""}, {cd(Array.IndexOf(titulo, d2)), cd(Array.IndexOf(titulo, d18)), cn(Array.IndexOf(titulo, d2))})
        Assert.Equal("07:00", cn(Array.IndexOf(titulo, d18)))
    End Sub

    ' ---- the rules these reports rest on ----

    ' Ocorrências in a row: a count of days that is none or above 25, or no start date, is
    ' refused with the screen's message.
    <Theory>
    <InlineData("07/11/2026", "0", "Campo obrigatório não informado ou com valor inválido.")>
    <InlineData("07/11/2026", "26", "Limite máximo é de 25 ocorrências consecutivas")>
    <InlineData("", "3", "Data inválida.")>
    Public Sub OcorrenciasConsecutivasRecusaFiltroInvalido(ByVal data As String, ByVal dias As String, ByVal mensagem As String)
        Menu("mnuRelatOpc", 9)
        Dim t = Tela(Of CtrPto.F77RelOcorrencias)()
        Programa.Ui(Sub()
                        t.txDataRetroagida.Text = data
                        t.txQtdeDias.Text = dias
                    End Sub)
        Imprime(t)
        Programa.Ui(Sub() t.Close())
        Assert.Contains(mensagem, Programa.Mensagens)
    End Sub

    ' Marcações incompletas for the person chosen in the selector, absences included: the night
    ' person's punches are whole, so his rows are his days of absence (all but 2/11, and 8/11,
    ' the DSR); the day person is left out.
    <Fact>
    Public Sub MarcacoesIncompletasDaPessoaEscolhidaComFaltas()
        Processa()
        Menu("mnuRelatOpc", 14)
        Dim t = Tela(Of CtrPto.F77RelMarcacaoInc)()
        Programa.Ui(Sub()
                        t.mskCompet.Text = "202611"
                        Sai(t.mskCompet)
                        t.CRMATR1.CR_SetPessoa(Noite)
                        t.chkIncluiFaltas.Checked = True
                    End Sub)
        Imprime(t)
        Programa.Ui(Sub() t.Close())
        Dim faltas = String.Join(",", {1, 3, 4, 5, 6, 7}.Concat(Enumerable.Range(9, 22)))
        Assert.Equal("17002:" & faltas, Linhas("select CodPessoa, group_concat(Indice order by Indice) from CPA_REL_MARC where NroEstacao = " & Estacao() & " and Competencia = 202611 and CodPessoa in (" & Dia & ", " & Noite & ") group by CodPessoa"))
    End Sub

    ' Jornada de trabalho: a person whose previous month was processed goes on with the cycle of
    ' its last day, Saturday 31/10/2026 in week 1, so 1/11 opens week 2 and the rest days fall on
    ' 7, 8, 21 and 22/11 (no cycle start is registered for the schedule).
    <Fact>
    Public Sub JornadaContinuaOCicloDoMesAnterior()
        Processa()
        Programa.Sql("delete from CPA_REL_JORNADA_TRAB where NroEstacao = " & Estacao())
        Programa.Sql("update CPA_HORARIO set TipoCiclo = 2 where CodEmpHorario = '0001' and CodHorario = 'H17N'")
        Programa.Sql("insert into CPA_HORARIO_JORNADA (CodEmpHorario, CodHorario, Ciclo, DiaSemana, Folga) values ('0001', 'H17N', 1, 1, 1), ('0001', 'H17N', 2, 7, 1)")
        Programa.Sql("insert into CPA_IMAGEM_PONTO (CodPessoa, Competencia, Indice, Processado, DataMarcada, CodHorario, Controle, Ciclo, Cracha, Editada) values (" & Noite & ", 202610, 31, 1, '2026-10-31', 'H17N', '000000000000', 1, '" & Noite & "', 0)")
        Try
            Menu("mnuRelatOpc", 13)
            Dim t = Tela(Of CtrPto.F77RelJornadaTrab)()
            Programa.Ui(Sub() t.mskCompetenciaIni.Text = "202611")
            Imprime(t)
            Programa.Ui(Sub() t.Close())
        Finally
            Programa.Sql("update CPA_HORARIO set TipoCiclo = 0 where CodEmpHorario = '0001' and CodHorario = 'H17N'")
            Programa.Sql("delete from CPA_HORARIO_JORNADA where CodHorario = 'H17N' and Ciclo in (1, 2) and DiaSemana in (1, 7)")
            Programa.Sql("delete from CPA_IMAGEM_PONTO where CodPessoa = " & Noite & " and Competencia = 202610")
        End Try
        Assert.Equal("17002:7,8,21,22", Linhas("select CodPessoa, group_concat(case when Trab = '1' then Indice end order by Indice) from CPA_REL_JORNADA_TRAB" &
                                              " where NroEstacao = " & Estacao() & " and Competencia = 202611 and CodPessoa in (" & Dia & ", " & Noite & ") group by CodPessoa"))
    End Sub

    ' Especiais: printing with no report chosen is refused.
    <Fact>
    Public Sub EspecialSemRelatorioEscolhidoRecusa()
        Menu("mnuRelatOpc", 16)
        Dim t = Tela(Of CtrPto.f77DlgRelatEspecial)()
        Programa.Ui(Sub()
                        t.lstRelat.ListIndex = -1
                        t.cmdImprime.PerformClick()
                        t.Close()
                    End Sub)
        Programa.Espera(200)
        Assert.Contains("Selecione um relatório!", Programa.Mensagens)
    End Sub

    ' Ocorrências recebidas with an occurrence nobody has in 2026/11 chosen: nothing to export,
    ' the screen says so and writes no file.
    <Fact>
    Public Sub OcorrenciasRecebidasSemNinguemNaoExporta()
        Processa()
        Dim incluidas = Ocorrencias(2, 549)
        Dim arquivo = IO.Path.Combine(CtrPto.CR77LibLogin.HSIS.DiretorioTemp, "REC18VAZIO.CSV")
        If IO.File.Exists(arquivo) Then IO.File.Delete(arquivo)
        Dim aviso As Boolean
        Try
            Menu("mnuRelatOpc", 17)
            Dim t = Tela(Of CtrPto.F77RelOcorrenciasRec)()
            Programa.Ui(Sub()
                            t.mskCompet.Text = "202611"
                            Sai(t.mskCompet)
                            For i = 0 To t.lstOcorrencias.ListCount - 1
                                t.lstOcorrencias.Selected(i) = t.lstOcorrencias.List(i).StartsWith("0549 ")
                            Next
                            t.optCSV.Checked = True
                        End Sub)
            SalvaComo(arquivo)
            Imprime(t)
            ' The same to Excel: the wait message is taken down too.
            Programa.Ui(Sub() t.optXLS.Checked = True)
            SalvaComo(arquivo & ".xlsx")
            Imprime(t)
            Programa.Ui(Sub() aviso = t.CrMsgAviso1.Visible)
            Programa.Ui(Sub() t.Close())
        Finally
            TiraOcorrencias(incluidas)
        End Try
        Assert.Contains("Nenhum colaborador selecionado com os filtros informados!", Programa.Mensagens)
        Assert.False(IO.File.Exists(arquivo) OrElse IO.File.Exists(arquivo & ".xlsx"))
        Assert.False(aviso, "a mensagem de espera ficou na tela")
    End Sub

End Class
