Option Strict Off
Option Explicit On

Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Cadastros part 1: people, badges, devices, access locations, makers, departments,
''' geolocation and union history, each opened from MDIPonto as a user does.
''' </summary>
Public Class CadastrosPessoasTests

    ' Codes of this run, so that rows of other runs and other tests never meet these.
    Private Shared ReadOnly Base As Integer = 200000 + New Random().Next(0, 700000)
    ''' <summary>
    ''' Shared by every test in the class. Novo raises it before each code it builds, and the
    ''' department test reads its current value directly to build IDs that belong to this run.
    ''' </summary>
    Private Shared Seq As Integer

    ''' <summary>
    ''' Each call raises Seq and returns Base * 100 + Seq. For example, with Base 250000 the third
    ''' call returns 25000003. While Seq stays under 100, the result stays inside this run's block
    ''' of one hundred codes. The largest Base, 899999, still gives under 90 million, which fits in
    ''' an Integer.
    ''' </summary>
    Private Shared Function Novo() As Integer
        Seq += 1
        Return Base * 100 + Seq
    End Function

    ' ---- the user's hands ----

    Private Shared Function Tela(Of T As Form)() As T
        ' Looks through every open form for a visible one of type T. The loop does not stop at the
        ' first match, so the last visible match wins. On failure, the assertion text carries
        ' Programa.Mensagens, so the report shows what the program said instead of opening the
        ' screen.
        Dim achada As T = Nothing
        Programa.Ui(Sub()
                        For Each f As Form In Application.OpenForms
                            If TypeOf f Is T AndAlso f.Visible Then achada = DirectCast(f, T)
                        Next
                    End Sub)
        Assert.True(achada IsNot Nothing, GetType(T).Name & " não abriu: " & String.Join(" / ", Programa.Mensagens))
        Return achada
    End Function

    ' The main window, with company 0001 chosen in its picker as a user does.
    Private Shared Function Principal() As CtrPto.MDIPonto
        ' Changes the picker only when the current company code is not "0001". The trailing space
        ' in "0001 " keeps it from matching a longer code that starts with the same digits. First
        ' throws if no entry starts that way.
        Dim m = Programa.Principal()
        Programa.Ui(Sub()
                        If CtrPto.CR77LibLogin.HSIS.CodEmpresa <> "0001" Then
                            m.cbEmpresa.ListIndex = Enumerable.Range(0, m.cbEmpresa.ListCount).First(Function(i) m.cbEmpresa.List(i).StartsWith("0001 "))
                        End If
                    End Sub)
        Return m
    End Function

    ' A menu item of MDIPonto, clicked.
    Private Shared Sub Menu(ByVal item As String)
        ' Mensagens is cleared before the click, so the asserts after a Menu call see only the
        ' messages raised from that screen onward. CallByName reads the menu item as a property by
        ' its name, late-bound, which Option Strict Off allows.
        Dim m = Principal()
        Programa.Mensagens.Clear()
        Programa.Ui(Sub() CType(CallByName(m, item, CallType.Get), ToolStripItem).PerformClick())
    End Sub

    ' A button of the screen's toolbar, pressed; it must be enabled.
    Private Shared Sub Botao(ByVal tela As Form, ByVal legenda As String)
        ' The toolbar is fetched by the name CRTBAR1. The button is the first ToolStripButton in
        ' its first ToolStrip whose tooltip equals the caption given. A disabled or hidden button
        ' fails the test instead of being clicked, so a test that expects a refusal must rely on
        ' the screen's message.
        Programa.Ui(Sub()
                        Dim barra As Control = CallByName(tela, "CRTBAR1", CallType.Get)
                        Dim b = barra.Controls.OfType(Of ToolStrip)().First().Items.OfType(Of ToolStripButton)().First(Function(i) i.ToolTipText = legenda)
                        Assert.True(b.Enabled AndAlso b.Available, legenda & " não está habilitado")
                        b.PerformClick()
                    End Sub)
    End Sub

    ' Clicks the first grid row whose first cell is the given text.
    Private Shared Sub ClicaLinha(ByVal grade As DataGridView, ByVal celula As String)
        Programa.Ui(Sub()
                        ' Prefixing "" turns a Nothing cell value into text, so the comparison
                        ' never fails on empty cells. First throws if no row matches. Row and Col
                        ' are set through Object, so they resolve at run time on the grid's actual
                        ' type. The protected OnCellClick is then invoked by reflection to raise
                        ' CellClick as a mouse click would.
                        Dim linha As Integer = Enumerable.Range(0, grade.RowCount).First(Function(i) "" & grade.Rows(i).Cells(0).Value = celula)
                        CType(grade, Object).Row = linha
                        CType(grade, Object).Col = 0
                        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grade, New Object() {New DataGridViewCellEventArgs(0, linha)})
                    End Sub)
    End Sub

    ''' <summary>
    ''' Takes a snapshot of one column as text, with an empty string for a Nothing cell. The list is
    ''' filled inside Programa.Ui and returned afterwards, so later changes to the grid do not reach
    ''' it.
    ''' </summary>
    Private Shared Function Coluna(ByVal grade As DataGridView, ByVal col As Integer) As List(Of String)
        Dim l As New List(Of String)
        Programa.Ui(Sub() l.AddRange(Enumerable.Range(0, grade.RowCount).Select(Function(i) CStr("" & grade.Rows(i).Cells(col).Value))))
        Return l
    End Function

    ' A button of the screen, clicked.
    Private Shared Sub Clica(ByVal botao As Control)
        ' Raises Click through the protected OnClick. Unlike Botao, it does not check that the
        ' control is enabled.
        Programa.Ui(Sub() GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(botao, New Object() {EventArgs.Empty}))
    End Sub

    ''' <summary>
    ''' The argument is everything after "from": the table, an optional alias and a where clause.
    ''' For example, Conta("CPA_CRACHA where Codigo = '5'") counts with "select count(*) from
    ''' CPA_CRACHA where Codigo = '5'".
    ''' </summary>
    Private Shared Function Conta(ByVal sql As String) As Integer
        Return CInt(Valor("select count(*) from " & sql))
    End Function

    Private Shared Sub Fecha(ByVal tela As Form)
        Programa.Ui(Sub() VBLibrary.VB6Methods.Unload6(tela))
    End Sub

    ' A person of company 0001, branch 1, in the department given; returns the person's code.
    Private Shared Function CriaPessoa(ByVal nome As String, ByVal lotacao As String, Optional ByVal tipo As String = "1") As Integer
        ' One code serves as the person code in every table and, as text, as the external
        ' registration number. The badge generator test relies on this when it expects a badge
        ' whose code is the person's code. The situation value 1 counts as active there, because
        ' that test counts only situations other than '3'. No CPA_PESSOA row is written, so the
        ' person screen opens such a person in inclusion mode.
        Dim cod As Integer = Novo()
        Programa.Sql("insert into MATRICULA_EXTERNA (mteCodEmpresa, mteCodPessoa, mteNroMatrExterno, mteNomeExtenso, mteNroFilial, mteUltSituacao, mteCandidato) values ('0001', " & cod & ", '" & cod & "', '" & nome & "', 1, 1, 0)")
        Programa.Sql("insert into PESSOA_FUNC (pfuCodPessoa, pfuCodLotacao) values (" & cod & ", '" & lotacao & "')")
        Programa.Sql("insert into PESSOA_FIS_FUNC (pffCodPessoa, pffCodCargo, pffCodHorario, pffCodSindicato) values (" & cod & ", 'C13', 'H13', '')")
        Programa.Sql("insert into PESSOA_PESS (pesCodPessoa, pesNomeExtenso, pesTipoPessoa, pesAcessaPontoWeb) values (" & cod & ", '" & nome & "', '" & tipo & "', 0)")
        Programa.Sql("insert into PESSOA_FISICA (pfiCodPessoa, pfiPISNumeroDigito) values (" & cod & ", '')")
        Return cod
    End Function

    ''' <summary>
    ''' The code is "L" followed by a Novo value. The department test passes 1 for the department it
    ''' expects to stay hidden until chkDesabilitadas is checked.
    ''' </summary>
    Private Shared Function CriaLotacao(ByVal nome As String, Optional ByVal habilitado As Integer = 0) As String
        Dim cod As String = "L" & Novo()
        Programa.Sql("insert into LOTACAO (lotCodEmpresa, lotCodLotacao, lotDenominacao, lotHabilitado, lotTipoLotacao) values ('0001', '" & cod & "', '" & nome & "', " & habilitado & ", 0)")
        Return cod
    End Function

    ' ---- jobs ----

    <Fact>
    Public Sub Fabricante_inclui_lista_edita_e_exclui()
        ' Incluir fills txCodigo with the code the screen proposes, and the test reads it before
        ' saving. The grid shows codes padded to at least four digits, hence Format(..., "0000"):
        ' code 7 appears as "0007".
        Menu("mnuCadOpc_008")
        Dim f = Tela(Of CtrPto.f77CadFabricante)()

        Dim cods As New List(Of Integer)
        For Each nome In {"Fabricante S13 A", "Fabricante S13 B"}
            Botao(f, "Incluir")
            cods.Add(CInt(f.txCodigo.Text))
            Programa.Ui(Sub()
                            f.txRazaoSocial.Text = nome
                            f.txCNPJ.Text = "11222333000181"
                        End Sub)
            Botao(f, "Salvar")
        Next
        Assert.Equal("Fabricante S13 A", Valor("select RazaoSocial from CPA_FABRICANTE where Codigo = " & cods(0)))
        Assert.Contains(Format(cods(1), "0000"), Coluna(f.grGrid, 0))

        ClicaLinha(f.grGrid, Format(cods(0), "0000"))
        Botao(f, "Editar")
        Programa.Ui(Sub() f.txRazaoSocial.Text = "Fabricante S13 A2")
        Botao(f, "Salvar")
        Assert.Equal("Fabricante S13 A2", Valor("select RazaoSocial from CPA_FABRICANTE where Codigo = " & cods(0)))

        ClicaLinha(f.grGrid, Format(cods(1), "0000"))
        Botao(f, "Excluir")
        Assert.Equal(0, Conta("CPA_FABRICANTE where Codigo = " & cods(1)))
        Assert.DoesNotContain(Format(cods(1), "0000"), Coluna(f.grGrid, 0))

        ' The screen's own check: no name, no save.
        Botao(f, "Incluir")
        ' Keeps the proposed code so the test can prove that the refused save wrote no row under
        ' it.
        Dim vazio As Integer = CInt(f.txCodigo.Text)
        Programa.Ui(Sub() f.txCNPJ.Text = "1")
        Botao(f, "Salvar")
        Assert.Contains("Informe a razão social.", Programa.Mensagens)
        Assert.Equal(0, Conta("CPA_FABRICANTE where Codigo = " & vazio))
        Fecha(f)
    End Sub

    ''' <summary>
    ''' Principal runs first so the login state exists before it is read. The user level and the
    ''' manufacturer privilege string are saved, replaced, and put back in Finally, so later tests
    ''' keep the original rights even if an assert fails here.
    ''' </summary>
    <Fact>
    Public Sub Fabricante_recusa_usuario_sem_privilegio()
        Principal()
        Dim nivel As Short, priv As String = ""
        Programa.Ui(Sub()
                        nivel = CtrPto.CR77LibLogin.HSIS.UsrNivel
                        priv = CtrPto.L_LIB.A_Priv.CadFabricantes
                        CtrPto.CR77LibLogin.HSIS.UsrNivel = 1
                        CtrPto.L_LIB.A_Priv.CadFabricantes = "10000000000000000000"
                    End Sub)
        Try
            Menu("mnuCadOpc_008")
            Dim f = Tela(Of CtrPto.f77CadFabricante)()
            Dim antes As String = f.txCodigo.Text
            Botao(f, "Incluir")
            Assert.Contains("Usuário sem privilégio para esta operação.", Programa.Mensagens)
            ' An unchanged code and a disabled second tab show that Incluir stopped at the message
            ' and changed nothing else.
            Assert.Equal(antes, f.txCodigo.Text)
            Assert.False(f.SSTab1.TabEnabled(1))
            Fecha(f)
        Finally
            Programa.Ui(Sub()
                            CtrPto.CR77LibLogin.HSIS.UsrNivel = nivel
                            CtrPto.L_LIB.A_Priv.CadFabricantes = priv
                        End Sub)
        End Try
    End Sub

    ''' <summary>
    ''' The entry and exit boxes are left as the screen sets them on Incluir, which saves TipoAcesso
    ''' 2. After editing with chkSaida cleared, the asserted value is 0.
    ''' </summary>
    <Fact>
    Public Sub LocalAcesso_inclui_lista_edita_e_exclui()
        Menu("mnuCadOpc_007")
        Dim f = Tela(Of CtrPto.f77CadLocalAcesso)()

        Dim cods As New List(Of Integer)
        For Each nome In {"Portaria S13", "Garagem S13"}
            Botao(f, "Incluir")
            cods.Add(CInt(f.txCodigo.Text))
            Programa.Ui(Sub() f.txDenominacao.Text = nome)
            Botao(f, "Salvar")
        Next
        Assert.Equal(2, CInt(Valor("select TipoAcesso from CPA_LOCAL where CodEmpresa = '0001' and Codigo = " & cods(0))))
        Assert.Contains(Format(cods(1), "0000"), Coluna(f.grGrid, 0))

        ClicaLinha(f.grGrid, Format(cods(0), "0000"))
        Botao(f, "Editar")
        Programa.Ui(Sub()
                        f.txDenominacao.Text = "Portaria S13 Norte"
                        f.chkSaida.Value = 0
                    End Sub)
        Botao(f, "Salvar")
        Assert.Equal("Portaria S13 Norte", Valor("select Denominacao from CPA_LOCAL where CodEmpresa = '0001' and Codigo = " & cods(0)))
        Assert.Equal(0, CInt(Valor("select TipoAcesso from CPA_LOCAL where CodEmpresa = '0001' and Codigo = " & cods(0))))

        ClicaLinha(f.grGrid, Format(cods(1), "0000"))
        Botao(f, "Excluir")
        Assert.Equal(0, Conta("CPA_LOCAL where CodEmpresa = '0001' and Codigo = " & cods(1)))

        ' Neither entry nor exit: refused with the screen's message.
        Botao(f, "Incluir")
        ' With both boxes cleared the save is refused, and this code must have no row.
        Dim vazio As Integer = CInt(f.txCodigo.Text)
        Programa.Ui(Sub()
                        f.txDenominacao.Text = "Sem sentido S13"
                        f.chkEntrada.Value = 0
                        f.chkSaida.Value = 0
                    End Sub)
        Botao(f, "Salvar")
        Assert.Contains("Marque entrada e/ou saída.", Programa.Mensagens)
        Assert.Equal(0, Conta("CPA_LOCAL where CodEmpresa = '0001' and Codigo = " & vazio))
        Fecha(f)
    End Sub

    ''' <summary>
    ''' Badge codes are typed in, not proposed by the screen, so they come from Novo as text. A new
    ''' badge saves with Habilitado 1.
    ''' </summary>
    <Fact>
    Public Sub Cracha_inclui_lista_edita_e_exclui()
        Menu("mnuCadOpc_005")
        Dim f = Tela(Of CtrPto.f77CadCracha)()
        Dim c1 As String = CStr(Novo()), c2 As String = CStr(Novo())

        For Each c In {c1, c2}
            Botao(f, "Incluir")
            Programa.Ui(Sub() f.txCodigo.Text = c)
            Botao(f, "Salvar")
        Next
        Assert.Equal(1, CInt(Valor("select Habilitado from CPA_CRACHA where Codigo = '" & c1 & "'")))

        ' The list shows each badge with its state; choosing one loads it.
        Dim escolhe = Sub(c As String)
                          Programa.Ui(Sub()
                                          Dim i = Enumerable.Range(0, f.List1.ListCount).First(Function(k) f.List1.List(k).Trim().StartsWith(c & " "))
                                          f.List1.ListIndex = i
                                      End Sub)
                      End Sub
        escolhe(c1)
        Assert.Equal(c1, f.txCodigo.Text)
        Botao(f, "Editar")
        Programa.Ui(Sub() f.chkHabilitado.Value = 0)
        Botao(f, "Salvar")
        Assert.Equal(0, CInt(Valor("select Habilitado from CPA_CRACHA where Codigo = '" & c1 & "'")))
        ' A disabled badge is listed with the suffix " [NÃO]" after its code.
        Programa.Ui(Sub() Assert.Contains(f.List1.Items.Cast(Of Object)(), Function(o) o.ToString().Trim() = c1 & " [NÃO]"))

        escolhe(c2)
        Botao(f, "Excluir")
        Assert.Equal(0, Conta("CPA_CRACHA where Codigo = '" & c2 & "'"))

        ' A badge that someone holds stays.
        Programa.Sql("insert into CPA_PESSOA (CodPessoa, Cracha) values (" & Novo() & ", '" & c1 & "')")
        ' A CPA_PESSOA row now refers to c1, so the delete must be refused and the badge row kept.
        ' Cancelar then leaves the refused operation before the next Incluir.
        escolhe(c1)
        Botao(f, "Excluir")
        Assert.Contains("Crachá já está em uso.", Programa.Mensagens)
        Assert.Equal(1, Conta("CPA_CRACHA where Codigo = '" & c1 & "'"))
        Botao(f, "Cancelar")

        ' No code: the badge screen's own message.
        Botao(f, "Incluir")
        ' Only the in-use box is set and the code is left blank, so the save is refused for the
        ' missing code.
        Programa.Ui(Sub() f.chkEmUso.Value = 1)
        Botao(f, "Salvar")
        Assert.Contains("Informe o crachá.", Programa.Mensagens)
        Fecha(f)
    End Sub

    <Fact>
    Public Sub Dispositivo_inclui_lista_edita_exclui_e_guarda_mensagens()
        Menu("mnuCadOpc_009")
        Dim f = Tela(Of CtrPto.f77CadDispositivo)()

        Dim cods As New List(Of Integer)
        For Each nome In {"Relógio S13 A", "Relógio S13 B"}
            Botao(f, "Incluir")
            cods.Add(CInt(f.txCodigo.Text))
            Programa.Ui(Sub()
                            f.txDenominacao.Text = nome
                            f.txEnderIP.Text = "10.0.0." & cods.Count
                            f.txPortaTCP.Text = "3000"
                        End Sub)
            Botao(f, "Salvar")
        Next
        Assert.Equal("10.0.0.1", Valor("select EndIP from CPA_DISPOSITIVO where Codigo = " & cods(0)))
        Assert.Contains(Format(cods(1), "0000"), Coluna(f.grGrid, 0))

        ClicaLinha(f.grGrid, Format(cods(0), "0000"))
        Assert.Equal("Relógio S13 A", f.txDenominacao.Text)
        Botao(f, "Editar")
        Programa.Ui(Sub() f.txDenominacao.Text = "Relógio S13 A2")
        Botao(f, "Salvar")
        Assert.Equal("Relógio S13 A2", Valor("select Denominacao from CPA_DISPOSITIVO where Codigo = " & cods(0)))

        ' The device's messages, from its screen.
        ClicaLinha(f.grGrid, Format(cods(0), "0000"))
        ' The message screen works on the device selected in the grid, which is why the row is
        ' clicked first. List index 1 of the type picker is stored as TipoMensagem 1, and the
        ' message grid shows "1" in its first column.
        Clica(f.cmdMsg)
        Dim m = Tela(Of CtrPto.f77CadDispMsg)()
        Botao(m, "Incluir")
        Programa.Ui(Sub()
                        m.cbTipoMsg.ListIndex = 1
                        m.txMsgLinha1.Text = "Bom dia S13"
                        m.txTempoExibicao.Text = "5"
                    End Sub)
        Botao(m, "Salvar")
        Assert.Equal("Bom dia S13", Valor("select MsgLinha1 from CPA_DISPOSITIVO_MSG where CodDispositivo = " & cods(0) & " and TipoMensagem = 1"))
        ClicaLinha(m.grGrid, "1")
        Botao(m, "Excluir")
        Assert.Equal(0, Conta("CPA_DISPOSITIVO_MSG where CodDispositivo = " & cods(0)))
        Fecha(m)

        ClicaLinha(f.grGrid, Format(cods(1), "0000"))
        Botao(f, "Excluir")
        Assert.Equal(0, Conta("CPA_DISPOSITIVO where Codigo = " & cods(1)))

        ' No name: refused with the device screen's message.
        Botao(f, "Incluir")
        Dim vazio As Integer = CInt(f.txCodigo.Text)
        Programa.Ui(Sub() f.txEnderIP.Text = "10.0.0.9")
        Botao(f, "Salvar")
        Assert.Contains("Informe a denominação.", Programa.Mensagens)
        Assert.Equal(0, Conta("CPA_DISPOSITIVO where Codigo = " & vazio))
        Fecha(f)
    End Sub

    ''' <summary>
    ''' CR_SetPessoa loads a person into the form. Without a CPA_PESSOA row, the frame reads
    ''' "Inclusão". Once saved, the same person reads "Edição" and the stored badge is shown. The
    ''' badge is written straight into lblCracha, and option optTipo(1) is saved as TipoMarcacao 1.
    ''' </summary>
    <Fact>
    Public Sub Pessoa_grava_o_ponto_do_colaborador_e_abre_a_impressao()
        Dim lot = CriaLotacao("Lotação S13 P")
        Dim p1 = CriaPessoa("Pessoa S13 Um", lot)
        Dim p2 = CriaPessoa("Pessoa S13 Dois", lot)
        Menu("mnuCadOpc_000")
        Dim f = Tela(Of CtrPto.f77CadPessoa)()

        For Each p In {p1, p2}
            Programa.Ui(Sub() f.CRMATR1.CR_SetPessoa(p))
            Assert.Equal("Inclusão", f.frEdicao.Caption)
            Programa.Ui(Sub()
                            f.lblCracha.Caption = "C" & p
                            f.chkVIP.Value = 1
                        End Sub)
            Botao(f, "Salvar")
            Assert.Equal("C" & p, Valor("select Cracha from CPA_PESSOA where CodPessoa = " & p))
        Next

        ' Read back and edited.
        Programa.Ui(Sub() f.CRMATR1.CR_SetPessoa(p1))
        Assert.Equal("Edição", f.frEdicao.Caption)
        Assert.Equal("C" & p1, f.lblCracha.Caption)
        Programa.Ui(Sub() f.optTipo(1).Value = True)
        Botao(f, "Salvar")
        Assert.Equal(1, CInt(Valor("select TipoMarcacao from CPA_PESSOA where CodPessoa = " & p1)))

        ' Printing opens the list of people, narrowed to the one shown.
        Botao(f, "Imprimir")
        ' The print screen opens with option 1 already chosen. After its Imprimir, the test scans
        ' the direct TextBox children of every open form and takes the last text that mentions
        ' ptoPessoaPonto. That text must hold a selection formula for the person shown. Last
        ' throws if no such text exists.
        Dim imp = Tela(Of CtrPto.f77ColabsPontoImp)()
        Assert.True(imp.optOpc(1).Value)
        Botao(imp, "Imprimir")
        Programa.Ui(Sub()
                        Dim rel = Application.OpenForms.Cast(Of Form)().SelectMany(Function(x) x.Controls.OfType(Of TextBox)()).
                            Select(Function(t) t.Text).Last(Function(t) t.Contains("ptoPessoaPonto"))
                        Assert.Contains("{MATRICULA_EXTERNA.mteCodPessoa} = " & p1, rel)
                    End Sub)
        Fecha(imp)

        ' A person without a badge is not saved.
        Dim p3 = CriaPessoa("Pessoa S13 Tres", lot)
        ' p3 has no CPA_PESSOA row and is given no badge, so Salvar must refuse with the badge
        ' message and write nothing.
        Programa.Ui(Sub() f.CRMATR1.CR_SetPessoa(p3))
        Programa.Ui(Sub() f.chkVIP.Value = 1)
        Botao(f, "Salvar")
        Assert.Contains("Informe o crachá.", Programa.Mensagens)
        Assert.Equal(0, Conta("CPA_PESSOA where CodPessoa = " & p3))
        Fecha(f)
    End Sub

    ''' <summary>
    ''' ini is 1000000000 + Base, well above any code Novo can give, so the range this run generates
    ''' cannot meet person codes and stays apart from other runs. The sum still fits in an Integer.
    ''' </summary>
    <Fact>
    Public Sub GeradorCrachas_gera_e_limpa_um_intervalo()
        Menu("mnuUtilOpc_001")
        Dim f = Tela(Of CtrPto.f77GeradorCrachas)()
        Dim ini As Integer = 1000000000 + Base

        ' Numbered after the registrations, into an empty register (its badges kept aside): one
        ' badge for each registration of the active people.
        Dim p = CriaPessoa("Gerador S13", CriaLotacao("Lotação S13 G"))
        ' The badge table is copied aside and emptied so that the count after generation is
        ' exactly what the generator wrote. Finally empties it again, copies the saved rows back
        ' and drops the copy, even when an assert fails.
        Programa.Sql("create temporary table S13_CRACHA as select * from CPA_CRACHA")
        Programa.Sql("delete from CPA_CRACHA")
        Try
            Programa.Ui(Sub() f.chkCrachaSegueMatricula.Value = 1)
            Clica(f.cmdGera)
            ' In registration mode there must be one badge per distinct registration number of
            ' company 0001 whose situation is not '3'. There must be no badge without a matching
            ' registration, and the new person's badge must exist.
            Assert.Equal(CInt(Valor("select count(distinct mteNroMatrExterno) from MATRICULA_EXTERNA where mteCodEmpresa = '0001' and mteUltSituacao <> '3'")), Conta("CPA_CRACHA"))
            Assert.Equal(0, Conta("CPA_CRACHA C where not exists (select 1 from MATRICULA_EXTERNA M where M.mteNroMatrExterno = C.Codigo)"))
            Assert.Equal(1, Conta("CPA_CRACHA where Codigo = '" & p & "'"))
        Finally
            Programa.Sql("delete from CPA_CRACHA")
            Programa.Sql("insert into CPA_CRACHA select * from S13_CRACHA")
            Programa.Sql("drop temporary table S13_CRACHA")
        End Try
        ' The box is cleared so the next generation numbers from txNroInicial instead of following
        ' the registrations.
        Programa.Ui(Sub() f.chkCrachaSegueMatricula.Value = 0)

        Programa.Ui(Sub()
                        ' Option 1 with start ini and count 3 must create ini, ini + 1 and ini +
                        ' 2, all enabled. For example, Base 300000 gives 1000300000 to 1000300002.
                        ' In the queries, + binds tighter than &, so ini + 1 is added before it is
                        ' joined as text.
                        f.optGeracao(1).Value = True
                        f.txNroInicial.Text = CStr(ini)
                        f.txNroCrachas.Text = "3"
                    End Sub)
        Clica(f.cmdGera)
        Assert.Equal(3, Conta("CPA_CRACHA where Codigo in ('" & ini & "', '" & ini + 1 & "', '" & ini + 2 & "') and Habilitado = 1"))

        ' The same range again: already taken.
        Clica(f.cmdGera)
        ' Generating the same range again is refused because badges already exist in it.
        Assert.Contains("Já existem crachás cadastrados no intervalo.", Programa.Mensagens)

        Programa.Ui(Sub() f.optLimpeza(1).Value = True)
        ' Cleaning with option 1 and the range fields left as set must remove the same three
        ' badges.
        Clica(f.cmdLimpa)
        Assert.Equal(0, Conta("CPA_CRACHA where Codigo in ('" & ini & "', '" & ini + 1 & "', '" & ini + 2 & "')"))
        Fecha(f)
    End Sub

    ''' <summary>
    ''' Only the department in lblCodLotacao is processed. p1 and p2 get consecutive badges from ini
    ''' in that order, p3 in the other department gets no CPA_PESSOA row, and both badges are also
    ''' written to CPA_CRACHA. Option optTipo(1) becomes TipoMarcacao 1, and the closing message
    ''' reports the count, 2.
    ''' </summary>
    <Fact>
    Public Sub AtribuicaoCrachas_da_cracha_as_pessoas_do_filtro()
        Dim lot = CriaLotacao("Lotação S13 A")
        Dim outra = CriaLotacao("Lotação S13 B")
        Dim p1 = CriaPessoa("Atribui S13 Um", lot)
        Dim p2 = CriaPessoa("Atribui S13 Dois", lot)
        Dim p3 = CriaPessoa("Atribui S13 Fora", outra)
        Dim ini As Integer = 1500000000 + Base

        Menu("mnuUtilOpc_002")
        Dim f = Tela(Of CtrPto.f77AtribuicaoCrachas)()
        Programa.Ui(Sub()
                        f.chkPorLotacao.Value = 1
                        f.lblCodLotacao.Caption = lot
                        f.txNroInicial.Text = CStr(ini)
                        f.optTipo(1).Value = True
                    End Sub)
        Clica(f.cmdProcessa)

        Assert.Equal(CStr(ini), Valor("select Cracha from CPA_PESSOA where CodPessoa = " & p1))
        Assert.Equal(CStr(ini + 1), Valor("select Cracha from CPA_PESSOA where CodPessoa = " & p2))
        Assert.Equal(1, CInt(Valor("select TipoMarcacao from CPA_PESSOA where CodPessoa = " & p2)))
        Assert.Equal(0, Conta("CPA_PESSOA where CodPessoa = " & p3))
        Assert.Equal(2, Conta("CPA_CRACHA where Codigo in ('" & ini & "', '" & ini + 1 & "')"))
        Assert.Contains("Crachás atribuídos: 2", Programa.Mensagens)
        Fecha(f)
    End Sub

    <Fact>
    Public Sub ImportaCracha_le_o_arquivo_e_liga_os_crachas()
        Dim lot = CriaLotacao("Lotação S13 I")
        Dim p1 = CriaPessoa("Importa S13 Um", lot)
        Dim p2 = CriaPessoa("Importa S13 Dois", lot)
        ' The name carries Base so that runs do not share a file.
        Dim arq = IO.Path.Combine(IO.Path.GetTempPath(), "crachas_s13_" & Base & ".txt")
        ' Each line is a semicolon-separated record that starts with the company, branch and
        ' person code. The asserts show that the last field becomes the badge ("I" followed by the
        ' person code). They also show that p1's line sets VIP to 1 and p2's line sets
        ' MarcaIntervalo to 1.
        IO.File.WriteAllLines(arq, {"0001;1;" & p1 & ";1;1;1;0;0;I" & p1, "0001;1;" & p2 & ";1;0;0;1;0;I" & p2})

        Menu("mnuUtilOpc_003")
        Dim f = Tela(Of CtrPto.f77ImportaCracha)()
        Programa.Ui(Sub() f.lblArquivo.Caption = arq)
        Clica(f.cmdImporta)

        Assert.Contains("Importação Concluída", Programa.Mensagens)
        Assert.Equal("I" & p1, Valor("select Cracha from CPA_PESSOA where CodPessoa = " & p1))
        Assert.Equal(1, CInt(Valor("select VIP from CPA_PESSOA where CodPessoa = " & p1)))
        Assert.Equal(1, CInt(Valor("select MarcaIntervalo from CPA_PESSOA where CodPessoa = " & p2)))
        Assert.Equal(2, Conta("CPA_CRACHA where Codigo in ('I" & p1 & "', 'I" & p2 & "')"))
        Fecha(f)
    End Sub

    <Fact>
    Public Sub ImportaCracha_nao_importa_arquivo_com_linha_fora_do_leiaute()
        Dim p1 = CriaPessoa("Importa S13 Tres", CriaLotacao("Lotação S13 J"))
        Dim arq = IO.Path.Combine(IO.Path.GetTempPath(), "crachas_s13_erro_" & Base & ".txt")
        ' The second line stops after four fields. The asserts expect the whole file to be
        ' refused: even the well-formed first line writes neither a person row nor a badge.
        IO.File.WriteAllLines(arq, {"0001;1;" & p1 & ";1;1;1;0;0;J" & p1, "0001;1;" & p1 & ";1"})

        Menu("mnuUtilOpc_003")
        Dim f = Tela(Of CtrPto.f77ImportaCracha)()
        ' The import log opens as a dialog: read and closed as the user does.
        Dim log As String = ""
        ' The log opens as a modal dialog, so Clica would not return until it closes. A timer
        ' started before the click ticks every 50 ms while the dialog runs. It finds the dialog by
        ' its title, stops itself before reading so that a second tick does nothing, joins the
        ' dialog's TextBox texts into log, and closes the dialog so the click can finish.
        Programa.Ui(Sub()
                        f.lblArquivo.Caption = arq
                        Dim relogio As New System.Windows.Forms.Timer With {.Interval = 50}
                        AddHandler relogio.Tick, Sub()
                                                     Dim janela = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Text = "Log da Importação dos Crachás")
                                                     If janela Is Nothing Then Exit Sub
                                                     relogio.Stop()
                                                     log = String.Join("", janela.Controls.OfType(Of TextBox)().Select(Function(b) b.Text))
                                                     janela.Close()
                                                 End Sub
                        relogio.Start()
                    End Sub)
        Clica(f.cmdImporta)

        Assert.Contains("Layout incorreto linha 2", log)
        Assert.Equal(0, Conta("CPA_PESSOA where CodPessoa = " & p1))
        Assert.Equal(0, Conta("CPA_CRACHA where Codigo = 'J" & p1 & "'"))
        Fecha(f)
    End Sub

    ''' <summary>
    ''' l3 is created with habilitado 1 and must stay off the grid until chkDesabilitadas is
    ''' checked.
    ''' </summary>
    <Fact>
    Public Sub LotacaoPonto_guarda_o_ID_de_cada_lotacao()
        Dim l1 = CriaLotacao("Tempo S13 Um")
        Dim l2 = CriaLotacao("Tempo S13 Dois")
        Dim l3 = CriaLotacao("Tempo S13 Desabilitada", 1)
        Menu("mnuCadOpc_013")
        Dim f = Tela(Of CtrPto.f77CadLotacaoPonto)()
        Assert.Contains(l1, Coluna(f.Grid, 0))
        Assert.DoesNotContain(l3, Coluna(f.Grid, 0))

        ' The IDs use Seq as it stands after the three departments were created. If Seq is 42, l1
        ' gets "A42" and l2 gets "B42". The grid shows the saved ID in column 2.
        For Each par In {({l1, "A" & Seq}), ({l2, "B" & Seq})}
            ClicaLinha(f.Grid, par(0))
            Programa.Ui(Sub() f.txID.Text = par(1))
            Botao(f, "Salvar")
        Next
        Assert.Equal("A" & Seq, Valor("select DePara from CPA_LOTACAO where CodEmpLotac = '0001' and CodLotacao = '" & l1 & "'"))
        Assert.Contains("B" & Seq, Coluna(f.Grid, 2))

        ClicaLinha(f.Grid, l1)
        Programa.Ui(Sub() f.txID.Text = "C" & Seq)
        Botao(f, "Salvar")
        ' Saving l1 a second time must replace its ID, not add a row, so exactly one row remains
        ' with the new value.
        Assert.Equal(1, Conta("CPA_LOTACAO where CodEmpLotac = '0001' and CodLotacao = '" & l1 & "'"))
        Assert.Equal("C" & Seq, Valor("select DePara from CPA_LOTACAO where CodEmpLotac = '0001' and CodLotacao = '" & l1 & "'"))

        Programa.Ui(Sub() f.chkDesabilitadas.Value = 1)
        Assert.Contains(l3, Coluna(f.Grid, 0))
        Fecha(f)
    End Sub

    <Fact>
    Public Sub Geolocalizacao_marca_as_pessoas_escolhidas()
        Dim lot = CriaLotacao("Geo S13")
        Dim p1 = CriaPessoa("Geo S13 Um", lot)
        Dim p2 = CriaPessoa("Geo S13 Dois", lot)
        For Each p In {p1, p2}
            ' CPA_PESSOA rows are written directly with Geolocalizacao 0, so the save below must
            ' set the flag on both people.
            Programa.Sql("insert into CPA_PESSOA (CodPessoa, Cracha, Geolocalizacao) values (" & p & ", 'G" & p & "', 0)")
        Next
        Menu("mnuCadOpc_016")
        Dim f = Tela(Of CtrPto.F77Geolocalizacao)()
        Programa.Ui(Sub()
                        ' The department list entries begin with the code and a space. Selecting
                        ' the department and switching to tab 4 makes lstColab list its people,
                        ' which the next block checks by name.
                        f.lstLotacao.Selected(Enumerable.Range(0, f.lstLotacao.ListCount).First(Function(k) f.lstLotacao.List(k).StartsWith(lot & " "))) = True
                        f.SSTab.Tab = 4
                    End Sub)
        Programa.Ui(Sub()
                        Dim lista = Enumerable.Range(0, f.lstColab.ListCount).Select(Function(k) f.lstColab.List(k)).ToList()
                        Assert.True(lista.Any(Function(l) l.Contains("Geo S13 Um")) AndAlso lista.Any(Function(l) l.Contains("Geo S13 Dois")), String.Join(" / ", lista))
                    End Sub)
        ' Command6 is clicked before the flags are set. Afterwards both listed people must have
        ' both geolocation and web access set, in CPA_PESSOA and in PESSOA_PESS.
        Clica(f.Command6)
        Programa.Ui(Sub()
                        f.chkGeolocalizacao.Value = 1
                        f.chkPontoWeb.Value = 1
                    End Sub)
        Botao(f, "Salvar")
        Assert.Equal(2, Conta("CPA_PESSOA where CodPessoa in (" & p1 & ", " & p2 & ") and Geolocalizacao = 1"))
        Assert.Equal(2, Conta("PESSOA_PESS where pesCodPessoa in (" & p1 & ", " & p2 & ") and pesAcessaPontoWeb = 1"))
        Fecha(f)
    End Sub

    <Fact>
    Public Sub HistoricoSindicato_inclui_lista_edita_e_exclui()
        Dim p = CriaPessoa("Sindical S13", CriaLotacao("Sind S13"))
        ' Union codes are "S" and "T" followed by Base Mod 100000. For example, Base 345678 gives
        ' S45678 and T45678. Any rows with those codes are deleted first, since another run can
        ' end with the same five digits.
        Dim s1 = "S" & (Base Mod 100000), s2 = "T" & (Base Mod 100000)
        For Each s In {s1, s2}
            Programa.Sql("delete from SINDICATO where sinCodSindicato = '" & s & "'")
            Programa.Sql("insert into SINDICATO (sinCodSindicato, sinNomeSindicato) values ('" & s & "', 'Sindicato " & s & "')")
        Next
        Menu("mnuOperOpc_019")
        Dim f = Tela(Of CtrPto.f77CadHistoricoSindicato)()
        Programa.Ui(Sub() f.CRMATR1.CR_SetPessoa(p))

        ' Dates are typed as day/month/year, which is how the grid shows them. The asserts read
        ' them back from the table as year-month-day.
        For Each par In {({"01/02/2024", s1}), ({"01/03/2024", s2})}
            Botao(f, "Incluir")
            Programa.Ui(Sub()
                            f.txDataAlteracao.Text = par(0)
                            f.txCodSindicato.Text = par(1)
                            f.txObservacao.Text = "Entrada " & par(1)
                        End Sub)
            Botao(f, "Salvar")
        Next
        Assert.Equal(2, Conta("RGL_HISTORICO_SINDICATO where CodPessoa = " & p))
        Assert.Equal(s2, Valor("select CodSindicato from RGL_HISTORICO_SINDICATO where CodPessoa = " & p & " and DataAlteracao = '2024-03-01'"))
        Assert.Contains("01/02/2024", Coluna(f.grGrid, 0))

        ' Clicking a row loads that entry for change without pressing Editar, and Salvar then
        ' updates its note in place.
        ClicaLinha(f.grGrid, "01/02/2024")
        Programa.Ui(Sub() f.txObservacao.Text = "Revista")
        Botao(f, "Salvar")
        Assert.Equal("Revista", Valor("select Observacao from RGL_HISTORICO_SINDICATO where CodPessoa = " & p & " and DataAlteracao = '2024-02-01'"))

        ClicaLinha(f.grGrid, "01/03/2024")
        Botao(f, "Excluir")
        Assert.Equal(1, Conta("RGL_HISTORICO_SINDICATO where CodPessoa = " & p))

        ' No union: the screen's own warning.
        Botao(f, "Incluir")
        ' A date and a note with no union code must be refused, leaving the single remaining
        ' entry.
        Programa.Ui(Sub()
                        f.txDataAlteracao.Text = "01/04/2024"
                        f.txObservacao.Text = "Sem sindicato"
                    End Sub)
        Botao(f, "Salvar")
        Assert.Contains("Informe o código do Sindicato do histórico", Programa.Mensagens)
        Assert.Equal(1, Conta("RGL_HISTORICO_SINDICATO where CodPessoa = " & p))
        Fecha(f)
    End Sub

End Class
