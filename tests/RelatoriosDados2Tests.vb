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

    ' A private shared helper of RelatoriosDadosTests (Processa, Menu, Imprime, Registro).
    Private Shared Function Ajuda(ByVal nome As String, ParamArray args As Object()) As Object
        Return GetType(RelatoriosDadosTests).GetMethod(nome, BindingFlags.Static Or BindingFlags.NonPublic).Invoke(Nothing, args)
    End Function

    Private Shared Function Tela(Of T As Form)() As T
        Return GetType(RelatoriosDadosTests).GetMethod("Tela", BindingFlags.Static Or BindingFlags.NonPublic).MakeGenericMethod(GetType(T)).Invoke(Nothing, Nothing)
    End Function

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
    ' (6) but the day person's late 2/11 (2), overtime 4/11 and worked Sunday 8/11 (0, not
    ' counted), and the night person's night shift 2/11 and Sunday off 8/11 (0).
    <Fact>
    Public Sub FrequenciaDasDuasPessoas()
        Ajuda("Processa")
        Dim antes As Date = Now.AddSeconds(-1)
        Ajuda("Menu", 7)
        Dim t = Tela(Of CtrPto.F77RelFreq)()
        Programa.Ui(Sub()
                        t.mskCompetenciaIni.Text = "202611"
                        t.mskCompetenciaFim.Text = "202611"
                        t.SSTab.Tab = 2
                        For i = 0 To t.lstColab.ListCount - 1
                            Dim cod = Val(Strings.Right(t.lstColab.List(i), 8))
                            t.lstColab.Selected(i) = (cod = Dia Or cod = Noite)
                        Next
                        t.optQbr(3).Value = True
                    End Sub)
        Ajuda("Imprime", t)
        Programa.Ui(Sub() t.Close())
        Dim texto As String = Ajuda("Registro", antes)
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
        Ajuda("Processa")
        Dim antes As Date = Now.AddSeconds(-1)
        Ajuda("Menu", 11)
        Dim t = Tela(Of CtrPto.F77RelMarcacoes)()
        Programa.Ui(Sub() t.mskCompet.Text = "202611")
        Metodo(t, "mskCompet_LostFocus")
        Programa.Ui(Sub()
                        Assert.Equal("01/11/2026 30/11/2026", t.txDataInicial.FormattedText & " " & t.txDataFinal.FormattedText)
                        t.txDataInicial.Text = "02/11/2026"
                        t.txDataFinal.Text = "04/11/2026"
                    End Sub)
        Ajuda("Imprime", t)
        Programa.Ui(Sub() t.Close())
        Dim texto As String = Ajuda("Registro", antes)
        Assert.Contains("Fórmula de seleção: {CPA_IMAGEM_PONTO.Competencia} = 202611 AND  {CPA_IMAGEM_PONTO.DATAMARCADA} In Date(2026,11,2) To Date(2026,11,4)  and {MATRICULA_EXTERNA.MTECODEMPRESA} = '0001'", texto)
    End Sub

    ' Jornada (item 8) for 2026/11: of the two people's days, the day person's 4/11 ends 2h after
    ' the schedule (not more than 2h) and the night shift of 2/11 ends on time, no two worked days
    ' follow each other, so CPA_REL_JORNADA gets no row of them; the record selects the station's
    ' rows and gets the period, the grouping and the lotação width.
    <Fact>
    Public Sub JornadaDasDuasPessoas()
        Ajuda("Processa")
        Dim apaga = Cadastros()
        Dim antes As Date = Now.AddSeconds(-1)
        Try
            Ajuda("Menu", 8)
            Dim t = Tela(Of CtrPto.F77RelJornada)()
            Programa.Ui(Sub() t.mskCompet.Text = "202611")
            Ajuda("Imprime", t)
            Programa.Ui(Sub() t.Close())
        Finally
            apaga.ForEach(Sub(c) Programa.Sql(c))
        End Try
        Dim texto As String = Ajuda("Registro", antes)
        Assert.Contains("Fórmula de seleção: {CPA_REL_JORNADA.NroEstacao} = " & CtrPto.CR77LibLogin.HSIS.NroEstacao & " AND {EMPRESA_DESCRITOR.dcrCodEmpLotac}={LOTACAO.lotCodEmpresa}", texto)
        Assert.Contains("Fórmula 1: Compet = 'Período: 01/11/2026 até 30/11/2026'", texto)
        Assert.Contains("Fórmula 2: NroPosLot = 17", texto)
        Assert.Equal("", Linhas("select CodPessoa from CPA_REL_JORNADA where NroEstacao = " & CtrPto.CR77LibLogin.HSIS.NroEstacao & " and CodPessoa in (" & Dia & ", " & Noite & ")"))
    End Sub

End Class
