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

End Class
