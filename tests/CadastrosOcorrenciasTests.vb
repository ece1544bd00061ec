Option Strict Off
Option Explicit On

Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Cadastros part 3: occurrences, AFDT reasons, DSR, e-mail, hour valuation, parameters,
''' competences, export layouts and the e-mail server, each opened from MDIPonto as a user does.
''' </summary>
Public Class CadastrosOcorrenciasTests

    ''' <summary>
    ''' Union code for the rows these tests create; the screens' union combo lists it as "S15 - …",
    ''' and the Sindicato columns of the occurrence tables are filtered by it.
    ''' </summary>
    Private Const Sindicato As String = "S15"

    ' ---- the user's hands ----

    ' The main window the program shows (My.Forms keeps one set of forms per thread).
    Private Shared Function Mdi() As CtrPto.MDIPonto
        ' Principal runs before each read of CR77LibView.FMDI, so every helper that needs the main
        ' window goes through it.
        Programa.Principal()
        Return CtrPto.CR77LibView.FMDI
    End Function

    ''' <summary>
    ''' Finds the open screen of type T, both top-level forms and MDI children, and fails the test
    ''' when there is none.
    ''' </summary>
    Private Shared Function Tela(Of T As Form)() As T
        Dim achada As T = Nothing
        Programa.Ui(Sub()
                        ' A child can appear in both lists; that is harmless, because each match
                        ' only overwrites achada, so the last non-disposed instance found wins.
                        For Each f As Form In Application.OpenForms.Cast(Of Form)().Concat(Mdi().MdiChildren)
                            If TypeOf f Is T AndAlso Not f.IsDisposed Then achada = DirectCast(f, T)
                        Next
                    End Sub)
        Assert.NotNull(achada)
        Return achada
    End Function

    ' A menu item of MDIPonto, clicked.
    Private Shared Sub Menu(ByVal item As String)
        Dim m = Mdi()
        ' The menu item is looked up by its field-backed property name, public or not, and clicked
        ' on the UI thread; a wrong name makes GetValue fail on Nothing.
        Programa.Ui(Sub() CType(m.GetType().GetProperty(item, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(m), ToolStripItem).PerformClick())
    End Sub

    ' The handler MDIPonto's menu array reaches, for items the load leaves hidden here.
    Private Shared Sub MenuOculto(ByVal arranjo As String, ByVal indice As Short)
        Dim m = Mdi()
        ' Control-array handlers take the element index as a Short, so the index is passed as the
        ' single argument of "<array>_Click", exactly as a click on that element would pass it.
        Programa.Ui(Sub() m.GetType().GetMethod(arranjo & "_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(m, New Object() {indice}))
    End Sub

    ' A button of the screen's toolbar, pressed; it must be enabled.
    Private Shared Sub Botao(ByVal tela As Form, ByVal legenda As String)
        Programa.Ui(Sub()
                        ' CallByName reads CRTBAR1 late-bound (Option Strict Off), since the
                        ' toolbar is reached by name on screens of different types.
                        Dim barra As Control = CallByName(tela, "CRTBAR1", CallType.Get)
                        ' The button is matched by its tooltip, not its text; First throws if the
                        ' caption is absent, so a misspelled legend fails loudly.
                        Dim b = barra.Controls.OfType(Of ToolStrip)().First().Items.OfType(Of ToolStripButton)().First(Function(i) i.ToolTipText = legenda)
                        ' A disabled or hidden button would make PerformClick do nothing, so the
                        ' assertion turns a silent no-op into a failure naming the button.
                        Assert.True(b.Enabled AndAlso b.Available, legenda & " não está habilitado")
                        b.PerformClick()
                    End Sub)
    End Sub

    ' Clicks the first grid row whose cells start with the given texts.
    Private Shared Sub ClicaLinha(ByVal grade As DataGridView, ByVal ParamArray celulas As String())
        Programa.Ui(Sub()
                        ' Compares the first celulas.Length cells for exact equality, with "" &
                        ' Value turning an empty cell into "", so a call such as ("0001", descr,
                        ' "", "") picks the row whose third and fourth cells are empty.
                        Dim linha As DataGridViewRow = grade.Rows.Cast(Of DataGridViewRow)().First(
                            Function(r) Enumerable.Range(0, celulas.Length).All(Function(i) ("" & r.Cells(i).Value).ToString() = celulas(i)))
                        ' Flex grids are driven through their Row/Col properties first and then
                        ' given a cell click at column 0 of that row; other grids get CurrentCell
                        ' plus a plain Click.
                        If TypeOf grade Is VBLibrary.VB6MSFlexGrid Then
                            CType(grade, Object).Row = linha.Index
                            CType(grade, Object).Col = 0
                            ' OnCellClick is protected, so reflection raises it with the same row
                            ' index that Row was set to.
                            GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grade, New Object() {New DataGridViewCellEventArgs(0, linha.Index)})
                        Else
                            grade.CurrentCell = linha.Cells(0)
                            GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grade, New Object() {EventArgs.Empty})
                        End If
                    End Sub)
    End Sub

    ' A button of the screen, clicked.
    Private Shared Sub Clica(ByVal botao As Control)
        ' Raising the protected OnClick fires the control's Click handlers directly, without
        ' needing the control to be visible or focused.
        Programa.Ui(Sub() GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(botao, New Object() {EventArgs.Empty}))
    End Sub

    Private Shared Sub Escolhe(ByVal combo As VBLibrary.VB6ComboBox, ByVal inicio As String)
        ' The first item starting with the prefix is selected; passing "S15 - " rather than "S15"
        ' keeps a code such as "S150" from matching. First throws when nothing matches.
        Programa.Ui(Sub() combo.ListIndex = Enumerable.Range(0, combo.Items.Count).First(Function(i) combo.Items(i).ToString().StartsWith(inicio)))
    End Sub

    ''' <summary>
    ''' Closes every MDI child so that Tela, which keeps the last match, finds the screen the next
    ''' menu click opens rather than one left over from an earlier test.
    ''' </summary>
    Private Shared Sub FechaTelas()
        Programa.Ui(Sub()
                        For Each f In Mdi().MdiChildren
                            f.Close()
                        Next
                    End Sub)
    End Sub

    Private Shared Sub CriaSindicato()
        ' Delete-then-insert makes the union setup repeatable across runs.
        Programa.Sql("delete from SINDICATO where sinCodSindicato = '" & Sindicato & "'")
        Programa.Sql("insert into SINDICATO (sinCodSindicato, sinNomeSindicato, sinHabilitado) values ('" & Sindicato & "', 'Sindicato S15', 0)")
    End Sub

    ' ---- jobs ----

    <Fact>
    Public Sub Ocorrencias_lista_as_predefinidas_inclui_edita_e_desabilita()
        ' Opening the occurrence register must leave predefined occurrence 1 under 'XXX'/'XX' in
        ' the table and "0001" in the grid; codes appear zero-padded to four digits.
        Menu("mnuCadOpc_010")
        Dim f = Tela(Of CtrPto.f77CadOcorrenciasNew)()
        Assert.Equal(CInt(Valor("select count(*) from CPA_OCORRENCIA where Codigo = 1 and Sindicato = 'XXX' and TpPessoa = 'XX'")), 1)
        Assert.Contains(f.grGrid1.Rows.Cast(Of DataGridViewRow)(), Function(r) "" & r.Cells(0).Value = "0001")

        Botao(f, "Incluir")
        ' Incluir proposes the next code; the test expects it within 50 to 549.
        Dim codigo As Integer = CInt(f.txCodOcorr.Text)
        Assert.True(codigo >= 50 And codigo < 550)
        Programa.Ui(Sub() f.txDescrOcorr.Text = "Ocorrência S15")
        Botao(f, "Salvar")
        Assert.Equal("Ocorrência S15", Valor("select Descricao from CPA_OCORRENCIA where Codigo = " & codigo & " and Sindicato = 'XXX' and TpPessoa = 'XX'"))

        ' Format pads the new code to match the grid, e.g. 57 becomes "0057".
        ClicaLinha(f.grGrid1, Format(codigo, "0000"))
        Botao(f, "Editar")
        Programa.Ui(Sub()
                        f.txDescrOcorr.Text = "Ocorrência S15 editada"
                        ' Checking "desabilitada" is expected to store 1 in the Habilitado column,
                        ' which the assertion below checks.
                        f.chkDesabilitada.Value = CheckState.Checked
                    End Sub)
        Botao(f, "Salvar")
        Assert.Equal("Ocorrência S15 editada", Valor("select Descricao from CPA_OCORRENCIA where Codigo = " & codigo))
        Assert.Equal(1, CInt(Valor("select Habilitado from CPA_OCORRENCIA where Codigo = " & codigo)))
        Assert.Contains(f.grGrid1.Rows.Cast(Of DataGridViewRow)(), Function(r) "" & r.Cells(1).Value = "Ocorrência S15 editada")
        Botao(f, "Sair")
    End Sub

    <Fact>
    Public Sub Ocorrencia_sem_descricao_e_recusada()
        Menu("mnuCadOpc_010")
        Dim f = Tela(Of CtrPto.f77CadOcorrenciasNew)()
        Botao(f, "Incluir")
        ' The proposed code is kept before saving, so the check below can prove that no row with
        ' it was written.
        Dim codigo As String = f.txCodOcorr.Text
        Programa.Mensagens.Clear()
        ' A single space counts as no description; the save must refuse it.
        Programa.Ui(Sub() f.txDescrOcorr.Text = " ")
        Botao(f, "Salvar")
        ' The pause lets the refusal message reach Mensagens before it is read.
        Programa.Espera(300)
        Assert.Contains(Programa.Mensagens, Function(m) m.Contains("Informe a descrição"))
        Assert.Null(Valor("select Codigo from CPA_OCORRENCIA where Codigo = " & codigo))
        ' Cancelar leaves the inclusion mode before Sair.
        Botao(f, "Cancelar")
        Botao(f, "Sair")
    End Sub

    <Fact>
    Public Sub Motivos_AFDT_inclui_e_exclui()
        Menu("mnuCadOpc_011")
        Dim f = Tela(Of CtrPto.f77CadAFDTMotivos)()
        Botao(f, "Incluir")
        ' On this screen the proposed code is shown in a label, not a text box.
        Dim codigo As Integer = CInt(f.lblCodigo.Text)
        Programa.Ui(Sub() f.txDescricao.Text = "Motivo S15")
        Botao(f, "Salvar")
        Assert.Equal("Motivo S15", Valor("select Descricao from CPA_AFDT_MOTIVO where Codigo = " & codigo))
        ' The header row is no motive.
        ClicaLinha(f.grGrid, "Cód.")
        Assert.Equal("", f.lblCodigo.Text)

        ClicaLinha(f.grGrid, Format(codigo, "0000"))
        ' Resposta answers Yes to the deletion prompt; Finally restores OK, so a failing click
        ' does not leave later tests answering Yes.
        Programa.Resposta = DialogResult.Yes
        Try
            Botao(f, "Excluir")
        Finally
            Programa.Resposta = DialogResult.OK
        End Try
        Assert.Null(Valor("select Codigo from CPA_AFDT_MOTIVO where Codigo = " & codigo))
        Botao(f, "Sair")
    End Sub

    <Fact>
    Public Sub Motivo_AFDT_sem_descricao_e_recusado()
        Menu("mnuCadOpc_011")
        Dim f = Tela(Of CtrPto.f77CadAFDTMotivos)()
        Botao(f, "Incluir")
        Dim codigo As String = f.lblCodigo.Text
        Programa.Mensagens.Clear()
        Programa.Ui(Sub() f.txDescricao.Text = " ")
        Botao(f, "Salvar")
        Programa.Espera(300)
        Assert.Contains("Falta descrição do motivo!", Programa.Mensagens)
        Assert.Null(Valor("select Codigo from CPA_AFDT_MOTIVO where Codigo = " & codigo))
        Botao(f, "Sair")
    End Sub

    <Fact>
    Public Sub Cotacao_DSR_marca_e_desmarca_ocorrencia_do_sindicato()
        CriaSindicato()
        ' Clears this union's DSR marks, then seeds occurrence 2 with Proporcional 1 and
        ' occurrence 3 with Proporcional 0, so the load can be checked against a mixed pair.
        Programa.Sql("delete from CPA_OCORRENCIA_DSR where Sindicato = '" & Sindicato & "'")
        Programa.Sql("insert into CPA_OCORRENCIA_DSR (Sindicato, CodigoOcor, SindicatoOcor, TpPessoaOcor, Quantidade, Proporcional) values ('" & Sindicato & "', 2, 'XXX', 'XX', 30, 1), ('" & Sindicato & "', 3, 'XXX', 'XX', 30, 0)")
        ' The predefined occurrences, as the occurrence register seeds them when it first opens.
        Menu("mnuCadOpc_010")
        ' Only opening and closing the register matters here; its first opening creates the
        ' predefined occurrence rows the DSR grid lists.
        Botao(Tela(Of CtrPto.f77CadOcorrenciasNew)(), "Sair")
        Menu("mnuCadOpc_014")
        Dim f = Tela(Of CtrPto.F77CadOcorrenciasDSR)()
        ' Choosing the union loads its marks into the grid.
        Escolhe(f.cbSindicato, Sindicato & " - ")
        ' Loading the union's marks keeps each stored proportional flag.
        Assert.Equal(1, CInt(Valor("select Proporcional from CPA_OCORRENCIA_DSR where Sindicato = '" & Sindicato & "' and CodigoOcor = 2")))
        ' The minutes typed here become the Quantidade of the next occurrence marked.
        Programa.Ui(Sub() f.txMinutosDSR.Text = "45")
        ' The description is read from the grid so the row can be matched on all four cells
        ' without hard-coding text.
        Dim descricao As String = CStr(f.grGrid1.Rows.Cast(Of DataGridViewRow)().First(Function(r) "" & r.Cells(0).Value = "0001").Cells(1).Value)
        ' Occurrence 1 is unmarked for this union (empty third and fourth cells); one click marks
        ' it and stores 45 minutes.
        ClicaLinha(f.grGrid1, "0001", descricao, "", "")
        Assert.Equal(45, CInt(Valor("select Quantidade from CPA_OCORRENCIA_DSR where Sindicato = '" & Sindicato & "' and CodigoOcor = 1")))

        ' A second click on the same occurrence removes its mark, and with it the table row.
        ClicaLinha(f.grGrid1, "0001", descricao, "", "")
        Assert.Null(Valor("select CodigoOcor from CPA_OCORRENCIA_DSR where Sindicato = '" & Sindicato & "' and CodigoOcor = 1"))
        Botao(f, "Sair")
    End Sub

    <Fact>
    Public Sub Ocorrencias_por_email_marca_e_desmarca_aviso()
        CriaSindicato()
        ' Starting with no e-mail marks for the union makes occurrence 2 unmarked, so the first
        ' click inserts.
        Programa.Sql("delete from CPA_OCORRENCIA_EMAIL where Sindicato = '" & Sindicato & "'")
        Menu("mnuCadOpc_017")
        Dim f = Tela(Of CtrPto.F77CadOcorrenciasEmail)()
        Escolhe(f.cbSindicato, Sindicato & " - ")
        Programa.Ui(Sub() f.txMinutosEmail.Text = "30")
        Dim descricao As String = CStr(f.grGrid1.Rows.Cast(Of DataGridViewRow)().First(Function(r) "" & r.Cells(0).Value = "0002").Cells(1).Value)
        ' The click stores occurrence 2 with the 30 minutes typed above; the next click removes
        ' it.
        ClicaLinha(f.grGrid1, "0002", descricao, "", "")
        Assert.Equal(30, CInt(Valor("select Quantidade from CPA_OCORRENCIA_EMAIL where Sindicato = '" & Sindicato & "' and CodigoOcor = 2")))
        ClicaLinha(f.grGrid1, "0002", descricao, "", "")
        Assert.Null(Valor("select CodigoOcor from CPA_OCORRENCIA_EMAIL where Sindicato = '" & Sindicato & "' and CodigoOcor = 2"))
        Botao(f, "Sair")
    End Sub

    <Fact>
    Public Sub Valorizacao_de_horas_grava_a_natureza_da_ocorrencia()
        CriaSindicato()
        ' Clears the union's valuation rows so that the click below inserts a fresh one for
        ' occurrence 3.
        Programa.Sql("delete from CPA_OCORRENCIA_BH where Sindicato = '" & Sindicato & "'")
        ' The predefined occurrences, as the occurrence register seeds them when it first opens.
        Menu("mnuCadOpc_010")
        Botao(Tela(Of CtrPto.f77CadOcorrenciasNew)(), "Sair")
        ' The menu item is shown for CST0003 only; its handler is the one MDIPonto runs.
        MenuOculto("mnuCadOpc", 15)
        Dim f = Tela(Of CtrPto.F77ValorizaHoras)()
        Escolhe(f.cbSindicato, Sindicato & " - ")
        Programa.Ui(Sub()
                        ' The first nature option is stored as Natureza 1, and the percentage 50
                        ' is stored as Quantidade 50.
                        f.OpNatureza(0).Value = True
                        f.txPercentual.Text = "50"
                    End Sub)
        ' Clicking occurrence 3 writes the union's row with the nature and percentage currently on
        ' the screen.
        ClicaLinha(f.grGrid, "0003")
        Assert.Equal(1, CInt(Valor("select Natureza from CPA_OCORRENCIA_BH where Sindicato = '" & Sindicato & "' and CodigoOcor = 3")))
        Assert.Equal(50, CInt(Valor("select Quantidade from CPA_OCORRENCIA_BH where Sindicato = '" & Sindicato & "' and CodigoOcor = 3")))
        Botao(f, "Sair")
    End Sub

    <Fact>
    Public Sub Parametro_gravado_e_o_que_o_ponto_le()
        FechaTelas()
        Dim empresa As String = CtrPto.CR77LibLogin.HSIS.CodEmpresa
        ' The previous value, or Nothing when the company has no row for code 14, is kept so that
        ' Finally can put the table back as it was.
        Dim antes = Valor("select Valor from CPA_PARAMETRO where CodEmpresa = '" & empresa & "' and Codigo = 14")
        Try
            Menu("mnuOperOpc_008")
            Dim f = Tela(Of CtrPto.f77CadParametroNew)()
            ' Selects the second scope option before choosing the parameter row.
            Programa.Ui(Sub() f.optAbrang(1).Value = True)
            ClicaLinha(f.grGrid, "14")
            Botao(f, "Editar")
            Programa.Ui(Sub() f.txValor.Text = "30")
            Botao(f, "Salvar")
            ' The saved value is checked in three places: the table, the value CR_f77GetParamPonto
            ' returns as TempoAtualizacao, and the grid cell at row 14, column 2.
            Assert.Equal("30", Valor("select Valor from CPA_PARAMETRO where CodEmpresa = '" & empresa & "' and Codigo = 14"))
            Assert.Equal(30, CInt(CtrPto.L_LIB.CR_f77GetParamPonto(empresa).TempoAtualizacao))
            Assert.Equal("30", f.grGrid.TextMatrix(14, 2))
            Botao(f, "Sair")
        Finally
            ' Restores the table: the row is deleted if it did not exist before, otherwise its old
            ' value is written back.
            If antes Is Nothing Then
                Programa.Sql("delete from CPA_PARAMETRO where CodEmpresa = '" & empresa & "' and Codigo = 14")
            Else
                Programa.Sql("update CPA_PARAMETRO set Valor = '" & antes & "' where CodEmpresa = '" & empresa & "' and Codigo = 14")
            End If
        End Try
    End Sub

    <Fact>
    Public Sub Parametro_fora_da_faixa_e_recusado()
        FechaTelas()
        Dim empresa As String = CtrPto.CR77LibLogin.HSIS.CodEmpresa
        Dim antes = Valor("select Valor from CPA_PARAMETRO where CodEmpresa = '" & empresa & "' and Codigo = 7")
        Menu("mnuOperOpc_008")
        Dim f = Tela(Of CtrPto.f77CadParametroNew)()
        Programa.Ui(Sub() f.optAbrang(1).Value = True)
        ClicaLinha(f.grGrid, "7")
        Botao(f, "Editar")
        Programa.Mensagens.Clear()
        ' 5 lies outside the allowed set 0 to 3, so the save must show the message and leave the
        ' stored value equal to antes.
        Programa.Ui(Sub() f.txValor.Text = "5")
        Botao(f, "Salvar")
        Programa.Espera(300)
        Assert.Contains("Valor deve ser 0, 1, 2 ou 3.", Programa.Mensagens)
        Assert.Equal(antes, Valor("select Valor from CPA_PARAMETRO where CodEmpresa = '" & empresa & "' and Codigo = 7"))
        Botao(f, "Sair")
    End Sub

    <Fact>
    Public Sub Competencia_encerrada_e_recusada_e_excluida()
        Dim empresa As String = CtrPto.CR77LibLogin.HSIS.CodEmpresa
        ' Removes the competence for every company before inserting this company's open one (Sit
        ' 1).
        Programa.Sql("delete from cpa_competencia where Competencia = 209901")
        Programa.Sql("insert into cpa_competencia (CodEmpresa, Competencia, Sit) values ('" & empresa & "', 209901, 1)")
        ' The same period of another company, with a punch image of its person.
        Programa.Sql("insert into cpa_competencia (CodEmpresa, Competencia, Sit) values ('T15', 209901, 0)")
        Programa.Sql("delete from MATRICULA_EXTERNA where mteCodPessoa = 915001")
        Programa.Sql("insert into MATRICULA_EXTERNA (mteCodEmpresa, mteCodPessoa) values ('T15', 915001)")
        Programa.Sql("insert into CPA_IMAGEM_PONTO (CodPessoa, Competencia, Indice) values (915001, 209901, 1)")
        ' With Sit 1, fVerificaCompetencia must report the competence as true.
        Assert.True(CtrPto.L_LIB.fVerificaCompetencia(209901))

        ' A double click on the open competence closes it for calculation.
        Menu("mnuOperOpc_016")
        Dim f = Tela(Of CtrPto.f77Competencia)()
        Programa.Ui(Sub()
                        ' Tree nodes are keyed "CMP" followed by the competence.
                        Dim no As TreeNode = f.TWCompet.Nodes("CMP209901")
                        f.TWCompet.SelectedNode = no
                        ' Clicks = 2 makes the event a double click; the handler is protected, so
                        ' it is invoked by reflection.
                        Dim args As New TreeNodeMouseClickEventArgs(no, MouseButtons.Left, 2, 0, 0)
                        GetType(TreeView).GetMethod("OnNodeMouseDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.TWCompet, New Object() {args})
                    End Sub)
        ' After the double click, Sit is expected to be 0 and fVerificaCompetencia false.
        Assert.Equal(0, CInt(Valor("select Sit from cpa_competencia where Competencia = 209901")))
        Assert.False(CtrPto.L_LIB.fVerificaCompetencia(209901))

        ' A closed competence can be deleted.
        Menu("mnuOperOpc_016")
        f = Tela(Of CtrPto.f77Competencia)()
        Programa.Ui(Sub()
                        Dim no As TreeNode = f.TWCompet.Nodes("CMP209901")
                        ' A single click selects the node whose competence Excluir will delete.
                        Dim args As New TreeNodeMouseClickEventArgs(no, MouseButtons.Left, 1, 0, 0)
                        GetType(TreeView).GetMethod("OnNodeMouseClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.TWCompet, New Object() {args})
                    End Sub)
        Programa.Resposta = DialogResult.Yes
        Try
            Botao(f, "Excluir")
        Finally
            Programa.Resposta = DialogResult.OK
        End Try
        ' Only this company's row is expected to go; T15's row and the punch image for 915001 must
        ' remain.
        Assert.Null(Valor("select Competencia from cpa_competencia where Competencia = 209901 and CodEmpresa = '" & empresa & "'"))
        Assert.NotNull(Valor("select Competencia from cpa_competencia where Competencia = 209901 and CodEmpresa = 'T15'"))
        Assert.NotNull(Valor("select CodPessoa from CPA_IMAGEM_PONTO where CodPessoa = 915001 and Competencia = 209901"))
        Botao(f, "Sair")
        ' Removes everything this test inserted, for all companies.
        Programa.Sql("delete from cpa_competencia where Competencia = 209901")
        Programa.Sql("delete from CPA_IMAGEM_PONTO where CodPessoa = 915001")
        Programa.Sql("delete from MATRICULA_EXTERNA where mteCodPessoa = 915001")
    End Sub

    <Fact>
    Public Sub Layout_de_exportacao_e_seus_campos()
        Dim importa As CtrPto.f77ImportaNaoAFD = Nothing
        Programa.Ui(Sub()
                        ' The import screen is My.Forms' default instance, shown on the UI thread;
                        ' its layout button opens the layout register.
                        importa = CtrPto.My.MyProject.Forms.f77ImportaNaoAFD
                        importa.Show()
                    End Sub)
        Clica(importa.cmdLayout)
        Dim f = Tela(Of CtrPto.f77CadLayout)()
        Botao(f, "Incluir")
        Dim codigo As Integer = CInt(f.txCodLayout.Text)
        Programa.Ui(Sub() f.txDenominacao.Text = "Layout S15")
        Botao(f, "Salvar")
        ' The denomination typed on the screen is stored in the NomeEquipamento column.
        Assert.Equal("Layout S15", Valor("select NomeEquipamento from CPA_LAYOUT where CodLayout = " & codigo))
        ' Opened to pick a layout, the screen goes on with the one just included.
        Programa.Ui(Sub()
                        ' The layout screen may already have closed itself after saving, so it is
                        ' closed only if it still exists.
                        If Not f.IsDisposed Then f.Close()
                        importa.Close()
                    End Sub)

        Programa.Ui(Sub()
                        ' The import screen is reopened so that the layout register comes up in
                        ' its ordinary listing, where the new layout can be selected.
                        importa = CtrPto.My.MyProject.Forms.f77ImportaNaoAFD
                        importa.Show()
                    End Sub)
        Clica(importa.cmdLayout)
        f = Tela(Of CtrPto.f77CadLayout)()
        ClicaLinha(f.grGrid, Format(codigo, "0000"))
        ' cmdRegistro opens the field details of the selected layout.
        Clica(f.cmdRegistro)
        Dim d = Tela(Of CtrPto.f77CadLayoutDetalhe)()
        Botao(d, "Incluir")
        Programa.Ui(Sub()
                        d.txDescricao.Text = "Crachá"
                        d.txPosicaoInicial.Text = "5"
                        d.txNroPosicoes.Text = "10"
                        ' ListIndex 2 is expected to be stored as Significado 2 for field 1, the
                        ' first field of the new layout.
                        d.cbSignificado.ListIndex = 2
                    End Sub)
        Botao(d, "Salvar")
        Assert.Equal(2, CInt(Valor("select Significado from CPA_LAYOUT_DETALHE where CodLayout = " & codigo & " and NroCampo = 1")))
        ' The expected 14 equals 5 + 10 - 1, the last position taken by a field starting at 5 with
        ' 10 positions.
        Assert.Equal("14", d.lblTamReg.Caption)
        Botao(d, "Sair")
        Botao(f, "Sair")
        Programa.Ui(Sub() importa.Close())
    End Sub

    <Fact>
    Public Sub Servidor_de_emails_inicia_e_para()
        ' The screen reads the server's folder from the first line of Bin\CONFIG.TXT.
        Mdi()
        Dim config As String = CtrPto.CR77LibLogin.HSIS.DiretorioRoot & "Bin\CONFIG.TXT"
        IO.Directory.CreateDirectory(CtrPto.CR77LibLogin.HSIS.DiretorioRoot & "Bin")
        ' The first line of the file is the temporary folder, so the screen looks for the server
        ' there.
        IO.File.WriteAllText(config, IO.Path.GetTempPath() & vbCrLf)
        ' The same text is written again at the path built by Path.Combine, whose separator
        ' follows the platform the tests run on.
        IO.File.WriteAllText(IO.Path.Combine(CtrPto.CR77LibLogin.HSIS.DiretorioRoot, "Bin", "CONFIG.TXT"), IO.Path.GetTempPath() & vbCrLf)
        MenuOculto("mnuUtilOpc", 0)
        Dim f = Tela(Of CtrPto.f77IniciaServidor)()
        ' The label must show the server program's path inside that folder, and the status must
        ' start as PARADO.
        Assert.EndsWith("PtoSvr81.exe", f.lblServerPath.Caption)
        Assert.Equal("PARADO", f.lblStatus.Caption)
        ' With no server program in the folder, the start is refused.
        Dim servidor = IO.Path.Combine(IO.Path.GetTempPath(), "PtoSvr81.exe")
        ' Deleting the program first makes the refused start repeatable even after an earlier run
        ' left it behind.
        IO.File.Delete(servidor)
        Clica(f.cmdInicia)
        Assert.Equal("PARADO", f.lblStatus.Caption)
        ' The server program there: one that starts and ends.
        IO.File.WriteAllText(servidor, "#!/bin/sh" & vbLf)
        Process.Start("chmod", "+x " & servidor).WaitForExit()
        Clica(f.cmdInicia)
        ' After the start the status must read EXECUTANDO, and after cmdPara it must read PARADO
        ' again.
        Assert.Equal("EXECUTANDO", f.lblStatus.Caption)
        Clica(f.cmdPara)
        Assert.Equal("PARADO", f.lblStatus.Caption)
        Botao(f, "Sair")
    End Sub

End Class
