Option Strict Off
Option Explicit On

Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Relatórios: each report screen opened from its MDIPonto menu item, its filters filled, printed
''' through the toolbar; the temporary tables it fills and the record of the report stand-in.
''' </summary>
Public Class RelatoriosTests

    ' ---- the user's hands ----

    Private Shared Function Tela(Of T As Form)() As T
        ' Screens are searched on the UI thread, where the forms belong; the result is handed out
        ' through the captured variable.
        Dim achada As T = Nothing
        Programa.Ui(Sub()
                        ' Top-level forms and MDI children are both scanned, since a report screen
                        ' may be shown either way. A form listed in both is only matched twice,
                        ' because the loop just overwrites, so the last visible form of type T
                        ' wins.
                        For Each f As Form In Application.OpenForms.Cast(Of Form)().Concat(CtrPto.My.MyProject.Forms.MDIPonto.MdiChildren)
                            If TypeOf f Is T AndAlso f.Visible Then achada = DirectCast(f, T)
                        Next
                    End Sub)
        ' The test fails here when no visible screen of type T is open, instead of handing Nothing
        ' to the caller.
        Assert.NotNull(achada)
        Return achada
    End Function

    ' The main window as the UI thread holds it (My.Forms keeps one set of forms a thread), with
    ' company 0001 chosen in its picker as a user does.
    Private Shared Function Janela() As Form
        Dim m As Object = Nothing
        ' Principal is called only for its effect; the window itself is taken from My.Forms inside
        ' the UI call.
        Programa.Principal()
        Programa.Ui(Sub()
                        m = CtrPto.My.MyProject.Forms.MDIPonto
                        ' The picker is touched only when the logged company differs. The trailing
                        ' space in "0001 " keeps a code such as "00010" from matching, and First
                        ' throws, failing the test, if no entry starts so.
                        If CtrPto.CR77LibLogin.HSIS.CodEmpresa <> "0001" Then
                            m.cbEmpresa.ListIndex = Enumerable.Range(0, m.cbEmpresa.ListCount).First(Function(i) m.cbEmpresa.List(i).StartsWith("0001 "))
                        End If
                    End Sub)
        Return m
    End Function

    ' Relatórios > item Index of MDIPonto, clicked: the handler of the menu array.
    Private Shared Sub Menu(ByVal indice As Integer)
        Dim m = Janela()
        ' Messages are cleared before the click, so any reported later come from opening this
        ' screen.
        Programa.Mensagens.Clear()
        ' The handler is non-public, so reflection reaches it. The index is passed as Short to
        ' match its parameter, since Invoke does not narrow an Integer argument.
        Programa.Ui(Sub() m.GetType().GetMethod("mnuRelatOpc_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(m, New Object() {CShort(indice)}))
    End Sub

    Private Shared Sub Fecha(ByVal tela As Form)
        Programa.Ui(Sub() tela.Close())
    End Sub

    <Fact>
    Public Sub CadaRelatorioAbreDoMenu()
        ' Keys are menu indices, values the screen type each must open. Indices 1 and 9 both
        ' expect F77RelOcorrencias.
        Dim telas As New Dictionary(Of Integer, Type) From {
            {1, GetType(CtrPto.F77RelOcorrencias)}, {3, GetType(CtrPto.F77RelEspelhoPontoNew)}, {5, GetType(CtrPto.F77RelBancoHorasNew2)},
            {6, GetType(CtrPto.F77RelFaltas)}, {7, GetType(CtrPto.F77RelFreq)}, {8, GetType(CtrPto.F77RelJornada)},
            {9, GetType(CtrPto.F77RelOcorrencias)}, {10, GetType(CtrPto.F77RelAuditaAbono)}, {11, GetType(CtrPto.F77RelMarcacoes)},
            {12, GetType(CtrPto.F77RelValorizaHoras)}, {13, GetType(CtrPto.F77RelJornadaTrab)}, {14, GetType(CtrPto.F77RelMarcacaoInc)},
            {16, GetType(CtrPto.f77DlgRelatEspecial)}, {17, GetType(CtrPto.F77RelOcorrenciasRec)}}
        Dim falhas As New List(Of String)
        For Each par In telas
            ' Each index has its own Try, so one failing screen is recorded and the rest still
            ' run; the single assertion at the end lists every failure.
            Try
                Menu(par.Key)
                Programa.Espera(200)
                Dim achada As Form = Nothing
                Programa.Ui(Sub()
                                For Each f As Form In Application.OpenForms.Cast(Of Form)().Concat(CtrPto.My.MyProject.Forms.MDIPonto.MdiChildren)
                                    ' GetType() Is requires the exact type, so a derived form
                                    ' would not count.
                                    If f.GetType() Is par.Value AndAlso f.Visible Then achada = f
                                Next
                            End Sub)
                If achada Is Nothing Then
                    falhas.Add(par.Key & ": " & par.Value.Name & " não abriu " & String.Join(" | ", Programa.Mensagens))
                Else
                    ' Found screens are closed so the next index starts without them.
                    Fecha(achada)
                End If
            Catch ex As Exception
                falhas.Add(par.Key & ": " & ex.ToString())
            End Try
        Next
        Assert.True(falhas.Count = 0, String.Join(vbLf, falhas))
    End Sub

    ' A button of the screen's toolbar, pressed.
    Private Shared Sub Botao(ByVal tela As Form, ByVal legenda As String)
        Programa.Ui(Sub()
                        ' CRTBAR1 is read late-bound. The button is the first ToolStripButton in
                        ' its first ToolStrip whose tooltip equals the caption, and First throws
                        ' when none matches.
                        Dim barra As Control = CallByName(tela, "CRTBAR1", CallType.Get)
                        barra.Controls.OfType(Of ToolStrip)().First().Items.OfType(Of ToolStripButton)().First(Function(i) i.ToolTipText = legenda).PerformClick()
                    End Sub)
    End Sub

    ' A competence that is no month is refused with the screen's message, also on leaving the
    ' field, and nothing is printed.
    <Theory>
    <InlineData(1)>
    <InlineData(5)>
    <InlineData(3)>
    Public Sub CompetenciaInvalidaRecusada(ByVal indice As Integer)
        Menu(indice)
        Dim tela As Form = Nothing
        Programa.Ui(Sub()
                        For Each f As Form In Application.OpenForms.Cast(Of Form)().Concat(CtrPto.My.MyProject.Forms.MDIPonto.MdiChildren)
                            ' Any of the three screen types is accepted, so one body serves every
                            ' InlineData index.
                            If (TypeOf f Is CtrPto.F77RelBancoHorasNew2 OrElse TypeOf f Is CtrPto.F77RelEspelhoPontoNew OrElse TypeOf f Is CtrPto.F77RelOcorrencias) AndAlso f.Visible Then tela = f
                        Next
                    End Sub)
        Assert.NotNull(tela)
        Programa.Mensagens.Clear()
        Programa.Ui(Sub()
                        Dim campo As Control = CallByName(tela, "mskCompet", CallType.Get)
                        ' Read as year 2026, month 13, which no month is.
                        campo.Text = "202613"
                        ' OnLostFocus is protected on Control, so reflection raises LostFocus as
                        ' leaving the field would, without moving focus.
                        GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(campo, New Object() {EventArgs.Empty})
                    End Sub)
        Botao(tela, "Imprimir")
        Programa.Espera(300)
        ' The screen is closed before asserting, so it is gone whether or not the assertion
        ' passes.
        Fecha(tela)
        Assert.Contains("Competência inválida.", Programa.Mensagens)
    End Sub

    ' Ocorrências (item 1) for the active competence: the report manager gets the competence and
    ' the period of the screen as its selection formula (the stand-in's record).
    <Fact>
    Public Sub OcorrenciasEntregaCompetenciaEPeriodoAoRelatorio()
        Menu(1)
        Dim tela As CtrPto.F77RelOcorrencias = Nothing
        Dim sCompet As String = "", sIni As String = "", sDir As String = ""
        Programa.Ui(Sub()
                        tela = CtrPto.My.MyProject.Forms.MDIPonto.MdiChildren.OfType(Of CtrPto.F77RelOcorrencias)().First()
                        ' Competence, start date and temp directory are read from the screen as it
                        ' opened, so the expected values follow it, not fixed ones.
                        sCompet = CRLib80.CRBiblioteca.GetTextBoxValue(tela.mskCompet)
                        Dim dIni As Date = CDate(tela.txDataInicial.FormattedText)
                        ' Example: a start date of 1/11/2026 gives "2026,11,1", as Date(...) takes
                        ' it in the selection formula.
                        sIni = dIni.Year & "," & dIni.Month & "," & dIni.Day
                        sDir = CtrPto.CR77LibLogin.HSIS.DiretorioTemp
                    End Sub)
        ' One second is taken off so a record written in the same second still passes the >=
        ' filter below.
        Dim antes As Date = Now.AddSeconds(-1)
        Programa.Mensagens.Clear()
        Botao(tela, "Imprimir")
        Programa.Espera(300)
        Fecha(tela)
        ' The newest Relatorio_*.txt written since antes is taken as this print's record; Nothing
        ' when none is found.
        Dim registro = IO.Directory.GetFiles(sDir, "Relatorio_*.txt").Where(Function(a) IO.File.GetLastWriteTime(a) >= antes).OrderBy(Function(a) IO.File.GetLastWriteTime(a)).LastOrDefault()
        Assert.True(registro IsNot Nothing, "nenhum relatório registrado: " & String.Join(" | ", Programa.Mensagens))
        Dim texto As String = IO.File.ReadAllText(registro)
        ' Val makes a number of the competence text, so "202611" is compared as 202611.
        Assert.Contains("{CPA_IMAGEM_PONTO.Competencia} = " & Val(sCompet), texto)
        Assert.Contains("{CPA_IMAGEM_PONTO.DATAMARCADA} In Date(" & sIni & ")", texto)
    End Sub

End Class
