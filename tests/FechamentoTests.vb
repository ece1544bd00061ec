Option Strict Off
Option Explicit On

Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Closing jobs on the competence ProcessamentoTests processes for its two people
''' (17001 day schedule, 17002 night schedule), each from its menu item in MDIPonto.
''' </summary>
Public Class FechamentoTests

    ''' <summary>
    ''' Runs a non-public menu-array click handler of the main window by name. The item index is
    ''' passed as a Short so that the single-parameter handler is matched. The reflection call
    ''' happens inside Programa.Ui, as every touch of a form in these tests does.
    ''' </summary>
    Private Shared Sub Menu(ByVal metodo As String, ByVal indice As Short)
        Dim m = Programa.Principal()
        Programa.Ui(Sub() m.GetType().GetMethod(metodo, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(m, New Object() {indice}))
    End Sub

    ''' <summary>
    ''' Invokes a form's private parameterless click handler by name, the way a click on that button
    ''' would reach it. It does not go through Programa.Ui, so each caller runs it inside a
    ''' Programa.Ui block. A misspelled name makes GetMethod return Nothing, and the Invoke then
    ''' throws.
    ''' </summary>
    Private Shared Sub Clica(ByVal tela As Object, ByVal metodo As String)
        tela.GetType().GetMethod(metodo, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(tela, Nothing)
    End Sub

    ' The user picks the row of this code in the pick list with this title that the next action opens.
    Private Shared Sub Escolhe(ByVal titulo As String, ByVal codigo As String)
        ' Must be called before the action that opens the pick list. That action blocks in the
        ' modal dialog, but a Windows Forms timer created on the UI thread keeps ticking through
        ' the dialog's message loop. So the handler below can act while the test's own call is
        ' still waiting.
        Programa.Ui(Sub()
                        Dim relogio As New Timer With {.Interval = 50}
                        AddHandler relogio.Tick, Sub()
                                                     ' Only a modal form with exactly this title
                                                     ' qualifies. Until the dialog is up, each 50 ms tick
                                                     ' returns without doing anything.
                                                     Dim f = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Text = titulo AndAlso x.Modal)
                                                     If f Is Nothing Then Exit Sub
                                                     ' The timer is stopped before acting, so no second
                                                     ' tick can repeat the selection while OK is closing
                                                     ' the dialog.
                                                     relogio.Stop()
                                                     Dim lista = f.Controls.OfType(Of ListView)().First()
                                                     ' First throws when no row's text equals the code,
                                                     ' so a missing entry fails inside the tick instead
                                                     ' of picking another row.
                                                     lista.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = codigo).Selected = True
                                                     ' OK is looked for in the dialog's first
                                                     ' FlowLayoutPanel. PerformClick closes the dialog
                                                     ' through its own handler, which lets the blocked
                                                     ' action continue with the chosen row.
                                                     f.Controls.OfType(Of FlowLayoutPanel)().First().Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                                                 End Sub
                        ' Programa.Ui returns right after starting the timer; the selection
                        ' happens later, during the next action.
                        relogio.Start()
                    End Sub)
    End Sub

    ' The payroll items (rubricas 17xx) that pay the occurrences of the two people's union 017 in
    ' the occurrence register: late 2, absence 6, overtime 8, night 18, rest-day work 36; the
    ' generic occurrence the station's table starts from is added where the register lacks it.
    ' Gives back what takes them away again.
    Private Shared Function Rubricas() As Action
        ' Processa runs first, so the competence and the two people exist before their union's
        ' items are laid over them.
        ProcessamentoTests.Processa()
        ' Both inserts select from dual only when the key is absent, so reruns add nothing and
        ' rows already present are kept.
        Programa.Sql("insert into SINDICATO (sinCodSindicato, sinNomeSindicato, sinHabilitado) select '017', 'Sindicato 017', 1 from dual where not exists (select 1 from SINDICATO where sinCodSindicato = '017')")
        Programa.Sql("insert into TIPO_PESSOA (tppCodTipoPessoa, tppDenominacao) select '01', 'Empregado' from dual where not exists (select 1 from TIPO_PESSOA where tppCodTipoPessoa = '01')")
        ' Rubricas 1700-1799 and union 017's occurrences are wiped first, so leftovers of a failed
        ' run cannot double the rows the screens read.
        Programa.Sql("delete from RUBRICA where rubCodigoRubrica between 1700 and 1799")
        Programa.Sql("delete from CPA_OCORRENCIA where Sindicato = '017'")
        Dim incluidas As New List(Of Integer)
        For Each cod In New Integer() {2, 6, 8, 18, 36}
            ' Each occurrence code maps to rubrica 1700 + code: 2 gives 1702, 18 gives 1718, 36
            ' gives 1736.
            Programa.Sql("insert into RUBRICA (rubCodEmpresa, rubCodigoRubrica, rubDenominacao, rubHabilitada, rubTipo) values ('000', " & (1700 + cod) & ", 'Rubrica " & (1700 + cod) & "', 0, 'P')")
            Programa.Sql("insert into CPA_OCORRENCIA (Codigo, Sindicato, TpPessoa, Descricao, Opcional, Duracao, CodRubrica, CausaExcecao, VisNoPortal, Habilitado) values (" & cod & ", '017', 'XX', 'Ocorrência " & cod & "', 0, 0, " & (1700 + cod) & ", 0, 0, 0)")
            ' The generic row (union XXX, type XX) is inserted only where missing, and its code is
            ' remembered in incluidas. Cleanup then removes only what this call added and leaves
            ' rows that were there before.
            If CInt(Programa.Sql("select count(*) from CPA_OCORRENCIA where Codigo = " & cod & " and Sindicato = 'XXX' and TpPessoa = 'XX'").Fields(0).Value) = 0 Then
                Programa.Sql("insert into CPA_OCORRENCIA (Codigo, Sindicato, TpPessoa, Descricao, Opcional, Duracao, CodRubrica, CausaExcecao, VisNoPortal, Habilitado) values (" & cod & ", 'XXX', 'XX', 'Ocorrência " & cod & "', 0, 0, 0, 0, 0, 0)")
                incluidas.Add(cod)
            End If
        Next
        ' The returned cleanup closes over incluidas; callers run it in a Finally once the screens
        ' are done.
        Return Sub()
                   Programa.Sql("delete from CPA_OCORRENCIA where Sindicato = '017'")
                   ' Skipped when nothing was added, since an empty "in ()" list is not valid SQL.
                   ' With 6 and 18 added, the condition reads "Codigo in (6, 18)".
                   If incluidas.Count > 0 Then Programa.Sql("delete from CPA_OCORRENCIA where Sindicato = 'XXX' and TpPessoa = 'XX' and Codigo in (" & String.Join(", ", incluidas) & ")")
                   Programa.Sql("delete from RUBRICA where rubCodigoRubrica between 1700 and 1799")
                   ' The results the apuração wrote for the two people are cleared too, so the
                   ' next run computes them afresh.
                   Programa.Sql("delete from CPA_MOVIMENTO_APURADO where CodPessoa in (17001, 17002)")
               End Sub
    End Function

    ' Apuração do ponto for 2026/11, each badge searched as a user does: the day person's 20 min
    ' late (0,20), 27 absent days of 8 h (216,00), 2 h overtime (2,00) and 4 h on the DSR (4,00);
    ' the night person's 7 h of night work (7,00) and 28 absent days of 7 h (196,00). Printing the
    ' last one hands the report the competence and that person.
    <Fact>
    Public Sub Apuracao_lista_as_rubricas_das_duas_pessoas()
        Dim limpa = Rubricas()
        ' Taken a second before the test starts, so a report written during the test passes the
        ' ">= antes" filter below even where file times are coarse.
        Dim antes As Date = Now.AddSeconds(-1)
        Dim linhas As New List(Of String)
        Try
            Menu("mnuOperProcOpc_Click", 0)
            Dim t As CtrPto.f77ListaApuracao = Nothing
            ' The default instance is read on the UI thread, where the menu handler showed it.
            Programa.Ui(Sub() t = CtrPto.My.MyProject.Forms.f77ListaApuracao)
            ' Both badges are searched in turn on the same screen. linhas collects the results in
            ' this order, which the expected string follows.
            For Each cracha In New String() {"17001", "17002"}
                Programa.Ui(Sub()
                                t.txCompetencia.Text = "202611"
                                t.txCracha.Text = cracha
                                Clica(t, "cmdBusca_Click")
                                ' Row 0 of the grid is its header. Column 0 holds the rubrica and
                                ' column 2 its value, so the day person's late row becomes
                                ' "17001:1702=0,20". Blank rows are skipped.
                                For r = 1 To t.grGrid.Rows - 1
                                    If t.grGrid.TextMatrix(r, 0) <> "" Then linhas.Add(cracha & ":" & t.grGrid.TextMatrix(r, 0) & "=" & t.grGrid.TextMatrix(r, 2))
                                Next
                            End Sub)
            Next
            ' The list is printed while its grid still holds 17002's search. The print screen's
            ' default instance is then printed as well, and the report file checked below records
            ' what it was handed.
            Imprime(t)
            Dim imp As CtrPto.f77ListaApuraImp = Nothing
            Programa.Ui(Sub() imp = CtrPto.My.MyProject.Forms.f77ListaApuraImp)
            Imprime(imp)
            Programa.Ui(Sub()
                            imp.Close()
                            t.Close()
                        End Sub)
        Finally
            ' Cleanup runs before the asserts, which use only linhas and the report file, so a
            ' failed assert leaves no 17xx rows behind.
            limpa()
        End Try
        Assert.Equal("17001:1702=0,20 17001:1706=216,00 17001:1708=2,00 17001:1736=4,00 17002:1706=196,00 17002:1718=7,00", String.Join(" ", linhas))
        ' Only report files written since antes count, so files from earlier runs in the same
        ' directory are ignored. Of those, the last one in GetFiles' order is taken.
        Dim registro = IO.Directory.GetFiles(CtrPto.CR77LibLogin.HSIS.DiretorioTemp, "Relatorio_ptoListaApuracao_*.txt").Where(Function(f) IO.File.GetLastWriteTime(f) >= antes).LastOrDefault()
        ' The screen's messages go into the failure text to show why no report was written.
        Assert.True(registro IsNot Nothing, "nenhum relatório registrado: " & String.Join(" | ", Programa.Mensagens))
        ' The selection formula must name competence 202611 and person 17002, the last badge
        ' searched.
        Assert.Contains("{CPA_MOVIMENTO_APURADO.Competencia} = 202611 and {MATRICULA_EXTERNA.mteCodPessoa} = 17002", IO.File.ReadAllText(registro))
    End Sub

    ' The closing list refuses a search with no competence, or for a badge nobody has, with the
    ' screen's message, and lists nothing.
    <Theory>
    <InlineData("", "17001", "Competência inválida.")>
    <InlineData("202611", "17999", "Informe o crachá.")>
    Public Sub Apuracao_recusa_a_busca(ByVal compet As String, ByVal cracha As String, ByVal mensagem As String)
        ' Processa gives the searches real data, so an empty grid comes from the refusal and not
        ' from missing rows.
        ProcessamentoTests.Processa()
        ' Messages are cleared so that only this search's messages can match.
        Programa.Mensagens.Clear()
        Menu("mnuOperProcOpc_Click", 0)
        Dim linhas As Integer
        Programa.Ui(Sub()
                        Dim t = CtrPto.My.MyProject.Forms.f77ListaApuracao
                        t.txCompetencia.Text = compet
                        t.txCracha.Text = cracha
                        Clica(t, "cmdBusca_Click")
                        ' Rows 1 to Rows - 1 skip the header. With only the header left, Range(1,
                        ' 0) is empty and the count is 0.
                        linhas = Enumerable.Range(1, t.grGrid.Rows - 1).Count(Function(r) t.grGrid.TextMatrix(r, 0) <> "")
                        t.Close()
                    End Sub)
        ' Assert.Contains on the collection needs one message equal to the expected text, not
        ' merely containing it.
        Assert.Contains(mensagem, Programa.Mensagens)
        Assert.Equal(0, linhas)
    End Sub

    ''' <summary>
    ''' Writes the AFDT file of branch 17 for November 2026 from its screen. It then checks that
    ''' each person's first punch comes out as a type 2 record.
    ''' </summary>
    <Fact>
    Public Sub AFDT_grava_as_marcacoes_das_duas_pessoas()
        ProcessamentoTests.Processa()
        ' Branch 17 is deleted and inserted again, so every run starts from the same row.
        Programa.Sql("delete from FILIAL where filCodEmpresa = '0001' and filNroFilial = 17")
        Programa.Sql("insert into FILIAL (filCodEmpresa, filNroFilial, filNomeFilial, filHabilitado, filCGCCompleto, filCEINumero) values ('0001', 17, 'Filial 17', 0, '17000000000117', '')")
        ' The clock's AFDT register of both people's punches (the import writes them, the seed of
        ' ProcessamentoTests goes straight to CPA_AFD_TR3).
        Programa.Sql("delete from CPA_AFDT_TR2 where NroPIS in ('1700000001', '1700000002')")
        ' Each string gives date, time, PIS, entry or exit, and sequence. The night person's exit
        ' falls on the 3rd, the day after the entry.
        For Each r In New String() {"'2026-11-02', '0820', '1700000001', 'E', 1", "'2026-11-02', '1200', '1700000001', 'S', 1",
                                    "'2026-11-02', '2200', '1700000002', 'E', 1", "'2026-11-03', '0500', '1700000002', 'S', 1"}
            Programa.Sql("insert into CPA_AFDT_TR2 (Competencia, DataMarcacao, HoraMarcacao, NroPIS, TipoMarcacao, NroSeqEmpregado, TipoOperacao) values (202611, " & r & ", 'O')")
        Next
        ' Moving both people to branch 17 lets the selection of that branch alone reach their
        ' punches.
        Programa.Sql("update MATRICULA_EXTERNA set mteNroFilial = 17 where mteCodPessoa in (17001, 17002)")
        Dim arquivo = IO.Path.Combine(IO.Path.GetTempPath(), "AFDT17")
        ' The screen appends company and branch to the path it is given, so the test knows the
        ' name in advance. The old file is deleted so an earlier run's output cannot satisfy the
        ' asserts.
        Dim nome = arquivo & "_0001_0017.txt"
        If IO.File.Exists(nome) Then IO.File.Delete(nome)
        Menu("mnuUtilOpc_Click", 5)
        Programa.Ui(Sub()
                        Dim t = CtrPto.My.MyProject.Forms.f77GeraAFDT
                        ' The private sArquivo field is set by reflection and the label shows the
                        ' same path, so the file is written where the test reads it.
                        t.GetType().GetField("sArquivo", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(t, arquivo)
                        t.lblArquivo.Caption = arquivo
                        ' Dates are typed as ddmmyyyy, without separators.
                        t.txDataInicial.Text = "01112026"
                        t.txDataFinal.Text = "30112026"
                        ' Every entry is set explicitly, so only the one starting with 0017 stays
                        ' selected.
                        For i = 0 To t.lstFilial.ListCount - 1
                            t.lstFilial.Selected(i) = t.lstFilial.List(i).StartsWith("0017")
                        Next
                        t.GetType().GetMethod("cmdGera_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(t, Nothing)
                        ' The form is unloaded right after the click, inside the same Ui call.
                        VBLibrary.VB6Methods.Unload6(t)
                    End Sub)
        ' ReadAllLines throws if the screen wrote no file.
        Dim linhas = IO.File.ReadAllLines(nome)
        Assert.True(linhas.Length > 1, String.Join(" | ", Programa.Mensagens))
        ' Index 9, the tenth character, is compared with the record type. The PIS appears padded
        ' to twelve digits, so 1700000001 becomes 001700000001.
        Assert.Contains(linhas, Function(l) l.Substring(9, 1) = "2" AndAlso l.Contains("02112026" & "0820") AndAlso l.Contains("001700000001"))
        Assert.Contains(linhas, Function(l) l.Substring(9, 1) = "2" AndAlso l.Contains("02112026" & "2200") AndAlso l.Contains("001700000002"))
    End Sub

    ''' <summary>
    ''' Writes the ACJEF file of branch 17 for November 2026. It then checks that a type 3 record
    ''' carries each person's PIS, day and start time.
    ''' </summary>
    <Fact>
    Public Sub ACJEF_grava_as_jornadas_das_duas_pessoas()
        ProcessamentoTests.Processa()
        Programa.Sql("delete from FILIAL where filCodEmpresa = '0001' and filNroFilial = 17")
        Programa.Sql("insert into FILIAL (filCodEmpresa, filNroFilial, filNomeFilial, filHabilitado, filCGCCompleto, filCEINumero) values ('0001', 17, 'Filial 17', 0, '17000000000117', '')")
        ' Every schedule the file lists carries its ACJEF code.
        Programa.Sql("update CPA_HORARIO set CodigoCJEF = case CodHorario when 'H17D' then 1 when 'H17N' then 2 else 0 end where CodigoCJEF is null or CodHorario in ('H17D', 'H17N')")
        ' As in the AFDT test, both people move to branch 17 so that selecting that branch reaches
        ' them.
        Programa.Sql("update MATRICULA_EXTERNA set mteNroFilial = 17 where mteCodPessoa in (17001, 17002)")
        Dim arquivo = IO.Path.Combine(IO.Path.GetTempPath(), "ACJEF17")
        Dim nome = arquivo & "_0001_0017.txt"
        ' Deleted first so only this run's output can be read.
        If IO.File.Exists(nome) Then IO.File.Delete(nome)
        Menu("mnuUtilOpc_Click", 6)
        Programa.Ui(Sub()
                        Dim t = CtrPto.My.MyProject.Forms.f77GeraACJEF
                        t.GetType().GetField("sArquivo", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(t, arquivo)
                        t.lblArquivo.Caption = arquivo
                        t.txDataInicial.Text = "01112026"
                        t.txDataFinal.Text = "30112026"
                        For i = 0 To t.lstFilial.ListCount - 1
                            t.lstFilial.Selected(i) = t.lstFilial.List(i).StartsWith("0017")
                        Next
                        t.GetType().GetMethod("cmdGera_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(t, Nothing)
                        VBLibrary.VB6Methods.Unload6(t)
                    End Sub)
        ' Existence is checked first, so a missing file fails with the screen's messages rather
        ' than an exception from ReadAllLines.
        Assert.True(IO.File.Exists(nome), String.Join(" | ", Programa.Mensagens))
        Dim linhas = IO.File.ReadAllLines(nome)
        Assert.True(linhas.Length > 1, String.Join(" | ", Programa.Mensagens))
        ' The record is found by PIS, date and time run together: 001700000001, 04112026, 0800.
        Assert.Contains(linhas, Function(l) l.Substring(9, 1) = "3" AndAlso l.Contains("001700000001" & "04112026" & "0800"))
        Assert.Contains(linhas, Function(l) l.Substring(9, 1) = "3" AndAlso l.Contains("001700000002" & "02112026" & "2200"))
    End Sub

    ' Exportação de dados of company 0001 for 2026/11 as a user does it: the competence open, the
    ' sheet F17 picked (calculated for 2026/11, its rubricas the 17xx that only the two people's
    ' union pays), lot L17, no people chosen; muda alters the screen or data before the export.
    Private Shared Sub Exporta(Optional ByVal muda As Action(Of CtrPto.f77ExportaMovimentoNew) = Nothing)
        ' Rubricas comes first, so the processed competence and the 17xx rubricas exist before the
        ' sheet is linked to them.
        Dim limpa = Rubricas()
        ' tira removes sheet F17 from its three tables, e.g. "delete from TIPOFOLHA where
        ' tflCodFolha = 'F17'", plus the competence row. It runs before the inserts to clear
        ' leftovers, and again in the Finally.
        Dim tira = Sub()
                       For Each t In New String() {"TIPOFOLHA where tflCodFolha", "PARAMCALC where pclCodFolha", "TIPOFOLHA_RUBRICA where ttrTipoFolha"}
                           Programa.Sql("delete from " & t & " = 'F17'")
                       Next
                       Programa.Sql("delete from CPA_COMPETENCIA where CodEmpresa = '0001' and Competencia = 202611")
                   End Sub
        tira()
        ' F17's MOVIMENTO and MOVIMENTO_LOTE rows are cleared only here, not in cleanup. That way
        ' Movimento() and the lot check can still read what the export wrote after Exporta
        ' returns.
        Programa.Sql("delete from MOVIMENTO where movTipoFolhaSecund = 'F17'")
        Programa.Sql("delete from MOVIMENTO_LOTE where mltTipoFolhaSecund = 'F17'")
        Programa.Sql("insert into TIPOFOLHA (tflCodEmpresa, tflCodFolha, tflDenominFolha, tflTipoFolha, tflHabilitado) values ('0001', 'F17', 'Folha 17', '1', 0)")
        Programa.Sql("insert into PARAMCALC (pclCodEmpresa, pclCodFolha, pclDataCompetencia, pclDtInicVigencia, pclDtFimVigencia, pclCaracFolha, pclReserva) values ('0001', 'F17', 202611, '2026-11-01', '2026-11-30', 0, '0F17')")
        ' Every 17xx rubrica present is linked to sheet F17.
        Programa.Sql("insert into TIPOFOLHA_RUBRICA (ttrTipoFolha, ttrCodigoRubrica) select 'F17', rubCodigoRubrica from RUBRICA where rubCodigoRubrica between 1700 and 1799")
        ' Sit 1 is the open state the export checks; the refused-export case sets it to 0.
        Programa.Sql("insert into CPA_COMPETENCIA (CodEmpresa, Competencia, Sit) values ('0001', 202611, 1)")
        ' Messages are cleared so the asserts see only this export's.
        Programa.Mensagens.Clear()
        Try
            Menu("mnuOperProcOpc_Click", 1)
            Dim t As CtrPto.f77ExportaMovimentoNew = Nothing
            Programa.Ui(Sub()
                            t = CtrPto.My.MyProject.Forms.f77ExportaMovimentoNew
                            t.txCompetencia.Text = "202611"
                        End Sub)
            ' Armed before cmdFolhas_Click, which opens the Folhas de Pagto list modally; the
            ' timer picks F17 and presses OK.
            Escolhe("Folhas de Pagto", "F17")
            Programa.Ui(Sub()
                            Clica(t, "cmdFolhas_Click")
                            t.txIdProc.Text = "L17"
                            t.txDenomLote.Text = "Lote 17"
                            Clica(t, "cmdLimpaColab_Click")
                            ' muda runs after every field is filled and just before the export, so
                            ' whatever it changes is what the export sees.
                            If muda IsNot Nothing Then muda(t)
                            Clica(t, "cmdExporta_Click")
                            t.Close()
                        End Sub)
        Finally
            ' Cleanup runs even when the export throws; tira also deletes the competence row.
            limpa()
            tira()
        End Try
    End Sub

    ' The payroll's MOVIMENTO of sheet F17 for 2026/11: person:rubrica=reference.
    Private Shared Function Movimento() As String
        ' References are summed per person and rubrica and ordered. The result therefore does not
        ' depend on how many lines the export split them into.
        Dim rs = Programa.Sql("select movCodPessoa, movCodRubrica, sum(movReferencia) from MOVIMENTO where movTipoFolhaSecund = 'F17' and movDataCompetencia = 202611 group by movCodPessoa, movCodRubrica order by movCodPessoa, movCodRubrica")
        Dim linhas As New List(Of String)
        Do Until rs.EOF
            ' Each row becomes person:rubrica=sum with four decimals, e.g. 17001:1702=0.3333. No
            ' rows give an empty string.
            linhas.Add(rs.Fields(0).Value & ":" & rs.Fields(1).Value & "=" & Format(rs.Fields(2).Value, "0.0000"))
            rs.MoveNext()
        Loop
        Return String.Join(" ", linhas)
    End Function

    ' The export writes each of the two people's rubricas with its hours in hundredths (20 min
    ' late 0.3333; 216 h and 196 h absent; 2 h overtime; 4 h on the DSR; 7 h of night work) in one
    ' lot of six.
    <Fact>
    Public Sub Exportacao_grava_o_movimento_da_folha_das_duas_pessoas()
        Exporta()
        ' Hours become decimal hundredths: 20 minutes are 20 / 60 = 0.3333, and the absences are
        ' 27 x 8 = 216 and 28 x 7 = 196.
        Assert.Equal("17001:1702=0.3333 17001:1706=216.0000 17001:1708=2.0000 17001:1736=4.0000 17002:1706=196.0000 17002:1718=7.0000", Movimento())
        ' The lot's launch count equals the six lines above.
        Assert.Equal(6, CInt(Programa.Sql("select mltQtdeLancamento from MOVIMENTO_LOTE where mltTipoFolhaSecund = 'F17' and mltCodLote = 'L17'").Fields(0).Value))
    End Sub

    ' With some of the branches ticked, only their people's rubricas are exported: 17002 moved to
    ' a branch of its own, the branch of 17001 ticked alone.
    <Fact>
    Public Sub Exportacao_de_uma_filial_grava_so_as_suas_pessoas()
        ' 17001's branch is read first. 17002 is moved away to branch 18 and put back on that same
        ' branch in the Finally.
        Dim filial = CInt(Programa.Sql("select mteNroFilial from MATRICULA_EXTERNA where mteCodPessoa = 17001").Fields(0).Value)
        Dim apaga As New List(Of String)
        ' Each branch row is inserted only if missing, and its delete is kept in apaga, so only
        ' rows added here are removed.
        For Each f In New Integer() {filial, 18}
            If Programa.Sql("select 1 from FILIAL where filCodEmpresa = '0001' and filNroFilial = " & f).EOF Then
                Programa.Sql("insert into FILIAL (filCodEmpresa, filNroFilial, filNomeFilial, filHabilitado) values ('0001', " & f & ", 'Filial " & f & "', 0)")
                apaga.Add("delete from FILIAL where filCodEmpresa = '0001' and filNroFilial = " & f)
            End If
        Next
        Programa.Sql("update MATRICULA_EXTERNA set mteNroFilial = 18 where mteCodPessoa = 17002")
        Try
            Exporta(Sub(t)
                        ' An entry is selected only if it starts with company 0001 and 17001's
                        ' branch in four digits; branch 17 would match "0001 - 0017 - ".
                        For i = 0 To t.lstFilial.Items.Count - 1
                            t.lstFilial.Selected(i) = CStr(t.lstFilial.Items(i)).StartsWith("0001 - " & Format(filial, "0000") & " - ")
                        Next
                    End Sub)
        Finally
            Programa.Sql("update MATRICULA_EXTERNA set mteNroFilial = " & filial & " where mteCodPessoa = 17002")
            apaga.ForEach(Sub(c) Programa.Sql(c))
        End Try
        ' Only 17001's four rubricas remain; 17002's two do not appear.
        Assert.Equal("17001:1702=0.3333 17001:1706=216.0000 17001:1708=2.0000 17001:1736=4.0000", Movimento())
    End Sub

    ' The export is refused, with the screen's message and nothing written, when the competence is
    ' not open, the lot has no code or the period starts after it ends.
    <Theory>
    <InlineData("competência fechada", "Competência encerrada para alterações, para o processamento habilite a competência na listagem de competências.")>
    <InlineData("lote sem código", "Informe o Código de identificação do lote")>
    <InlineData("datas invertidas", "Data inicial deve ser menor ou igual a data final.")>
    Public Sub Exportacao_recusada(ByVal caso As String, ByVal mensagem As String)
        ' Each case changes one thing after the screen is filled, just before the export.
        Exporta(Sub(t)
                    Select Case caso
                        ' The competence is closed through the application's own connection, after
                        ' the screen was filled.
                        Case "competência fechada" : CtrPto.CR77LibLogin.HSIS.BDConexao.Execute("update CPA_COMPETENCIA set Sit = 0 where CodEmpresa = '0001' and Competencia = 202611")
                        Case "lote sem código" : t.txIdProc.Text = ""
                        Case "datas invertidas"
                            t.txDataInicial.Text = "30112026"
                            t.txDataFinal.Text = "01112026"
                    End Select
                End Sub)
        Assert.Contains(mensagem, Programa.Mensagens)
        ' Movimento is empty because Exporta deleted sheet F17's lines before the refused export
        ' ran.
        Assert.Equal("", Movimento())
    End Sub

End Class
