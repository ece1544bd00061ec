Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Operações: the AFD import and its list, the timecard, the collective excuse, the timesheet and
''' the pending punches, each opened from its MDIPonto menu item.
''' </summary>
Public Class OperacoesTests
    Implements IDisposable

    ''' <summary>
    ''' Competence 2025/11 in yyyymm, the form the tables store; the screens are typed "2025/11".
    ''' </summary>
    Private Const Compet As Integer = 202511

    ' The competence a test opened for calculation is not left open for the others.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit builds a new instance for each test and disposes it afterwards. So this runs after
        ' every test, whether or not that test opened the competence.
        Programa.Sql("DELETE FROM CPA_COMPETENCIA WHERE CodEmpresa = '0001' AND Competencia = " & Compet)
    End Sub

    ' A person of the Ponto with the registration, PIS and badge the screens look up.
    Private Shared Sub Pessoa(cod As Integer, pis As String, Optional horario As String = "")
        ' Every row the person may have from an earlier run is deleted first, including punches
        ' keyed by PIS, pending work and timecard days. The inserts below therefore start from
        ' nothing.
        Programa.Sql("DELETE FROM CPA_PESSOA WHERE CodPessoa = " & cod)
        Programa.Sql("DELETE FROM PESSOA_FISICA WHERE pfiCodPessoa = " & cod)
        Programa.Sql("DELETE FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = " & cod)
        Programa.Sql("DELETE FROM MATRICULA_EXTERNA WHERE mteCodPessoa = " & cod)
        Programa.Sql("DELETE FROM PESSOA_FUNC WHERE pfuCodPessoa = " & cod)
        Programa.Sql("DELETE FROM CPA_AFD_TR3 WHERE NroPIS = '" & pis & "'")
        Programa.Sql("DELETE FROM CPA_PROC_PENDENTE WHERE CodPessoa = " & cod)
        Programa.Sql("DELETE FROM CPA_IMAGEM_PONTO WHERE CodPessoa = " & cod)
        ' Badge and external registration are both the code as text. An empty horario leaves the
        ' person with an empty schedule code.
        Programa.Sql("INSERT INTO CPA_PESSOA (CodPessoa, Cracha) VALUES (" & cod & ", '" & cod & "')")
        Programa.Sql("INSERT INTO PESSOA_FISICA (pfiCodPessoa, pfiPISNumeroDigito) VALUES (" & cod & ", '" & pis & "')")
        Programa.Sql("INSERT INTO PESSOA_FIS_FUNC (pffCodPessoa, pffCodHorario) VALUES (" & cod & ", '" & horario & "')")
        Programa.Sql("INSERT INTO PESSOA_FUNC (pfuCodPessoa, pfuDtInicioContrato) VALUES (" & cod & ", '2020-01-01')")
        ' Company 0001, branch 1 and group 01; the timesheet test's person type S16 uses the same
        ' group.
        Programa.Sql("INSERT INTO MATRICULA_EXTERNA (mteCodEmpresa, mteCodPessoa, mteNroMatrExterno, mteNomeExtenso, mteNroFilial, mteNroFilialChave, mteCodAgrupMatr, mteCandidato) VALUES ('0001', " & cod & ", '" & cod & "', 'Pessoa " & cod & "', 1, 1, '01', 0)")
    End Sub

    ' The menu array's handler, as a click on its item (e.g. mnuOperOpc, 7) reaches it.
    ' The forms are the UI thread's default instances (My.Forms keeps one set a thread).
    Private Shared Sub Menu(arranjo As String, indice As Short)
        ' The company is chosen and messages are cleared before each menu click, so a test's
        ' asserts see only what followed.
        Programa.EscolheEmpresa()
        Programa.Mensagens.Clear()
        Programa.Ui(Sub()
                        Dim m = CtrPto.My.MyProject.Forms.MDIPonto
                        ' The handler name is the array name plus "_Click", so ("mnuOperOpc", 7)
                        ' calls mnuOperOpc_Click(7).
                        m.GetType().GetMethod(arranjo & "_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(m, New Object() {indice})
                    End Sub)
    End Sub

    ' Closes, as its user would, the window with this title that the next action shows modally
    ' (the stand-ins' log and summary windows).
    Private Shared Sub FechaJanela(titulo As String)
        ' Must be armed before the action that shows the window. A Windows Forms timer made on the
        ' UI thread keeps ticking inside the modal loop, which holds that action until the window
        ' is closed.
        Programa.Ui(Sub()
                        Dim relogio As New Timer With {.Interval = 50}
                        AddHandler relogio.Tick, Sub()
                                                     For Each f As Form In Application.OpenForms
                                                         If f.Text = titulo AndAlso f.Modal Then
                                                             f.Close()
                                                             relogio.Stop()
                                                             ' The loop stops right after Close, since closing
                                                             ' changes Application.OpenForms while it is being
                                                             ' enumerated.
                                                             Exit For
                                                         End If
                                                     Next
                                                 End Sub
                        relogio.Start()
                    End Sub)
    End Sub

    ''' <summary>
    ''' Reads the My.Forms property of that name late bound, which yields the default instance the
    ''' menu handler showed. With Option Strict Off, the result converts to T.
    ''' </summary>
    Private Shared Function Tela(Of T)(nome As String) As T
        Dim f As T = Nothing
        Programa.Ui(Sub() f = CallByName(CtrPto.My.MyProject.Forms, nome, CallType.Get))
        Return f
    End Function

    Private Shared Sub Fecha(f As Form)
        ' Closes inside Programa.Ui, like every other touch of a form.
        Programa.Ui(Sub() f.Close())
    End Sub

    ' An AFD file: header, punches (NSR, type 3, ddmmyyyy, hhmm, PIS) and trailer.
    Private Shared Function ArquivoAFD(ParamArray marcacoes() As String) As String
        ' A GUID in the name gives each call its own temp file.
        Dim arq As String = IO.Path.Combine(IO.Path.GetTempPath(), "afd_s16_" & Guid.NewGuid().ToString("N") & ".txt")
        Dim linhas As New List(Of String)
        linhas.Add("000000000" & "1" & "1" & "12345678000199" & "000000000000" & "EMPRESA TESTE".PadRight(150) & "00000000000000001" & "01112025" & "30112025" & "01122025" & "0800")
        ' The header has sequence 000000000, so punches are numbered from 2: the first becomes
        ' "000000002" & "3" & its fields.
        Dim nsr As Integer = 1
        For Each m As String In marcacoes
            nsr += 1
            ' Each punch string is ddmmyyyy, hhmm and a twelve-digit PIS:
            ' "031120250800091600000011" is 03/11/2025 08:00 for 91600000011.
            linhas.Add(nsr.ToString("000000000") & "3" & m)
        Next
        ' The trailer's third field is the punch count; four punches give 000000004.
        linhas.Add("999999999" & "000000000" & marcacoes.Length.ToString("000000000") & "000000000" & "000000000" & "9")
        IO.File.WriteAllLines(arq, linhas)
        Return arq
    End Function

    ''' <summary>
    ''' Imports one AFD file with punches of two people. It then lists the first person's month and
    ''' checks that the second person's punches are not in it.
    ''' </summary>
    <Fact>
    Public Sub ImportaAFD_GravaAsMarcacoesDeDuasPessoasEListaAsDeUma()
        Pessoa(916001, "91600000011")
        Pessoa(916002, "91600000022")
        ' 916001 punches twice on the 3rd; 916002 punches on the 3rd and the 4th.
        Dim arq = ArquivoAFD("031120250800091600000011", "031120251200091600000011", "031120250805091600000022", "041120250810091600000022")

        Menu("mnuOperOpc", 0)
        Dim f = Tela(Of CtrPto.f77ImportaAFD)("f77ImportaAFD")
        ' Armed before the import, whose closing log window would otherwise keep the button press
        ' waiting.
        FechaJanela("Log da Importação do AFD")
        Programa.Ui(Sub()
                        f.txCompetencia.Text = "2025/11"
                        ' The private file path is set by reflection; setting Value to True then
                        ' presses the import button.
                        f.GetType().GetField("sArquivo", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, arq)
                        f.cmdImp.Value = True
                    End Sub)
        Assert.Equal(2L, CLng(Valor("SELECT COUNT(*) FROM CPA_AFD_TR3 WHERE NroPIS = '91600000011' AND Competencia = " & Compet)))
        Assert.Equal(2L, CLng(Valor("SELECT COUNT(*) FROM CPA_AFD_TR3 WHERE NroPIS = '91600000022' AND Competencia = " & Compet)))
        ' Both of 916002's punches leave a pending processing row.
        Assert.Equal(2L, CLng(Valor("SELECT COUNT(*) FROM CPA_PROC_PENDENTE WHERE CodPessoa = 916002 AND Competencia = " & Compet)))
        ' List2 collects the import's progress lines, including the success one.
        Assert.Contains("* Importação concluída com sucesso!", Programa_Lista(f.List2))
        Fecha(f)

        Menu("mnuOperOpc", 1)
        Dim l = Tela(Of CtrPto.f77ListaMarcacao)("f77ListaMarcacao")
        Programa.Ui(Sub()
                        l.txCompetencia.Text = "2025/11"
                        ' Choosing the person fills List1 for the typed competence.
                        l.CRMATR1.CR_SetPessoa(916001)
                    End Sub)
        Dim itens = Programa_Lista(l.List1)
        ' Two entries for 03/11/2025 match 916001's two punches; 04/11/2025 has only 916002's
        ' punches.
        Assert.Equal(2, itens.Where(Function(s) s.Contains("03/11/2025")).Count())
        Assert.DoesNotContain(itens, Function(s) s.Contains("04/11/2025"))
        Fecha(l)
    End Sub

    <Fact>
    Public Sub ImportaAFD_SemArquivoRecusa()
        Menu("mnuOperOpc", 0)
        Dim f = Tela(Of CtrPto.f77ImportaAFD)("f77ImportaAFD")
        Programa.Ui(Sub()
                        f.txCompetencia.Text = "2025/11"
                        f.GetType().GetField("sArquivo", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, "")
                        f.cmdImp.Value = True
                    End Sub)
        Assert.Contains("Selecione o arquivo.", Programa.Mensagens)
        Fecha(f)
    End Sub

    Private Shared Sub CompetenciaAberta()
        ' Deleted then inserted, so exactly one row exists and it is open with Sit 1; Dispose
        ' removes it.
        Programa.Sql("DELETE FROM CPA_COMPETENCIA WHERE CodEmpresa = '0001' AND Competencia = " & Compet)
        Programa.Sql("INSERT INTO CPA_COMPETENCIA (CodEmpresa, Competencia, Sit) VALUES ('0001', " & Compet & ", 1)")
    End Sub

    ' The competence open for calculation, a fixed schedule, 08:00-12:00 and 13:00-17:00 every day, and a person's processed
    ' November: day 3 with its four punches, the other days without any.
    Private Shared Sub CartaoProcessado(cod As Integer)
        ' Expects Pessoa to have run first: the timecard days are inserted here, and only Pessoa
        ' deletes old ones.
        CompetenciaAberta()
        Programa.Sql("DELETE FROM CPA_HORARIO WHERE CodHorario = 'S16'")
        Programa.Sql("DELETE FROM RGL_HORARIO WHERE CodHorario = 'S16'")
        Programa.Sql("DELETE FROM CPA_HORARIO_JORNADA WHERE CodHorario = 'S16'")
        Programa.Sql("INSERT INTO RGL_HORARIO (CodEmpresa, CodHorario, CodGrupo, Descricao, Habilitado, CHMensal, CHSemanal) VALUES ('0001', 'S16', '', 'Horário S16', 0, 220, 44)")
        ' Times are minutes after midnight: 480 is 08:00, 720 is 12:00, 780 is 13:00 and 1020 is
        ' 17:00. CHDiaria 480 is 8 hours.
        Programa.Sql("INSERT INTO CPA_HORARIO (CodEmpHorario, CodHorario, TipoCiclo, Ciclo, CHDiaria) VALUES ('0001', 'S16', 0, 0, 480)")
        ' One workday for each DiaSemana 1 to 7, none of them a day off, all in cycle 0.
        For dia As Integer = 1 To 7
            Programa.Sql("INSERT INTO CPA_HORARIO_JORNADA (CodEmpHorario, CodHorario, Ciclo, DiaSemana, Turno1Inicio, Turno1Fim, Turno2Inicio, Turno2Fim, Folga) VALUES ('0001', 'S16', 0, " & dia & ", 480, 720, 780, 1020, 0)")
        Next
        For dia As Integer = 1 To 30
            ' Day 3 gets its four punches and a Controle with four leading 1s. Every other day of
            ' the 30 gets zeros in all slots.
            Dim m As String() = If(dia = 3, New String() {"800", "1200", "1300", "1700"}, New String() {"0", "0", "0", "0"})
            Programa.Sql("INSERT INTO CPA_IMAGEM_PONTO (CodPessoa, Competencia, Indice, Processado, DataMarcada, CodHorario, T1Entrada, T1Saida, T2Entrada, T2Saida, TEEntrada, TESaida, T4Entrada, T4Saida, T5Entrada, T5Saida, T6Entrada, T6Saida, Controle, Ciclo, Cracha, Editada) VALUES (" &
                         cod & ", " & Compet & ", " & dia & ", 1, '2025-11-" & dia.ToString("00") & "', 'S16', '" & String.Join("', '", m) & "', '0', '0', '0', '0', '0', '0', '0', '0', '" & If(dia = 3, "111100000000", "000000000000") & "', 0, '" & cod & "', 0)")
        Next
    End Sub

    ''' <summary>
    ''' Opens a processed person's timecard and checks day 3's row: date, weekday, four punches, and
    ''' the date in column 17. Day 4 must be empty.
    ''' </summary>
    <Fact>
    Public Sub CartaoPonto_MostraOMesDaPessoa()
        Pessoa(916003, "91600000033", "S16")
        CartaoProcessado(916003)

        Menu("mnuOperOpc", 7)
        Dim f = Tela(Of CtrPto.f77ImgCartaoPonto)("f77ImgCartaoPonto")
        Dim linha As String = ""
        Programa.Ui(Sub()
                        f.txCompetencia.Text = "2025/11"
                        f.CRMATR1.CR_SetPessoa(916003)
                        ' Columns 0 to 5 of row 3 are read, then column 17, then column 2 of row
                        ' 4, joined with semicolons.
                        For c As Integer = 0 To 5
                            linha &= f.grGrid.TextMatrix(3, c) & ";"
                        Next
                        linha &= f.grGrid.TextMatrix(3, 17) & ";" & f.grGrid.TextMatrix(4, 2)
                    End Sub)
        Assert.Empty(Programa.Mensagens)
        ' The weekday text comes from CR_fDiaDaSemana for 2, so the check follows its wording. Day
        ' 4's punch column is empty, hence the trailing nothing.
        Assert.Equal("03/11/2025;" & CtrPto.CR77Lib.oLib.CR_fDiaDaSemana(2) & ";08:00;12:00;13:00;17:00;03/11/2025;", linha)
        Fecha(f)
    End Sub

    ' The timecard of 2025/11 opened from its menu on the person, day 3 clicked in the grid, what
    ' the user types there, then the code of reason 916 and Enter.
    Private Shared Function CartaoDia3Justificado(cod As Integer, digita As Action(Of CtrPto.f77ImgCartaoPonto)) As CtrPto.f77ImgCartaoPonto
        ' Reason 916 is recreated so the code typed below always finds it.
        Programa.Sql("DELETE FROM CPA_AFDT_MOTIVO WHERE Codigo = 916")
        Programa.Sql("INSERT INTO CPA_AFDT_MOTIVO (Codigo, Descricao) VALUES (916, 'Esquecimento S16')")
        Menu("mnuOperOpc", 7)
        Dim f = Tela(Of CtrPto.f77ImgCartaoPonto)("f77ImgCartaoPonto")
        Dim privado = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Programa.Ui(Sub()
                        f.txCompetencia.Text = "2025/11"
                        f.CRMATR1.CR_SetPessoa(cod)
                        ' Row and RowSel both point at day 3 before the mouse-down handler reads
                        ' the selection.
                        f.grGrid.Row = 3
                        f.grGrid.RowSel = 3
                        ' A left button pressed once at 0,0, as the private handler would receive
                        ' from a real click.
                        f.GetType().GetMethod("grGrid_MouseDown", privado).Invoke(f, New Object() {f.grGrid, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
                        ' The typing happens after day 3 is opened and before the reason, in a
                        ' user's order.
                        digita(f)
                        f.txcodJustMarcacao.Text = "916"
                        ' 13 is Enter; the key press handler then takes the reason code.
                        f.GetType().GetMethod("txcodJustMarcacao_KeyPress", privado).Invoke(f, New Object() {CShort(13)})
                    End Sub)
        ' The screen is still open; the caller saves and closes it.
        Return f
    End Function

    <Fact>
    Public Sub CartaoPonto_MarcacaoIncluidaESalvaComJustificativa()
        Pessoa(916004, "91600000044", "S16")
        CartaoProcessado(916004)
        ' Old AFDT records of this PIS are removed so the query below finds a single row.
        Programa.Sql("DELETE FROM CPA_AFDT_TR2 WHERE NroPIS = '91600000044'")

        ' An extra entry typed on day 3, then the reason.
        Dim f = CartaoDia3Justificado(916004, Sub(c) c.txE3.Text = "18:00")
        Programa.Ui(Sub() f.cmdSalvaMarcacao_Click())
        ' The saved entry is stored without the colon, so 18:00 becomes 1800.
        Assert.Equal("1800", CStr(Valor("SELECT TEEntrada FROM CPA_IMAGEM_PONTO WHERE CodPessoa = 916004 AND Competencia = " & Compet & " AND Indice = 3")))
        ' The AFDT record carries the reason's description, not its code.
        Assert.Equal("Esquecimento S16", CStr(Valor("SELECT Motivo FROM CPA_AFDT_TR2 WHERE NroPIS = '91600000044' AND HoraMarcacao = '1800'")))
        Fecha(f)
    End Sub

    ' A fourth pair typed on day 3, 23:00 to 01:00: the exit is recorded on the 4th.
    <Fact>
    Public Sub CartaoPonto_SaidaAposMeiaNoiteGravadaNoDiaSeguinte()
        Pessoa(916009, "91600000099", "S16")
        CartaoProcessado(916009)
        Programa.Sql("DELETE FROM CPA_AFDT_TR2 WHERE NroPIS = '91600000099'")
        Dim f = CartaoDia3Justificado(916009, Sub(c)
                                                  c.txE4.Text = "23:00"
                                                  c.txS4.Text = "01:00"
                                              End Sub)
        Programa.Ui(Sub() f.cmdSalvaMarcacao_Click())
        ' #11/4/2025# is month/day/year, 4 November 2025.
        Assert.Equal(#11/4/2025#, CDate(Valor("SELECT DataMarcacao FROM CPA_AFDT_TR2 WHERE NroPIS = '91600000099' AND HoraMarcacao = '0100'")))
        Fecha(f)
    End Sub

    ' The timecard's popup item 2 moves day 3's last punch (07:50 of the 4th, read as after
    ' midnight) with its reason to day 4 (12:00 13:00 19:00), whose overtime gets the reason.
    <Fact>
    Public Sub CartaoPonto_AjustaMarcacaoParaODiaSeguinte()
        Pessoa(916005, "91600000055", "S16")
        CartaoProcessado(916005)
        ' The person gets union 017, as the day rows below do.
        Programa.Sql("UPDATE PESSOA_FIS_FUNC SET pffCodSindicato = '017' WHERE pffCodPessoa = 916005")
        ' Processing reads a fixed schedule's day from cycle 1, day 0.
        Programa.Sql("INSERT INTO CPA_HORARIO_JORNADA (CodEmpHorario, CodHorario, Ciclo, DiaSemana, Turno1Inicio, Turno1Fim, Turno2Inicio, Turno2Fim, Folga) VALUES ('0001', 'S16', 1, 0, 480, 720, 780, 1020, 0)")
        ' MySQL's IF sets day 3's extra entry to 0750 with a fifth 1 in Controle, and clears the
        ' extra entry on every other day.
        Programa.Sql("UPDATE CPA_IMAGEM_PONTO SET Sindicato = '017', TEEntrada = IF(Indice = 3, '0750', '0'), Controle = IF(Indice = 3, '111110000000', Controle) WHERE CodPessoa = 916005")
        ' Day 4 gets 12:00, 13:00 and 19:00, with three 1s.
        Programa.Sql("UPDATE CPA_IMAGEM_PONTO SET T1Entrada = '1200', T1Saida = '1300', T2Entrada = '1900', Controle = '111000000000' WHERE CodPessoa = 916005 AND Indice = 4")
        ' Each item is day and time: "04 0750" gives date 2025-11-04 and time 0750.
        For Each m In {"03 0800", "03 1200", "03 1300", "03 1700", "04 0750", "04 1200", "04 1300", "04 1900"}
            Programa.Sql("INSERT INTO CPA_AFD_TR3 (Competencia, NroPIS, DataMarcacao, HoraMarcacao, Desconsidera, NroFabricaREP, PontoWEB, CodPessoa) VALUES (" & Compet & ", '91600000055', '2025-11-" & m.Substring(0, 2) & "', '" & m.Substring(3) & "', 0, '00000000000000001', 0, 916005)")
        Next

        ' Nothing is typed; only the reason is given.
        Dim f = CartaoDia3Justificado(916005, Sub(c) Return)
        Programa.Ui(Sub()
                        Dim m = CtrPto.My.MyProject.Forms.MDIPonto
                        ' Item 2 of the timecard's popup, reached through its menu array's handler
                        ' while day 3 is still selected.
                        m.GetType().GetMethod("mnuHorarioAlt_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(m, New Object() {CShort(2)})
                    End Sub)
        ' The failure text lists any messages the move produced.
        Assert.True(Programa.Mensagens.Count = 0, String.Join(" | ", Programa.Mensagens))
        ' Day 3 is back to four 1s, and day 4 now starts at 07:50.
        Assert.Equal("111100000000", CStr(Valor("SELECT Controle FROM CPA_IMAGEM_PONTO WHERE CodPessoa = 916005 AND Competencia = " & Compet & " AND Indice = 3")))
        Assert.Equal("0750", CStr(Valor("SELECT T1Entrada FROM CPA_IMAGEM_PONTO WHERE CodPessoa = 916005 AND Competencia = " & Compet & " AND Indice = 4")))
        ' Only the day-4 row with a non-empty reason is read.
        Assert.Equal("Esquecimento S16", CStr(Valor("SELECT Justificativa FROM CPA_OCORRENCIA_PONTO WHERE CodPessoa = 916005 AND Competencia = " & Compet & " AND Indice = 4 AND Justificativa <> ''")))
        Fecha(f)
    End Sub

    <Fact>
    Public Sub CartaoPonto_SemCompetenciaRecusaABusca()
        Menu("mnuOperOpc", 7)
        Dim f = Tela(Of CtrPto.f77ImgCartaoPonto)("f77ImgCartaoPonto")
        Programa.Ui(Sub()
                        f.txCompetencia.Text = ""
                        f.txCracha.Text = "916003"
                        f.cmdBusca_Click()
                    End Sub)
        Assert.Contains("Competência inválida.", Programa.Mensagens)
        Fecha(f)
    End Sub

    <Fact>
    Public Sub TimeSheet_ImportaAsHorasDeDuasPessoas()
        Pessoa(916005, "91600000055")
        Pessoa(916006, "91600000066")
        Programa.Sql("DELETE FROM TIPO_PESSOA WHERE tppCodTipoPessoa = 'S16'")
        ' Type S16 belongs to group 01, the group Pessoa gives every person.
        Programa.Sql("INSERT INTO TIPO_PESSOA (tppCodTipoPessoa, tppDenominacao, tppCodAgrupMatr) VALUES ('S16', 'Setor S16', '01')")
        Programa.Sql("DELETE FROM CPA_OCORRENCIA_PONTO WHERE CodPessoa IN (916005, 916006)")
        Dim arq As String = IO.Path.Combine(IO.Path.GetTempPath(), "timesheet_s16_" & Guid.NewGuid().ToString("N") & ".txt")
        ' Fields are registration, type, company, 1, competence, date, occurrence 250, and hours
        ' with a decimal comma.
        IO.File.WriteAllLines(arq, {"916005;S16;0001;1;" & Compet & ";05/11/2025;250;2,5", "916006;S16;0001;1;" & Compet & ";06/11/2025;250;1"})

        Menu("mnuOperOpc", 15)
        Dim f = Tela(Of CtrPto.F77ImportaTimeSheet)("F77ImportaTimeSheet")
        FechaJanela("Log da Importação TimeSheet")
        Programa.Ui(Sub()
                        f.txCompetencia.Text = "2025/11"
                        f.GetType().GetField("sArquivo", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, arq)
                        f.cmdImporta.Value = True
                    End Sub)
        ' Hours are stored in minutes: 2,5 h gives 150, on index 5 from 05/11/2025.
        Assert.Equal(150L, CLng(Valor("SELECT ValorOcorrencia FROM CPA_OCORRENCIA_PONTO WHERE CodPessoa = 916005 AND Competencia = " & Compet & " AND Indice = 5 AND CodOcorrencia = 250")))
        ' 1 h gives 60, on index 6 from 06/11/2025.
        Assert.Equal(60L, CLng(Valor("SELECT ValorOcorrencia FROM CPA_OCORRENCIA_PONTO WHERE CodPessoa = 916006 AND Competencia = " & Compet & " AND Indice = 6 AND CodOcorrencia = 250")))

        ' A file refused for an unknown registration on its second line clears nothing.
        IO.File.WriteAllLines(arq, {"916005;S16;0001;1;" & Compet & ";07/11/2025;250;1", "916999;S16;0001;1;" & Compet & ";06/11/2025;250;1"})
        ' Armed again, since the first timer stopped after closing its window.
        FechaJanela("Log da Importação TimeSheet")
        Programa.Ui(Sub()
                        ' chkLimpaTudo takes 1 as ticked. The refusal comes from 916999, a
                        ' registration Pessoa never created.
                        f.chkLimpaTudo.Value = 1
                        f.cmdImporta.Value = True
                    End Sub)
        ' The message must match exactly one element of Programa.Mensagens.
        Assert.Contains("Erro na estrutura do arquivo, verifique o arquivo de Log", Programa.Mensagens)
        Assert.Equal(150L, CLng(Valor("SELECT ValorOcorrencia FROM CPA_OCORRENCIA_PONTO WHERE CodPessoa = 916005 AND Competencia = " & Compet & " AND Indice = 5 AND CodOcorrencia = 250")))
        Fecha(f)
    End Sub

    <Fact>
    Public Sub AbonoColetivo_AbonaAFaltaDeDuasPessoas()
        Dim privado = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        ' Occurrences 516 and 517 go to CPA_OCORRENCIA and, for station 0, to CPA_OCORRENCIA_TMP.
        Programa.Sql("DELETE FROM CPA_OCORRENCIA WHERE Codigo IN (516, 517)")
        Programa.Sql("DELETE FROM CPA_OCORRENCIA_TMP WHERE Codigo IN (516, 517)")
        For Each o As String In {"516, 'XXX', 'XX', 'Falta S16'", "517, 'XXX', 'XX', 'Abono S16'"}
            Programa.Sql("INSERT INTO CPA_OCORRENCIA (Codigo, Sindicato, TpPessoa, Descricao, Habilitado) VALUES (" & o & ", 0)")
            Programa.Sql("INSERT INTO CPA_OCORRENCIA_TMP (NroEstacao, Codigo, Sindicato, TpPessoa, Descricao) VALUES (0, " & o & ")")
        Next
        For Each cod As Integer In {916007, 916008}
            ' The PIS is built from the code: 916007 Mod 1000 = 7, formatted "0007", giving
            ' 91600000007.
            Pessoa(cod, "9160000" & (cod Mod 1000).ToString("0000"), "S16")
            CartaoProcessado(cod)
            Programa.Sql("DELETE FROM PESSOA_PESS WHERE pesCodPessoa = " & cod)
            ' The name "Pessoa <code>" is what the people list is filtered on below.
            Programa.Sql("INSERT INTO PESSOA_PESS (pesCodPessoa, pesNomeExtenso, pesTipoPessoa) VALUES (" & cod & ", 'Pessoa " & cod & "', 'XX')")
            Programa.Sql("DELETE FROM CPA_OCORRENCIA_PONTO WHERE CodPessoa = " & cod)
            ' Each person has 480 minutes of occurrence 516 on day 3.
            Programa.Sql("INSERT INTO CPA_OCORRENCIA_PONTO (CodPessoa, Competencia, Indice, CodOcorrencia, ValorOcorrencia, ValorAbonado, Justificativa, Sindicato, TpPessoa) VALUES (" & cod & ", " & Compet & ", 3, 516, 480, 0, '', 'XXX', 'XX')")
        Next
        Programa.Sql("DELETE FROM CPA_AFDT_MOTIVO WHERE Codigo = 916")
        Programa.Sql("INSERT INTO CPA_AFDT_MOTIVO (Codigo, Descricao) VALUES (916, 'Esquecimento S16')")

        Menu("mnuOperOpc", 13)
        Dim f = Tela(Of CtrPto.f77AbonoColetivoNew)("f77AbonoColetivoNew")
        Programa.Ui(Sub()
                        ' Competence and days, the occurrence searched, then the people and their days.
                        f.txCompetencia.Text = "2025/11"
                        ' Enter on the competence loads the screen's lists.
                        f.GetType().GetMethod("txCompetencia_KeyPress", privado).Invoke(f, New Object() {CShort(13)})
                        f.txDataInicial.Text = "03/11/2025"
                        f.txDataFinal.Text = "03/11/2025"
                        For i As Integer = 0 To f.List1.ListCount - 1
                            ' Only occurrence entries starting with 0516 stay selected.
                            f.List1.Selected(i) = f.List1.List(i).StartsWith("0516")
                        Next
                        f.SSTab1.Tab = 4
                        For i As Integer = 0 To f.ListColab.ListCount - 1
                            ' Tab 4 lists the people; both test people match "Pessoa 91600".
                            f.ListColab.Selected(i) = f.ListColab.List(i).Contains("Pessoa 91600")
                        Next
                        f.SSTab1.Tab = 5
                        For i As Integer = 0 To f.ListMarcacao.ListCount - 1
                            ' All of tab 5's punches are selected.
                            f.ListMarcacao.Selected(i) = True
                        Next
                        ' The excusing occurrence and the reason as their lists hand them back.
                        Dim oOcor As New CtrPto.o77Ocorrencia With {.Codigo = 517, .Descricao = "Abono S16"}
                        ' The private selection callbacks receive objects shaped as the pick lists
                        ' return them, so no list window opens.
                        f.GetType().GetMethod("fCadOcorr_Selecao", privado).Invoke(f, New Object() {oOcor})
                        Dim oMot As New CtrPto.o77AFDTMotivo With {.Codigo = 916, .Descricao = "Esquecimento S16"}
                        f.GetType().GetMethod("fCadAFDTMot_Selecao", privado).Invoke(f, New Object() {oMot})
                        ' 8,00 hours is the 480 minutes checked below.
                        f.txValorAbono.Text = "8,00"
                        f.cmdSalva.Value = True
                    End Sub)
        For Each cod As Integer In {916007, 916008}
            Assert.Equal(480L, CLng(Valor("SELECT ValorOcorrencia FROM CPA_OCORRENCIA_PONTO WHERE CodPessoa = " & cod & " AND Competencia = " & Compet & " AND Indice = 3 AND CodOcorrencia = 517")))
        Next
        Fecha(f)
    End Sub

    <Fact>
    Public Sub AbonoColetivo_SemJustificativaRecusa()
        CompetenciaAberta()
        Menu("mnuOperOpc", 13)
        Dim f = Tela(Of CtrPto.f77AbonoColetivoNew)("f77AbonoColetivoNew")
        Programa.Ui(Sub()
                        f.txCompetencia.Text = "2025/11"
                        f.GetType().GetMethod("txCompetencia_KeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, New Object() {CShort(13)})
                        f.SSTab1.Tab = 5
                        f.txValorAbono.Text = "8,00"
                        ' The reason label is emptied, so the screen holds no reason.
                        f.lblJustificativa.Caption = ""
                        f.cmdSalva.Value = True
                    End Sub)
        Assert.Contains("Falta a justificativa de abono!", Programa.Mensagens)
        Fecha(f)
    End Sub

    <Fact>
    Public Sub AbonoColetivo_CompetenciaEncerradaRecusa()
        CompetenciaAberta()
        ' The competence closed on its screen, by a double click on it.
        Menu("mnuOperOpc", 16)
        Dim c = Tela(Of CtrPto.f77Competencia)("f77Competencia")
        Programa.Ui(Sub()
                        ' The tree node key is "CMP" plus the competence, here CMP202511.
                        Dim no As TreeNode = c.TWCompet.Nodes("CMP" & Compet)
                        c.TWCompet.SelectedNode = no
                        Dim args As New TreeNodeMouseClickEventArgs(no, MouseButtons.Left, 2, 0, 0)
                        ' OnNodeMouseDoubleClick is protected on TreeView, so it is invoked by
                        ' reflection. The two-click event raises NodeMouseDoubleClick as a real
                        ' double click would.
                        GetType(TreeView).GetMethod("OnNodeMouseDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c.TWCompet, New Object() {args})
                    End Sub)
        ' The double click turned Sit from 1 to 0.
        Assert.Equal(0, CInt(Valor("SELECT Sit FROM CPA_COMPETENCIA WHERE CodEmpresa = '0001' AND Competencia = " & Compet)))
        ' The competence screen is unloaded before the next menu item opens.
        Programa.Ui(Sub() VBLibrary.VB6Methods.Unload6(c))
        Menu("mnuOperOpc", 13)
        Dim f = Tela(Of CtrPto.f77AbonoColetivoNew)("f77AbonoColetivoNew")
        Programa.Ui(Sub()
                        f.txCompetencia.Text = "2025/11"
                        f.GetType().GetMethod("txCompetencia_KeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, New Object() {CShort(13)})
                        f.SSTab1.Tab = 5
                        f.txValorAbono.Text = "8,00"
                        f.cmdSalva.Value = True
                    End Sub)
        Assert.Contains("Competência encerrada para cálculo, para o processamento habilite a competência na listagem de competências.", Programa.Mensagens)
        Fecha(f)
    End Sub

    <Fact>
    Public Sub MarcacoesPendentes_SemCrachaRecusaABusca()
        Menu("mnuOperOpc", 18)
        Dim f = Tela(Of CtrPto.f77ListaMarcacaoPend)("f77ListaMarcacaoPend")
        Programa.Ui(Sub()
                        f.txCracha.Text = ""
                        f.cmdBusca.Value = True
                    End Sub)
        Assert.Contains("Informe o crachá.", Programa.Mensagens)
        Fecha(f)
    End Sub

    <Fact>
    Public Sub ExportarOcorrencias_SemCompetenciaRecusaABusca()
        Menu("mnuOperOpc", 3)
        Dim f = Tela(Of CtrPto.f77ListaOcorrenciaAFDT)("f77ListaOcorrenciaAFDT")
        Programa.Ui(Sub()
                        f.txCompetencia.Text = ""
                        f.cmdBusca.Value = True
                    End Sub)
        Assert.Contains("Competência inválida.", Programa.Mensagens)
        Fecha(f)
    End Sub

    <Fact>
    Public Sub ImportaNaoAFD_SemArquivoRecusa()
        Menu("mnuUtilOpc", 9)
        Dim f = Tela(Of CtrPto.f77ImportaNaoAFD)("f77ImportaNaoAFD")
        Programa.Ui(Sub()
                        f.txCompetencia.Text = "2025/11"
                        f.lblArquivo.Caption = ""
                        f.cmdConverte.Value = True
                    End Sub)
        Assert.Contains("Selecione o arquivo.", Programa.Mensagens)
        Fecha(f)
    End Sub

    ''' <summary>
    ''' Late bound through Option Strict Off, so any list with ListCount and List(i) works. Items
    ''' are copied on the UI thread into a plain list the asserts can read.
    ''' </summary>
    Private Shared Function Programa_Lista(lista As Object) As List(Of String)
        Dim itens As New List(Of String)
        Programa.Ui(Sub()
                        For i As Integer = 0 To lista.ListCount - 1
                            itens.Add(CStr(lista.List(i)))
                        Next
                    End Sub)
        Return itens
    End Function

End Class
