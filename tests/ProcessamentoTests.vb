Option Strict Off
Option Explicit On

Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Processing and closing: two people with a day schedule (08:00-12:00, 13:00-17:00)
''' and a night schedule (22:00-05:00), their punches imported into CPA_AFD_TR3, processed for
''' the competence 2026/11 from Operações > Processamento do ponto as a user does.
''' </summary>
Public Class ProcessamentoTests

    ''' <summary>
    ''' Competence as year and month (2026/11). It is stamped on every punch and filters every
    ''' occurrence query, so inserts and checks always agree.
    ''' </summary>
    Private Const Compet As Integer = 202611
    Private Const Dia As Integer = 17001      ' day schedule: 2/11 late, 3/11 absent, 4/11 overtime, 8/11 (DSR) worked
    Private Const Noite As Integer = 17002    ' night schedule: 2/11 22:00 to 05:00

    ''' <summary>
    ''' Shared rather than an instance field, because xUnit builds a new instance for each test. It
    ''' lets the first test to call Processa set everything up, and every later test reuses the same
    ''' processed data.
    ''' </summary>
    Private Shared preparado As Boolean

    Private Shared Sub Pessoa(ByVal cod As Integer, ByVal horario As String)
        ' PIS built from the code: 17001 gives "170000000" & 1 = "1700000001". This is the same
        ' rule Marca uses and the value the cleanup deletes by, so punches reach their person.
        Dim pis = "170000000" & (cod - 17000)
        Programa.Sql("insert into PESSOA_FISICA (pfiCodPessoa, pfiPISNumeroDigito) values (" & cod & ", '" & pis & "')")
        Programa.Sql("insert into PESSOA_FUNC (pfuCodPessoa, pfuCodLotacao, pfuDtInicioContrato) values (" & cod & ", 'L17', '2020-01-01')")
        Programa.Sql("insert into PESSOA_FIS_FUNC (pffCodPessoa, pffCodHorario, pffCodSindicato) values (" & cod & ", '" & horario & "', '017')")
        Programa.Sql("insert into PESSOA_PESS (pesCodPessoa, pesNomeExtenso, pesTipoPessoa, pesEmail) values (" & cod & ", 'Pessoa " & cod & "', '01', 'p" & cod & "@empresa.com')")
        ' The badge is the person's own code. The CST0046 test relies on this when it types the
        ' code as both ends of the badge range.
        Programa.Sql("insert into CPA_PESSOA (CodPessoa, Cracha, VIP, TipoHorario) values (" & cod & ", '" & cod & "', 0, 0)")
        Programa.Sql("insert into MATRICULA_EXTERNA (mteCodEmpresa, mteCodPessoa, mteNroMatrExterno, mteNomeExtenso, mteNroFilial, mteUltSituacao) values ('0001', " & cod & ", '" & cod & "', 'Pessoa " & cod & "', 1, 1)")
    End Sub

    Private Shared Sub Horario(ByVal cod As String, ByVal t1i As Integer, ByVal t1f As Integer, ByVal t2i As Integer, ByVal t2f As Integer)
        Programa.Sql("insert into RGL_HORARIO (CodEmpresa, CodHorario, CodGrupo, Descricao) values ('0001', '" & cod & "', 'G17', 'Horário " & cod & "')")
        Programa.Sql("insert into CPA_HORARIO (CodEmpHorario, CodHorario, TipoCiclo) values ('0001', '" & cod & "', 0)")
        ' Times are minutes from midnight: 480/720/780/1020 are 08:00/12:00/13:00/17:00. The same
        ' pattern is written for weekday 0 of cycle 1, with no day off.
        Programa.Sql("insert into CPA_HORARIO_JORNADA (CodEmpHorario, CodHorario, Ciclo, DiaSemana, Turno1Inicio, Turno1Fim, Turno2Inicio, Turno2Fim, Folga, DispensaCalendario) values ('0001', '" & cod & "', 1, 0, " & t1i & ", " & t1f & ", " & t2i & ", " & t2f & ", 0, 0)")
    End Sub

    Private Shared Sub Marca(ByVal cod As Integer, ByVal data As String, ByVal ParamArray horas As String())
        For Each h In horas
            ' One row per time given, each carrying the PIS derived exactly as in Pessoa and the
            ' person's code.
            Programa.Sql("insert into CPA_AFD_TR3 (Competencia, NroPIS, DataMarcacao, HoraMarcacao, Desconsidera, NroFabricaREP, PontoWEB, CodPessoa) values (" & Compet & ", '170000000" & (cod - 17000) & "', '" & data & "', '" & h & "', 0, '00000000000000000', 0, " & cod & ")")
        Next
    End Sub

    Private Shared Function Ocorrencia(ByVal cod As Integer, ByVal dia As Integer, ByVal codOcor As Integer) As Object
        ' Occurrences have no date of their own. They are joined to the day image by person,
        ' competence and Indice, then filtered by the day of DataMarcada and summed over that day.
        Dim rs = Programa.Sql("select sum(o.ValorOcorrencia) from CPA_OCORRENCIA_PONTO o, CPA_IMAGEM_PONTO i where o.CodPessoa = " & cod &
                              " and o.Competencia = " & Compet & " and o.CodOcorrencia = " & codOcor & " and i.CodPessoa = o.CodPessoa and i.Competencia = o.Competencia" &
                              " and i.Indice = o.Indice and day(i.DataMarcada) = " & dia)
        ' A sum over no rows still returns one row, holding NULL, so both that case and an empty
        ' result come back as Nothing. Assert.Null can then check that an occurrence is absent.
        If rs.EOF OrElse IsDBNull(rs.Fields(0).Value) Then Return Nothing
        Return CInt(rs.Fields(0).Value)
    End Function

    ' Both people, their schedules, the Sunday 8/11 as DSR in the group's calendar and the
    ' punches, then the competence processed from the menu (the screen's Processa button, the
    ' two people chosen in its Colaboradores tab).
    Friend Shared Sub Processa()
        If preparado Then Return
        ' Each run starts by deleting whatever the two codes left behind, so the inserts below
        ' never meet existing rows. Each string is completed into "delete from <table> where
        ' <column> in (17001, 17002)".
        For Each t In New String() {"PESSOA_FISICA where pfiCodPessoa", "PESSOA_FUNC where pfuCodPessoa", "PESSOA_FIS_FUNC where pffCodPessoa",
                                    "PESSOA_PESS where pesCodPessoa", "CPA_PESSOA where CodPessoa", "MATRICULA_EXTERNA where mteCodPessoa",
                                    "CPA_OCORRENCIA_PONTO where CodPessoa", "CPA_IMAGEM_PONTO where CodPessoa"}
            ' The cleanup covers people, contracts, schedules and results. CPA_AFD_TR3 is cleared
            ' separately by PIS.
            Programa.Sql("delete from " & t & " in (" & Dia & ", " & Noite & ")")
        Next
        Programa.Sql("delete from CPA_AFD_TR3 where NroPIS in ('1700000001', '1700000002')")
        Programa.Sql("delete from RGL_HORARIO where CodGrupo = 'G17'")
        Programa.Sql("delete from CPA_HORARIO where CodHorario in ('H17D', 'H17N')")
        Programa.Sql("delete from CPA_HORARIO_JORNADA where CodHorario in ('H17D', 'H17N')")
        Programa.Sql("delete from RGL_HORARIO_CALENDARIO where CodGrupo = 'G17'")
        Horario("H17D", 480, 720, 780, 1020)
        ' The night turn ends at 300 (05:00), which is before its start at 1320 (22:00), so it
        ' crosses midnight. A second turn of 0 to 0 means there is none.
        Horario("H17N", 1320, 300, 0, 0)
        ' 8/11 marked in group G17's calendar. It is the day the DSR test works on.
        Programa.Sql("insert into RGL_HORARIO_CALENDARIO (CodEmpresa, CodGrupo, Dia, TipoOcorrencia) values ('0001', 'G17', '2026-11-08', 1)")
        Pessoa(Dia, "H17D")
        Pessoa(Noite, "H17N")
        Marca(Dia, "2026-11-02", "0820", "1200", "1300", "1700")
        Marca(Dia, "2026-11-04", "0800", "1200", "1300", "1900")
        Marca(Dia, "2026-11-08", "0800", "1200")
        Marca(Noite, "2026-11-02", "2200")
        ' The night shift's exit falls on the next date, 3/11. Processing must pair it with the
        ' 22:00 entry of 2/11.
        Marca(Noite, "2026-11-03", "0500")

        Dim m = Programa.Principal()
        ' The user picks company 0001 again: its parameters are read anew.
        Programa.Ui(Sub()
                        ' Finds the first item whose text starts with "0001". First throws if the
                        ' company is absent, which fails setup early.
                        m.cbEmpresa.ListIndex = Enumerable.Range(0, m.cbEmpresa.Items.Count).First(Function(i) m.cbEmpresa.Items(i).ToString().StartsWith("0001"))
                        ' The private Click handler is invoked by reflection after the index is
                        ' set, so the picker's own handling runs just as for a user's pick.
                        m.GetType().GetMethod("cbEmpresa_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(m, Nothing)
                    End Sub)
        ProcessaTela(Dia, Noite)
        ' Set only after processing returns. If anything above throws, the next test repeats the
        ' whole setup instead of checking half-built data.
        preparado = True
    End Sub

    ' Apontamentos > Processa Marcações for 2026/11, these people chosen in its Colaboradores tab.
    Private Shared Sub ProcessaTela(ByVal ParamArray pessoas As Integer())
        Dim m = Programa.Principal()
        ' Menu option 2 of the operations menu opens the processing screen,
        ' f77ProcessaMarcacaoNew.
        Programa.Ui(Sub() m.GetType().GetMethod("mnuOperOpc_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(m, New Object() {CShort(2)}))
        Programa.Ui(Sub()
                        Dim t = CtrPto.My.MyProject.Forms.f77ProcessaMarcacaoNew
                        ' The screen's Load went through its filter lists.
                        Assert.True(t.frmConsulta.Enabled)
                        t.txCompetencia.Text = "202611"
                        ' The handler is called directly, because assigning Text alone does not
                        ' move focus. The competence is applied as when the user leaves the field.
                        t.txCompetencia_LostFocus()
                        t.SSTab.Tab = 6
                        t.VB6CommandButton2.PerformClick()
                        ' After the button fills the list every row is expected to be selected, so
                        ' the loop below must clear the rows of people not asked for.
                        Assert.Equal(t.ListColab.ListCount, t.ListColab.SelCount)
                        For i = 0 To t.ListColab.ListCount - 1
                            ' The person's code is read from column 112 of each row: Mid takes the
                            ' text from there and Val parses its leading number. A row is selected
                            ' only if that code is in pessoas.
                            t.ListColab.Selected(i) = pessoas.Contains(CInt(Val(Mid(t.ListColab.List(i), 112))))
                        Next
                        t.cmdProcessa_Click()
                    End Sub)
    End Sub

    ' A third person, taken away again: the closing jobs count the two others alone.
    Private Shared Sub Apaga(ByVal cod As Integer)
        For Each t In New String() {"PESSOA_FISICA where pfiCodPessoa", "PESSOA_FUNC where pfuCodPessoa", "PESSOA_FIS_FUNC where pffCodPessoa",
                                    "PESSOA_PESS where pesCodPessoa", "CPA_PESSOA where CodPessoa", "MATRICULA_EXTERNA where mteCodPessoa",
                                    "CPA_OCORRENCIA_PONTO where CodPessoa", "CPA_IMAGEM_PONTO where CodPessoa", "CPA_AFD_TR3 where CodPessoa",
                                    "CPA_MOVIMENTO_APURADO where CodPessoa"}
            ' Each string becomes "delete from <table> where <column> = cod". Apaga runs before a
            ' test's inserts, so reruns start empty, and again after the test so the two-person
            ' counts stay exact.
            Programa.Sql("delete from " & t & " = " & cod)
        Next
    End Sub

    <Fact>
    Public Sub Processamento_grava_dias_e_ocorrencias_das_duas_pessoas()
        Processa()
        ' Both people must have day images, so the day and the night schedule are each processed.
        Assert.Equal(2, CInt(Programa.Sql("select count(distinct CodPessoa) from CPA_IMAGEM_PONTO where Competencia = " & Compet & " and CodPessoa in (" & Dia & ", " & Noite & ")").Fields(0).Value))
        ' Concatenating with "" turns a DBNull or missing value into a string, so the test fails
        ' on the comparison instead of on a cast. The first entry stored is the punch time as
        ' imported.
        Assert.Equal("0820", "" & Programa.Sql("select T1Entrada from CPA_IMAGEM_PONTO where CodPessoa = " & Dia & " and Competencia = " & Compet & " and day(DataMarcada) = 2").Fields(0).Value)
    End Sub

    <Fact>
    Public Sub Atraso_na_entrada_gera_horas_de_atraso()
        Processa()
        ' Entry at 08:20 against 08:00 gives 20 minutes under code 2. No code 6 is expected that
        ' day, since the person came.
        Assert.Equal(20, Ocorrencia(Dia, 2, 2))
        Assert.Null(Ocorrencia(Dia, 2, 6))
    End Sub

    <Fact>
    Public Sub Dia_util_sem_marcacao_gera_falta_da_jornada()
        Processa()
        ' No punches on a weekday: 240 + 240 minutes of the two turns, 480.
        Assert.Equal(480, Ocorrencia(Dia, 3, 6))
    End Sub

    <Fact>
    Public Sub Saida_postergada_gera_horas_extras()
        Processa()
        ' Exit at 19:00 against 17:00 gives 120 minutes under code 8, and no code 2 since the
        ' entry was on time.
        Assert.Equal(120, Ocorrencia(Dia, 4, 8))
        Assert.Null(Ocorrencia(Dia, 4, 2))
    End Sub

    <Fact>
    Public Sub Trabalho_no_DSR_gera_trabalho_em_folga()
        Processa()
        ' 08:00 to 12:00 on the calendar's DSR day gives 240 minutes under code 36. No code 6 is
        ' expected, since the day is not a working day.
        Assert.Equal(240, Ocorrencia(Dia, 8, 36))
        Assert.Null(Ocorrencia(Dia, 8, 6))
    End Sub

    ' Customization CST0046: the menu item opens the older processing screen, which processes
    ' the badge range typed in it, here one person alone.
    <Fact>
    Public Sub CST0046_TelaAntigaProcessaAFaixaDeCrachas()
        Processa()
        Const Outra As Integer = 17003
        ' Clears any leftover of 17003 from an earlier run before inserting it again.
        Apaga(Outra)
        Pessoa(Outra, "H17D")
        ' The badge range becomes a range of registrations of the first badge's grouping.
        Programa.Sql("update MATRICULA_EXTERNA set mteCodAgrupMatr = '01' where mteCodPessoa = " & Outra)
        Marca(Outra, "2026-11-02", "0830", "1200", "1300", "1700")
        Dim m = Programa.Principal()
        Dim sessao = CtrPto.CR77LibLogin.HSIS
        Try
            ' The custom ID changes which screen the menu opens. Finally restores it to "" so the
            ' other tests still get the newer screen.
            sessao.CustomID = "CST0046"
            Programa.Ui(Sub() m.GetType().GetMethod("mnuOperOpc_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(m, New Object() {CShort(2)}))
            Programa.Ui(Sub()
                            Dim t = CtrPto.My.MyProject.Forms.f77ProcessaMarcacao
                            Assert.True(t.Visible)
                            t.txCompetencia.Text = "202611"
                            t.txCompetencia_LostFocus()
                            t.chkPorMatricula.Value = 0
                            ' The click handler is called after the value is set so the screen
                            ' switches from registrations to badge ranges.
                            t.chkPorMatricula_Click()
                            t.txCrachaI.Text = CStr(Outra)
                            ' Both ends of the range are the same badge, so only 17003 is
                            ' processed.
                            t.txCrachaF.Text = CStr(Outra)
                            t.cmdProcessa.PerformClick()
                            t.Close()
                        End Sub)
        Finally
            sessao.CustomID = ""
        End Try
        Try
            ' Entry 08:30 against 08:00 gives 30 minutes late. On 3/11 there are no punches, so a
            ' full 480-minute absence.
            Assert.Equal(30, Ocorrencia(Outra, 2, 2))
            Assert.Equal(480, Ocorrencia(Outra, 3, 6))
        Finally
            ' Runs even when an assert fails, so 17003 never stays behind for the closing counts.
            Apaga(Outra)
        End Try
    End Sub

    ' An e-mail alert on a general occurrence (blank union and person type on the screen): a third
    ' person of union 017, 30 minutes late on 2/11, passes the 10 minutes, and processing queues
    ' the message.
    <Fact>
    Public Sub Aviso_por_email_de_ocorrencia_geral_entra_na_fila()
        Processa()
        Const Outra As Integer = 17004
        Apaga(Outra)
        Pessoa(Outra, "H17D")
        Marca(Outra, "2026-11-02", "0830", "1200", "1300", "1700")
        Programa.Sql("delete from SINDICATO where sinCodSindicato = '017'")
        ' The union row is recreated so the screen's union picker finds "017 - ...".
        Programa.Sql("insert into SINDICATO (sinCodSindicato, sinNomeSindicato, sinHabilitado) values ('017', 'Sindicato 017', 0)")
        Programa.Sql("delete from EML_AVISO where emlCodPessoa = " & Outra)
        ' "replace into" overwrites rows that already exist with these keys, so the e-mail type
        ' 13, server and corporate address are the same on every run.
        Programa.Sql("replace into EML_CADASTRO_EMAIL (cemTipoEmail, cemCodEmailCorp, cemHabilitado) values (13, 17, 0)")
        Programa.Sql("replace into EML_SERVIDOR (esvCodigo, esvHabilitado) values (17, 0)")
        Programa.Sql("replace into EML_EMAIL_CORPOR (ecoCodigo, ecoEmail) values (17, 'ponto@empresa.com')")
        ' The register lists code 2 (taken away again after); the parameter 75 (e-mail to the
        ' employee) as the company's pick reads it, without rebuilding the station's occurrences.
        Dim incluidas = RelatoriosDadosTests.Ocorrencias()
        Dim m = Programa.Principal()
        Dim envia = CtrPto.L_LIB.oRegParam.EnviaEmail
        Try
            ' The old value was kept in envia and is put back in Finally, so the other tests keep
            ' the company's setting.
            CtrPto.L_LIB.oRegParam.EnviaEmail = 2
            Programa.Ui(Sub() m.mnuCadOpc_017.PerformClick())
            Programa.Ui(Sub()
                            Dim f = m.MdiChildren.OfType(Of CtrPto.F77CadOcorrenciasEmail)().Single()
                            f.cbSindicato.ListIndex = Enumerable.Range(0, f.cbSindicato.Items.Count).First(Function(i) f.cbSindicato.Items(i).ToString().StartsWith("017 - "))
                            f.txMinutosEmail.Text = "10"
                            ' Picks the row for code "0002" whose union and person-type columns
                            ' are both blank, the general occurrence.
                            f.grGrid1.CurrentCell = f.grGrid1.Rows.Cast(Of DataGridViewRow)().First(Function(r) "" & r.Cells(0).Value = "0002" AndAlso "" & r.Cells(2).Value = "" AndAlso "" & r.Cells(3).Value = "").Cells(0)
                            ' Control.OnClick is protected, so it is invoked by reflection to
                            ' raise the grid's Click as a user's click would.
                            GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.grGrid1, New Object() {EventArgs.Empty})
                            f.Close()
                        End Sub)
            ProcessaTela(Outra)
            ' Exactly one notice of type 13 is expected for this person, not one per occurrence
            ' row.
            Assert.Equal(1, CInt(Programa.Valor("select count(*) from EML_AVISO where emlCodAviso = 13 and emlCodPessoa = " & Outra)))
            ' The message is found by the address Pessoa gave this person.
            Assert.Contains("Limite de Horas", "" & Programa.Valor("select eeeAssunto from EML_EMAIL_ENVIO where eeePara = 'p" & Outra & "@empresa.com'"))
        Finally
            Programa.Sql("delete from CPA_OCORRENCIA_EMAIL where Sindicato = '017'")
            CtrPto.L_LIB.oRegParam.EnviaEmail = envia
            ' Runs only when the list has codes, since an empty "in ()" would not be valid SQL.
            If incluidas.Count > 0 Then Programa.Sql("delete from CPA_OCORRENCIA where Sindicato = 'XXX' and TpPessoa = 'XX' and Codigo in (" & String.Join(", ", incluidas) & ")")
            Apaga(Outra)
        End Try
    End Sub

    ' A saved query edited, its name cleared and saved: the save is refused, its filters stay.
    <Fact>
    Public Sub Consulta_salva_sem_nome_mantem_os_filtros()
        ' The shared tail of each statement, reused for the delete, the count and the cleanup of
        ' query 9917.
        Const Filtros As String = " from CPA_SALVA_FILTROS where csfNomeTela = 'f77ProcessaMarcacaoNew' and csfCodConsulta = 9917"
        Programa.Sql("delete" & Filtros)
        Programa.Sql("insert into CPA_SALVA_FILTROS (csfNomeTela, csfCodConsulta, csfNomeConsulta, csfCampoFiltro, csfCampoIndex, csfConteudoFiltro) values ('f77ProcessaMarcacaoNew', 9917, 'Consulta 17', 'Check1', 1, '1')")
        Dim m = Programa.Principal()
        Programa.Ui(Sub() m.GetType().GetMethod("mnuOperOpc_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(m, New Object() {CShort(2)}))
        Programa.Ui(Sub()
                        Dim t = CtrPto.My.MyProject.Forms.f77ProcessaMarcacaoNew
                        Dim clica = t.GetType().GetMethod("CRTBAR2_Clicado", BindingFlags.Instance Or BindingFlags.NonPublic)
                        t.TxCodigo.Text = "9917"
                        t.TxNome.Text = "Consulta 17"
                        clica.Invoke(t, New Object() {New VBLibrary.VB6Button("EDITA", 4)})
                        t.TxNome.Text = ""
                        ' The name was cleared after EDITA, so SALVA is pressed with a blank name.
                        ' The stored row must then still exist.
                        clica.Invoke(t, New Object() {New VBLibrary.VB6Button("SALVA", 5)})
                        t.Close()
                    End Sub)
        ' One row, the one inserted above, shows the filters were neither deleted nor duplicated.
        Assert.Equal(1, CInt(Programa.Valor("select count(*)" & Filtros)))
        Programa.Sql("delete" & Filtros)
        ' Ocorrências saves the break chosen (Centro Custo, 7) with its filter set.
        Const Rel As String = " from CPA_SALVA_FILTROS where csfNomeTela = 'F77RelOcorrencias' and csfCodConsulta = 9918"
        Programa.Sql("delete" & Rel)
        RelatoriosDadosTests.Menu(1)
        Dim r = RelatoriosDadosTests.Tela(Of CtrPto.F77RelOcorrencias)()
        Programa.Ui(Sub()
                        ' Break option 7 is chosen before saving, so it is written with the
                        ' filters.
                        r.optQbr(7).Value = True
                        r.TxCodigo.Text = "9918"
                        r.TxNome.Text = "Consulta 18"
                        r.GetType().GetMethod("CRTBAR2_Clicado", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(r, New Object() {New VBLibrary.VB6Button("SALVA", 5)})
                        r.Close()
                    End Sub)
        ' The value is read before the delete and asserted after it, so the cleanup runs even when
        ' the assert fails.
        Dim quebra = "" & Programa.Valor("select csfConteudoFiltro" & Rel & " and csfCampoFiltro = 'Quebra'")
        Programa.Sql("delete" & Rel)
        Assert.Equal("7", quebra)
    End Sub

    <Fact>
    Public Sub Jornada_noturna_gera_adicional_noturno()
        Processa()
        ' 22:00 to 05:00 is 7 hours, 420 minutes under code 18. There is no code 2, since the
        ' entry was at the scheduled 22:00.
        Assert.Equal(420, Ocorrencia(Noite, 2, 18))
        Assert.Null(Ocorrencia(Noite, 2, 2))
    End Sub

End Class
