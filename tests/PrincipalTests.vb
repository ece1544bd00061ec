Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' The main window's own jobs and the start: company picker, lock, password,
''' toolbar title, help, toolbar keys, the timers, pending processes and Sair.
''' </summary>
Public Class PrincipalTests

    ''' <summary>
    ''' Base is drawn once per run from a random offset between 700000 and 899999 and is shared by
    ''' every test in the class, so codes made by Novo in one run are unlikely to meet rows left in
    ''' the database by an earlier run.
    ''' </summary>
    Private Shared ReadOnly Base As Integer = 700000 + New Random().Next(0, 200000)
    Private Shared Seq As Integer

    ''' <summary>
    ''' Novo returns Base times ten plus a running counter. For example, Base 712345 gives 7123451,
    ''' then 7123452, and so on. Even the largest Base stays near nine million, well inside Integer.
    ''' The results serve as person codes, user-code suffixes and folder names.
    ''' </summary>
    Private Shared Function Novo() As Integer
        Seq += 1
        Return Base * 10 + Seq
    End Function

    ' The main window with company 0001 chosen in its picker, as a user starts the day.
    Private Shared Function Principal() As CtrPto.MDIPonto
        ' The picker step runs on the UI thread through Programa.Ui, like every other touch of the
        ' window in these tests.
        Dim m = Programa.Principal()
        Programa.Ui(Sub()
                        ' The registers menu stays disabled until a company is chosen, so its
                        ' state tells whether a choice is still needed. A window that already has
                        ' one is returned untouched.
                        If Not m.mnuCadastros.Enabled Then Escolhe(m, "0001")
                    End Sub)
        Return m
    End Function

    ' The user picks the company in the list; picking the one already chosen clicks it again.
    Private Shared Sub Escolhe(ByVal m As CtrPto.MDIPonto, ByVal empresa As String)
        ' An item matches on the code followed by a space, so "0001" does not match an item
        ' starting "00010". The loop does not stop at the first match.
        For i As Integer = 0 To m.cbEmpresa.Items.Count - 1
            If Not CStr(m.cbEmpresa.Items(i)).StartsWith(empresa & " ") Then Continue For
            ' Only a change of ListIndex runs the selection code. When the item is already
            ' selected, the other branch calls ComboBox's protected OnSelectedIndexChanged through
            ' reflection, so choosing the same company again still reruns the selection.
            If m.cbEmpresa.ListIndex <> i Then
                m.cbEmpresa.ListIndex = i
            Else
                ' As Mono's list does when the user picks the item already selected.
                GetType(ComboBox).GetMethod("OnSelectedIndexChanged", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(m.cbEmpresa, New Object() {EventArgs.Empty})
            End If
        Next
    End Sub

    ''' <summary>
    ''' The collected messages are cleared first, so assertions after the click see only the
    ''' messages that this click produced.
    ''' </summary>
    Private Shared Sub Clica(ByVal item As ToolStripItem)
        Programa.Mensagens.Clear()
        Programa.Ui(Sub() item.PerformClick())
    End Sub

    ' The next dialog of the sign-in stand-in with this title gets these values and OK.
    Private Shared Sub Responde(ByVal titulo As String, ByVal ParamArray valores() As String)
        ' Passing Nothing for antes means the values are filled in without any look at the dialog
        ' first.
        Responde(titulo, Nothing, valores)
    End Sub

    ' The same, with antes run when the dialog is up (what the user sees before answering).
    Private Shared Sub Responde(ByVal titulo As String, ByVal antes As Action, ByVal ParamArray valores() As String)
        ' The timer is created inside Programa.Ui, so its ticks run on the UI message loop. A
        ' WinForms timer keeps ticking while a modal dialog pumps messages. Responde must be
        ' called before the click that opens the dialog, because that click does not return until
        ' the dialog closes.
        Programa.Ui(Sub()
                        Dim relogio As New Timer With {.Interval = 50}
                        AddHandler relogio.Tick, Sub()
                                                     For Each f As Form In Application.OpenForms
                                                         ' The title is matched by prefix, and only a visible
                                                         ' form counts. The timer is stopped before anything
                                                         ' else, so a later tick cannot answer a second
                                                         ' dialog with the same title.
                                                         If f.Text.StartsWith(titulo) AndAlso f.Visible Then
                                                             relogio.Stop()
                                                             If antes IsNot Nothing Then antes()
                                                             ' The values go into the text boxes in the order of
                                                             ' the form's Controls collection. With no values, as
                                                             ' for the calendar, only OK is given.
                                                             Dim caixas = f.Controls.OfType(Of TextBox)().ToList()
                                                             For i As Integer = 0 To valores.Length - 1
                                                                 caixas(i).Text = valores(i)
                                                             Next
                                                             ' Setting DialogResult on a modal form closes it and
                                                             ' hands OK back to the code that showed it.
                                                             f.DialogResult = DialogResult.OK
                                                             Exit For
                                                         End If
                                                     Next
                                                 End Sub
                        relogio.Start()
                    End Sub)
    End Sub

    ''' <summary>
    ''' Aberta returns a visible open form of type T, or Nothing if there is none. If several match,
    ''' the one last in OpenForms order wins, because the loop keeps overwriting achada.
    ''' </summary>
    Private Shared Function Aberta(Of T As Form)() As T
        Dim achada As T = Nothing
        Programa.Ui(Sub()
                        For Each f As Form In Application.OpenForms
                            If TypeOf f Is T AndAlso f.Visible Then achada = DirectCast(f, T)
                        Next
                    End Sub)
        Return achada
    End Function

    ''' <summary>
    ''' The value is captured by the lambda and read back after Programa.Ui returns. This lets a
    ''' test assert on window state from outside the UI thread.
    ''' </summary>
    Private Shared Function Le(Of T)(ByVal f As Func(Of T)) As T
        Dim v As T
        Programa.Ui(Sub() v = f())
        Return v
    End Function

    ' The program as its Sub Main starts it (the running main window first leaves through
    ' Arquivo > Sair). Each step runs on the message loop of Sub Main until it returns True; after
    ' the last one Arquivo > Sair closes the program.
    Private Shared Sub PelaSubMain(ByVal ParamArray passos() As Func(Of CtrPto.MDIPonto, Boolean))
        ' Resposta is set to Yes for the whole run and put back to OK only after Main returns.
        Programa.Ui(Sub()
                        Programa.Resposta = DialogResult.Yes
                        Dim aberta = CtrPto.CR77LibView.FMDI
                        ' If a main window is already showing, its Sair item is clicked first.
                        ' Main then starts with a fresh window. FMDI is read again on every tick
                        ' because Main creates a new window.
                        If aberta IsNot Nothing AndAlso Not aberta.IsDisposed AndAlso aberta.Visible Then aberta.mnuArqOpc_006.PerformClick()
                        Dim n As Integer = 0
                        ' After 30 seconds the remaining steps are skipped and Sair is clicked. A
                        ' step that never returns True therefore ends the program, and the test's
                        ' assertions fail instead of the test hanging.
                        Dim limite = Date.Now.AddSeconds(30)
                        Dim relogio As New Timer With {.Interval = 100}
                        AddHandler relogio.Tick, Sub()
                                                     Dim m = CtrPto.CR77LibView.FMDI
                                                     ' Ticks before the new window is visible, or after
                                                     ' it is disposed, do nothing. The first step
                                                     ' therefore runs only once Main has put a window up.
                                                     If m Is Nothing OrElse m.IsDisposed OrElse Not m.Visible Then Exit Sub
                                                     If n < passos.Length AndAlso Date.Now < limite Then
                                                         ' A step that returns False is tried again on the
                                                         ' next tick, 100 ms later. n advances only on True,
                                                         ' so the steps run strictly in order.
                                                         If passos(n)(m) Then n += 1
                                                     Else
                                                         relogio.Stop()
                                                         ' Clicking Sair is what lets Main return, after
                                                         ' which the Ui call below finishes.
                                                         m.mnuArqOpc_006.PerformClick()
                                                     End If
                                                 End Sub
                        relogio.Start()
                        ' Main runs its own message loop inside this Ui call. The timer started
                        ' just before is what drives the steps from within that loop.
                        CtrPto.L_Main.Main()
                        Programa.Resposta = DialogResult.OK
                    End Sub)
    End Sub

    <Fact>
    Public Sub Inicio_PelaSubMain_EmpresaNoSeletorHabilitaMenusESairFecha()
        ' visto records, in order: the registers menu before the choice, whether the toolbar has
        ' more than 20 keys, all four menus after the choice, and status panels 2 to 4. The list
        ' is compared as a whole at the end.
        Dim visto As New List(Of Object)
        Dim janela As CtrPto.MDIPonto = Nothing
        PelaSubMain(Function(m)
                        ' The step waits until the company picker is showing, which means Main has
                        ' reached the point where it asks for a company.
                        If Not m.picSelEmp.Visible Then Return False
                        janela = m
                        visto.Add(m.mnuCadastros.Enabled)
                        visto.Add(m.Toolbar.Buttons.Count > 20)
                        Escolhe(m, "0001")
                        visto.Add(m.mnuCadastros.Enabled AndAlso m.mnuOperacao.Enabled AndAlso m.mnuUtilitarios.Enabled AndAlso m.mnuRelat.Enabled)
                        visto.Add(m.stBar.Panels.Item(2).Text)
                        visto.Add(m.stBar.Panels.Item(3).Text)
                        visto.Add(m.stBar.Panels.Item(4).Text)
                        Return True
                    End Function)
        ' Panel 3 is expected to hold the current month as yyyy/MM, and panel 4 to read ATIVO.
        Assert.Equal(New Object() {False, True, True, "0001-Empresa Padrão", Format(Today, "yyyy/MM"), "ATIVO"}, visto.ToArray())
        ' The captured window being disposed shows that the closing Sair from PelaSubMain really
        ' ended the program.
        Assert.True(janela.IsDisposed)
    End Sub

    <Fact>
    Public Sub Timer2_ServidorDeAtualizacaoColetaAsMarcacoesDoArquivo()
        ' Each run gets its own temporary folder, named with a fresh code.
        Dim pasta = IO.Path.Combine(IO.Path.GetTempPath(), "s12coleta" & Novo())
        IO.Directory.CreateDirectory(pasta)
        Dim pessoa = Novo()
        ' The PIS is 11 digits: 10000000000 plus the person code. For example, 7123451 gives
        ' "10007123451".
        Dim pis = CStr(10000000000L + pessoa)
        Programa.Sql("insert into CPA_PESSOA (CodPessoa) values (" & pessoa & ")")
        Programa.Sql("insert into PESSOA_FISICA (pfiCodPessoa, pfiPISNumeroDigito) values (" & pessoa & ", '" & pis & "')")
        ' Three parameters of company '000' are set, one of them to the folder. They are removed
        ' twice: once by the running program's connection in the second step, and again in
        ' Finally.
        Programa.Sql("insert into CPA_PARAMETRO (CodEmpresa, Codigo, Valor) values ('000', 13, '" & pasta & "'), ('000', 14, '0'), ('000', 15, '1')")
        Dim dia = Today.AddDays(-1)
        Dim arquivo = IO.Path.Combine(pasta, "REP1.txt")
        Dim ligado As Boolean
        Try
            PelaSubMain(Function(m)
                            If Not m.picSelEmp.Visible Then Return False
                            Escolhe(m, "0001")
                            ' The timer state is captured right after the company is chosen.
                            ' Timer2 must already be running with a 60000 ms interval.
                            ligado = m.Timer2.Enabled AndAlso m.Timer2.Interval = 60000
                            ' The file is written only after the company is chosen. The second
                            ' record carries yesterday's date, the time 0812 and the PIS
                            ' left-padded with zeros to 12 characters, and the assertions look for
                            ' these values later.
                            IO.File.WriteAllLines(arquivo, {
                                "0000000001" & "1" & "12345678000199" & Space(12) & "EMPRESA S12".PadRight(150) & "00004003910000001" & Format(dia, "ddMMyyyy") & Format(dia, "ddMMyyyy") & Format(Today, "ddMMyyyy") & "0800",
                                "000000002" & "3" & Format(dia, "ddMMyyyy") & "0812" & pis.PadLeft(12, "0"c)})
                            ' The minute of the update server, shortened.
                            m.Timer2.Interval = 100
                            Return True
                        End Function,
                        Function(m)
                            ' This step waits until the file has left the folder. Only then does
                            ' it delete the parameters, through the program's own connection,
                            ' while the program is still running.
                            If IO.File.Exists(arquivo) Then Return False
                            CtrPto.CR77LibLogin.HSIS.BDConexao.Execute("delete from CPA_PARAMETRO where CodEmpresa = '000' and Codigo in (13, 14, 15)")
                            Return True
                        End Function)
            Assert.True(ligado)
            Assert.False(IO.File.Exists(arquivo))
            ' Collection moves the file into a Processados subfolder instead of deleting it.
            Assert.True(IO.File.Exists(IO.Path.Combine(pasta, "Processados", "REP1.txt")))
            ' The time is stored as the text "0812", and exactly one pending-process row must
            ' exist for the new person.
            Assert.Equal("0812", Valor("select HoraMarcacao from CPA_AFD_TR3 where CodPessoa = " & pessoa))
            Assert.Equal(1, CInt(Valor("select count(*) from CPA_PROC_PENDENTE where CodPessoa = " & pessoa)))
        Finally
            ' The parameters are deleted here as well, so a failed or timed-out run does not leave
            ' the folder configured for other tests.
            Programa.Sql("delete from CPA_PARAMETRO where CodEmpresa = '000' and Codigo in (13, 14, 15)")
        End Try
    End Sub

    Private Shared Sub Fecha(ByVal f As Form)
        Programa.Ui(Sub() f.Close())
    End Sub

    <Fact>
    Public Sub Selecao_EmpresaHabilitaMenusConformePrivilegios()
        Dim m = Principal()
        ' mnuArqOpc_000 reopens the picker, and the menus are disabled until a company is chosen
        ' again.
        Clica(m.mnuArqOpc_000)
        Programa.Ui(Sub()
                        Assert.True(m.picSelEmp.Visible)
                        Assert.False(m.mnuCadastros.Enabled)
                        Assert.False(m.mnuRelat.Enabled)
                        Escolhe(m, "0001")
                        Assert.False(m.picSelEmp.Visible)
                        Assert.True(m.mnuCadastros.Enabled And m.mnuOperacao.Enabled And m.mnuRelat.Enabled)
                        Assert.Equal("0001-Empresa Padrão", m.stBar.Panels.Item(2).Text)
                        ' Panel 3 must match the active competence formatted through the "@@@@/@@"
                        ' mask, the same value the program computes.
                        Assert.Equal(VBLibrary.VB6Methods.Format6(CtrPto.L_LIB.fBuscaCompAtiva(), "@@@@/@@", 0, 0), m.stBar.Panels.Item(3).Text)
                    End Sub)
        ' The choice is remembered under the current user's registry, in a key whose path includes
        ' the session's VERSAO.
        Using chave = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\Mitadex\" & CtrPto.CR77LibLogin.HSIS.VERSAO & "\UltimaSelecao")
            Assert.Equal("0001", chave.GetValue("Empresa"))
        End Using

        ' A user whose profile has no privilege on the registers finds that menu locked.
        Dim usuario = "S12U" & Novo()
        ' The new user and its profile share one code. The profile grants all zeros on CADASTRO
        ' and all ones on OPERACAO, so only the registers menu should end up locked.
        Programa.Sql("insert into SIS_USUARIO (Codigo, Nome, Senha, Nivel, PrivilegioNivel) values ('" & usuario & "', 'Restrito', '', 1, '11111111111111111111')")
        Programa.Sql("insert into SIS_USUARIO_PERFIL (CodUsuario, CodPerfil) values ('" & usuario & "', '" & usuario & "')")
        Programa.Sql("insert into SIS_PERFIL_PRIVILEGIO (CodPerfil, CodRecurso, Privilegios) values ('" & usuario & "', 'CADASTRO', '00000000000000000000'), ('" & usuario & "', 'OPERACAO', '11111111111111111111')")
        Dim sessao = CtrPto.CR77LibLogin.HSIS
        ' The session's name, level and privilege string are saved here and written back in
        ' Finally.
        Dim antes = New Object() {sessao.UsrNome, sessao.UsrNivel, sessao.UsrPrivilegioNivel}
        Try
            Programa.Ui(Sub()
                            ' Only the name and level are switched. Choosing the company again is
                            ' what makes the menus follow the new user's profile.
                            sessao.UsrNome = usuario : sessao.UsrNivel = 1
                            Escolhe(m, "0001")
                            Assert.False(m.mnuCadastros.Enabled)
                            Assert.True(m.mnuOperacao.Enabled)
                        End Sub)
        Finally
            Programa.Ui(Sub()
                            sessao.UsrNome = antes(0) : sessao.UsrNivel = antes(1) : sessao.UsrPrivilegioNivel = antes(2)
                            ' Choosing again after the restore re-enables the menus for the
                            ' original user. Later tests reuse this same window through Principal,
                            ' so this matters.
                            Escolhe(m, "0001")
                        End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub SelecaoEBloqueio_RecusadosComTelaAberta()
        Dim m = Principal()
        Clica(m.ProcessamentosPendentesToolStripMenuItem)
        Dim tela = Aberta(Of CtrPto.f77ListaProcPend)()
        Assert.NotNull(tela)
        Try
            ' The pending-process list is activated, so an open child window is present when the
            ' picker and the lock are requested.
            Programa.Ui(Sub() CType(tela, Form).Activate())
            Clica(m.mnuArqOpc_000)
            ' The short wait lets the refusal message be shown and recorded.
            Programa.Espera(300)
            Assert.NotEmpty(Programa.Mensagens)
            ' The picker is refused: it stays hidden and the menus keep their state.
            Assert.False(m.picSelEmp.Visible)
            Assert.True(m.mnuCadastros.Enabled)
            Clica(m.mnuArqOpc_003)
            Programa.Espera(300)
            Assert.Contains("Feche todas as telas para bloquear o Módulo!", Programa.Mensagens)
            Programa.Ui(Sub()
                            Assert.Equal("ATIVO", m.stBar.Panels.Item(4).Text)
                            Assert.True(m.mnuCadastros.Enabled)
                        End Sub)
        Finally
            ' The list is closed in Finally. Otherwise later tests would find a window open, and
            ' their selection or lock would be refused.
            Fecha(tela)
        End Try
    End Sub

    <Fact>
    Public Sub Bloqueio_TravaEDestravaOModulo()
        Dim m = Principal()
        ' The lock disables the menus, the picker item and the EMPRESA toolbar key, and relabels
        ' the lock item as unlock.
        Clica(m.mnuArqOpc_003)
        Programa.Ui(Sub()
                        Assert.Equal("BLOQUEADO", m.stBar.Panels.Item(4).Text)
                        Assert.False(m.mnuCadastros.Enabled)
                        Assert.False(m.mnuArqOpc_000.Enabled)
                        Assert.False(m.Toolbar.Buttons.Item("EMPRESA").Enabled)
                        Assert.Equal("&Desbloqueia Módulo...", m.mnuArqOpc_003.Text)
                    End Sub)

        ' Locked, the program refuses to close.
        Clica(m.mnuArqOpc_006)
        Programa.Espera(300)
        Assert.Contains("Desbloqueie o Módulo para encerrar!", Programa.Mensagens)
        Assert.True(Le(Function() m.Visible))

        ' The sign-in answer is set up before the unlock click, giving user ADMIN with an empty
        ' password.
        Responde("Acesso ao Sistema", "ADMIN", "")
        Clica(m.mnuArqOpc_003)
        Programa.Ui(Sub()
                        Assert.Equal("ATIVO", m.stBar.Panels.Item(4).Text)
                        Assert.True(m.mnuCadastros.Enabled)
                        Assert.True(m.mnuArqOpc_000.Enabled)
                        Assert.Equal("&Bloqueia Módulo...", m.mnuArqOpc_003.Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub TrocaSenha_GravaANovaSenhaEAuditoria()
        Dim m = Principal()
        Dim usuario = CtrPto.CR77LibLogin.HSIS.UsrNome
        ' Audit rows are counted first, so the assertion checks for exactly one new row whatever
        ' earlier runs left behind.
        Dim antes = CInt(Valor("select count(*) from SIS_TRILHA_AUDITORIA where Evento = 'Troca de Senha'"))
        Try
            ' Three boxes are answered: the current password is empty, and the new one is given
            ' twice.
            Responde("Troca de Senha", "", "nova12", "nova12")
            Clica(m.mnuArqOpc_002)
            Assert.Equal("nova12", Valor("select Senha from SIS_USUARIO where Codigo = '" & usuario & "'"))
            Assert.Equal(antes + 1, CInt(Valor("select count(*) from SIS_TRILHA_AUDITORIA where Evento = 'Troca de Senha'")))
        Finally
            ' The password is reset to empty. Later sign-ins that answer with an empty password
            ' depend on this.
            Programa.Sql("update SIS_USUARIO set Senha = '' where Codigo = '" & usuario & "'")
        End Try
    End Sub

    <Fact>
    Public Sub MostraTitulo_GuardaAEscolhaNaSessao()
        Dim m = Principal()
        ' The starting state is read first, so the test holds whichever way the option starts. The
        ' two clicks leave the option as it was found.
        Dim antes = Le(Function() m.mnuArqOpc_004.Checked)
        Clica(m.mnuArqOpc_004)
        Assert.Equal(Not antes, CtrPto.CR77LibLogin.HSIS.MostraTituloTBar)
        Assert.Equal(Not antes, Le(Function() m.mnuArqOpc_004.Checked))
        Clica(m.mnuArqOpc_004)
        Assert.Equal(antes, CtrPto.CR77LibLogin.HSIS.MostraTituloTBar)
    End Sub

    <Fact>
    Public Sub Ajuda_SobreMostraASessaoEConteudoProcuraOArquivo()
        Dim m = Principal()
        Dim texto As String = Nothing
        ' The timer waits for the session-info window, joins the text of all its labels with line
        ' feeds, and closes the window so the click can return.
        Dim relogio As New Timer With {.Interval = 50}
        Programa.Ui(Sub()
                        AddHandler relogio.Tick, Sub()
                                                     Dim f = Application.OpenForms.OfType(Of CtrPto.f77InfoSessao)().FirstOrDefault()
                                                     If f Is Nothing OrElse Not f.Visible Then Exit Sub
                                                     relogio.Stop()
                                                     texto = String.Join(vbLf, f.Controls.OfType(Of Label)().Select(Function(l) l.Text))
                                                     f.Close()
                                                 End Sub
                        relogio.Start()
                    End Sub)
        Clica(m.mnuAjuOpc_002)
        Assert.Contains("ADMIN", texto)
        Assert.Contains("0001 - Empresa Padrão", texto)

        Clica(m.mnuAjuOpc_000)
        Programa.Espera(300)
        ' The Contents item is expected to report a message naming the help file.
        Assert.Contains(Programa.Mensagens, Function(s) s.Contains("CRPto77.chm"))
    End Sub

    <Fact>
    Public Sub BarraDeFerramentas_CadaTeclaAbreSeuTrabalho()
        Dim m = Principal()
        ' The toolbar button's Item gives the ToolStripItem that Clica needs.
        Clica(m.Toolbar.Buttons.Item("COMPET").Item)
        Dim compet = Aberta(Of CtrPto.f77Competencia)()
        Assert.NotNull(compet)
        Fecha(compet)

        Clica(m.Toolbar.Buttons.Item("CALCTMP").Item)
        Dim calc = Aberta(Of CtrPto.F77CalculadoraNew)()
        Assert.NotNull(calc)
        Fecha(calc)

        Clica(m.Toolbar.Buttons.Item("DISPOSITIVO").Item)
        Dim disp = Aberta(Of CtrPto.f77CadDispositivo)()
        Assert.NotNull(disp)
        Fecha(disp)

        ' CALENDAR returns the day chosen in the calendar window.
        Responde("Calendário")
        Clica(m.Toolbar.Buttons.Item("CALENDAR").Item)
        Assert.Equal(Today, CtrPto.CR77Lib.I_dArgRet)

        ' GRAVATELA keeps a picture of the screen in the session's temporary folder.
        Clica(m.Toolbar.Buttons.Item("GRAVATELA").Item)
        Programa.Espera(300)
        ' "Tela gravada em " is 16 characters long, so Substring(16) leaves the saved path. Single
        ' throws unless exactly one such message was recorded.
        Dim gravada = Programa.Mensagens.Single(Function(s) s.StartsWith("Tela gravada em ")).Substring(16)
        Assert.True(IO.File.Exists(gravada))

        ' EMPRESA opens the same picker as Arquivo > Seleção.
        Clica(m.Toolbar.Buttons.Item("EMPRESA").Item)
        Programa.Ui(Sub()
                        Assert.True(m.picSelEmp.Visible)
                        ' Choosing the company closes the picker and leaves the window ready for
                        ' the next test.
                        Escolhe(m, "0001")
                    End Sub)
    End Sub

    <Fact>
    Public Sub MenuDeCadaLista_AbreSuaTela()
        Dim m = Principal()
        Clica(m.mnuOperOpc_019)
        Dim hist = Aberta(Of CtrPto.f77CadHistoricoSindicato)()
        Assert.NotNull(hist)
        Fecha(hist)

        Clica(m.mnuRelatOpc_013)
        Dim rel = Aberta(Of CtrPto.F77RelJornadaTrab)()
        Assert.NotNull(rel)
        Fecha(rel)
    End Sub

    <Fact>
    Public Sub ProcessamentosPendentes_ListaOsDiasPendentesDaPessoa()
        Dim m = Principal()
        Dim pessoa = Novo()
        Dim cracha = "S12" & pessoa
        Dim compet As Integer
        Dim dia As Date
        Programa.Ui(Sub()
                        ' The period for the active competence is built from the closing day. One
                        ' day after its start gives a date inside the period.
                        compet = CtrPto.L_LIB.fBuscaCompAtiva()
                        Dim periodo As New CtrPto.o77Periodo
                        periodo.Monta(compet, CtrPto.L_LIB.oRegParam.DiaFechamPonto)
                        dia = CDate(periodo.DataInicio).AddDays(1)
                    End Sub)
        Programa.Sql("insert into CPA_PESSOA (CodPessoa, Cracha) values (" & pessoa & ", '" & cracha & "')")
        Programa.Sql("insert into PESSOA_FISICA (pfiCodPessoa, pfiPISNumeroDigito) values (" & pessoa & ", '')")
        ' The person gets a registration in company 0001, so the list for that company can show
        ' the badge.
        Programa.Sql("insert into MATRICULA_EXTERNA (mteCodEmpresa, mteCodPessoa, mteNroMatrExterno, mteNomeExtenso, mteNroFilial, mteUltSituacao, mteCandidato) values ('0001', " & pessoa & ", " & pessoa & ", 'Pendente S12 " & pessoa & "', 1, 1, 0)")
        Programa.Sql("insert into CPA_PROC_PENDENTE (Competencia, CodPessoa, Indice, DiaPendente, Origem) values (" & compet & ", " & pessoa & ", 2, '" & Format(dia, "yyyy-MM-dd") & "', 3)")

        Clica(m.ProcessamentosPendentesToolStripMenuItem)
        Dim tela = Aberta(Of CtrPto.f77ListaProcPend)()
        Assert.NotNull(tela)
        Try
            Dim dias As New List(Of String)
            Programa.Ui(Sub()
                            ' The row is found by the badge at its end, and First throws if it is
                            ' missing.
                            Dim i = Enumerable.Range(0, tela.ListCol.Items.Count).First(Function(n) CStr(tela.ListCol.Items(n)).EndsWith(cracha))
                            ' Resetting to -1 first makes setting i a real change even when i was
                            ' already selected, so the day list is refilled.
                            tela.ListCol.SelectedIndex = -1
                            tela.ListCol.SelectedIndex = i
                            dias.AddRange(tela.List1.Items.Cast(Of Object).Select(Function(o) CStr(o)))
                        End Sub)
            ' Exactly one pending day is expected, shown with the suffix " [AFD]".
            Assert.Equal({"Dia pendente: " & Format(dia, "dd/MM/yyyy") & " [AFD]"}, dias.ToArray())
        Finally
            Fecha(tela)
        End Try
    End Sub

    <Fact>
    Public Sub Timer1_InatividadeTravaAteNovoLogin()
        Dim m = Principal()
        Dim visto As New List(Of Object)
        ' The last-input time is a private shared field of CR77Lib, so it is reached through
        ' reflection.
        Dim ultima = GetType(CtrPto.CR77Lib).GetField("mUltimaEntrada", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic)
        Try
            ' A limit of one minute, and no key or mouse for 61 seconds, then overnight (40000
            ' seconds, more than a Short holds); the pointer's moves over windows that open are input
            ' too: the idle time is set again until the lock.
            Programa.Ui(Sub() CtrPto.CR77Lib.I_TempoMaxInatividade = 1)
            ' The two idle lengths are 61000 ms and 40000000 ms. The second is 40,000 seconds,
            ' beyond a Short's 32,767.
            For Each parado In {61000, 40000000}
                visto.Clear()
                Responde("Acesso ao Sistema", Sub()
                                                  visto.Add(m.stBar.Panels.Item(4).Text)
                                                  visto.Add(m.mnuCadastros.Enabled)
                                              End Sub, "ADMIN", "")
                For i As Integer = 1 To 30
                    ' The last-input time is pushed back every 200 ms, up to 30 times, because
                    ' pointer moves keep renewing it. The loop stops once antes has run, that is,
                    ' once the sign-in dialog is up.
                    Programa.Ui(Sub() ultima.SetValue(Nothing, Environment.TickCount - parado))
                    Programa.Espera(200)
                    If visto.Count > 0 Then Exit For
                Next
                ' The extra wait lets the sign-in finish before the window is checked for ATIVO
                ' again.
                Programa.Espera(300)
                Assert.Equal(New Object() {"BLOQUEADO", False}, visto.ToArray())
                Programa.Ui(Sub()
                                Assert.Equal("ATIVO", m.stBar.Panels.Item(4).Text)
                                Assert.True(m.mnuCadastros.Enabled)
                            End Sub)
            Next
            ' Reaching this assertion means at least one lock wrote its audit event.
            Assert.NotNull(Valor("select Evento from SIS_TRILHA_AUDITORIA where Evento = 'Módulo bloqueado por limite do tempo de inatividade'"))
        Finally
            ' The limit is set back to 0 even on failure, so other tests are not locked while
            ' idle.
            Programa.Ui(Sub() CtrPto.CR77Lib.I_TempoMaxInatividade = 0)
        End Try
    End Sub

    <Fact>
    Public Sub Customizacoes_MenuExecutaOProgramaDoCliente()
        ' The customer's program in Custom\<CustomID>\ writes the arguments it was given.
        Dim pasta = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Custom", "CST9912")
        Dim saida = IO.Path.Combine(IO.Path.GetTempPath(), "s12custom" & Novo())
        IO.Directory.CreateDirectory(pasta)
        Dim executavel = IO.Path.Combine(pasta, "Fechamento.exe")
        ' A shell script named Fechamento.exe writes the arguments it gets into saida, and chmod
        ' makes it executable. The test therefore needs sh and chmod on the host.
        IO.File.WriteAllText(executavel, "#!/bin/sh" & vbLf & "echo ""$@"" > " & saida & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & executavel).WaitForExit()
        Dim visto As New List(Of Object)
        Try
            ' CustomID is set before PelaSubMain starts the program, and the custom menu is then
            ' expected to appear and carry the program's name.
            CtrPto.My.Settings.Item("CustomID") = "CST9912"
            PelaSubMain(Function(m)
                            If Not m.picSelEmp.Visible Then Return False
                            Escolhe(m, "0001")
                            visto.Add(m.mnuCustom.Visible)
                            visto.Add(m.mnuCustomOpc_000.Text)
                            m.mnuCustomOpc_000.PerformClick()
                            Return True
                        End Function,
                        Function(m) IO.File.Exists(saida))
            Assert.Equal(New Object() {True, "Fechamento"}, visto.ToArray())
            ' The program is expected to pass the module number after /M and the company after /E.
            Assert.Equal("/M" & CtrPto.CR77LibLogin.HSIS.NroModulo & " /E0001", IO.File.ReadAllText(saida).Trim())
        Finally
            CtrPto.My.Settings.Item("CustomID") = ""
            ' The whole Custom folder is deleted, not only CST9912.
            IO.Directory.Delete(IO.Path.GetDirectoryName(pasta), True)
        End Try
    End Sub

    <Fact>
    Public Sub Timer1_HorarioRestritoTravaAteNovoLogin()
        Dim m = Principal()
        Dim sessao = CtrPto.CR77LibLogin.HSIS
        Dim nivel = sessao.UsrNivel
        Dim visto As New List(Of Object)
        Try
            ' The user has restricted hours and none allowed today: the next tick locks the
            ' module and asks for the sign-in; by then the restriction is over.
            Responde("Acesso ao Sistema", Sub()
                                              visto.Add(m.stBar.Panels.Item(4).Text)
                                              visto.Add(m.mnuCadastros.Enabled)
                                              CtrPto.CR77Lib.I_RestricaoHorario = 0
                                          End Sub, "ADMIN", "")
            Programa.Ui(Sub()
                            ' The level is set to 1 and the restriction to 1 together. The saved
                            ' level is written back in Finally.
                            sessao.UsrNivel = 1
                            CtrPto.CR77Lib.I_RestricaoHorario = 1
                        End Sub)
            ' The 1.5 s wait gives Timer1 time to tick, lock the module and have the sign-in
            ' answered.
            Programa.Espera(1500)
            Assert.Equal(New Object() {"BLOQUEADO", False}, visto.ToArray())
            Programa.Ui(Sub()
                            Assert.Equal("ATIVO", m.stBar.Panels.Item(4).Text)
                            Assert.True(m.mnuCadastros.Enabled)
                        End Sub)
            Assert.NotNull(Valor("select Evento from SIS_TRILHA_AUDITORIA where Evento = 'Módulo bloqueado por entrada em horário restrito'"))
        Finally
            Programa.Ui(Sub()
                            CtrPto.CR77Lib.I_RestricaoHorario = 0
                            sessao.UsrNivel = nivel
                        End Sub)
        End Try
    End Sub

End Class
