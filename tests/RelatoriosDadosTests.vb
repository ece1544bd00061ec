Option Strict Off
Option Explicit On

Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Relatórios on data made for the test: the two people of the processing tests (day and night
''' schedules, competence 2026/11 processed from the processing screen), each report opened from
''' its MDIPonto menu item, its filters filled and printed from its toolbar as a user does; the
''' temporary tables it fills, read back, and the record of the report stand-in.
''' </summary>
Public Class RelatoriosDadosTests

    Private Const Dia As Integer = 17001
    Private Const Noite As Integer = 17002

    ' The people, schedules and punches of ProcessamentoTests, processed once.
    Friend Shared Sub Processa()
        ProcessamentoTests.Processa()
        ' Their union and person type, and the occurrences they got, as the registers hold them.
        Programa.Sql("insert into SINDICATO (sinCodSindicato, sinNomeSindicato, sinHabilitado) select '017', 'Sindicato 017', 1 from dual where not exists (select 1 from SINDICATO where sinCodSindicato = '017')")
        Programa.Sql("insert into TIPO_PESSOA (tppCodTipoPessoa, tppDenominacao) select '01', 'Empregado' from dual where not exists (select 1 from TIPO_PESSOA where tppCodTipoPessoa = '01')")
    End Sub

    ' The occurrences the two people got, where the register lacks them (the occurrence register
    ' seeds the predefined ones only in an empty table, so they are taken away again after).
    Friend Shared Function Ocorrencias() As List(Of Integer)
        Dim incluidas As New List(Of Integer)
        For Each cod In New Integer() {2, 8, 18, 36}
            If CInt(Programa.Sql("select count(*) from CPA_OCORRENCIA where Codigo = " & cod & " and Sindicato = 'XXX' and TpPessoa = 'XX'").Fields(0).Value) = 0 Then
                Programa.Sql("insert into CPA_OCORRENCIA (Codigo, Sindicato, TpPessoa, Descricao, Opcional, Duracao, CodRubrica, CausaExcecao, VisNoPortal, Habilitado) values (" & cod & ", 'XXX', 'XX', 'Ocorrência " & cod & "', 0, 0, 0, 0, 0, 0)")
                incluidas.Add(cod)
            End If
        Next
        Return incluidas
    End Function

    ' The two people's occurrences of 2026/11 that the station's CPA_OCORRENCIA_TMP joins, as the
    ' report reads them: person:code=minutes.
    Private Shared Function Juntas() As String
        Dim rs = Programa.Sql("select o.CodPessoa, o.CodOcorrencia, sum(o.ValorOcorrencia) from CPA_OCORRENCIA_PONTO o inner join CPA_OCORRENCIA_TMP t" &
                              " on o.CodOcorrencia = t.Codigo and o.Sindicato = t.Sindicato and o.TpPessoa = t.TpPessoa" &
                              " where t.NroEstacao = " & CtrPto.CR77LibLogin.HSIS.NroEstacao & " and o.Competencia = 202611 and o.CodPessoa in (" & Dia & ", " & Noite & ")" &
                              " and o.CodOcorrencia in (2, 8, 18, 36) group by o.CodPessoa, o.CodOcorrencia order by o.CodPessoa, o.CodOcorrencia")
        Dim linhas As New List(Of String)
        Do Until rs.EOF
            linhas.Add(rs.Fields(0).Value & ":" & rs.Fields(1).Value & "=" & rs.Fields(2).Value)
            rs.MoveNext()
        Loop
        Return String.Join(" ", linhas)
    End Function

    Friend Shared Sub Menu(ByVal indice As Integer)
        Dim m As Object = Programa.Principal()
        Programa.Ui(Sub()
                        m = CtrPto.My.MyProject.Forms.MDIPonto
                        If CtrPto.CR77LibLogin.HSIS.CodEmpresa <> "0001" Then
                            m.cbEmpresa.ListIndex = Enumerable.Range(0, m.cbEmpresa.ListCount).First(Function(i) m.cbEmpresa.List(i).StartsWith("0001 "))
                        End If
                    End Sub)
        Programa.Mensagens.Clear()
        Programa.Ui(Sub() m.GetType().GetMethod("mnuRelatOpc_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(m, New Object() {CShort(indice)}))
        Programa.Espera(200)
    End Sub

    Friend Shared Function Tela(Of T As Form)() As T
        Dim achada As T = Nothing
        Programa.Ui(Sub() achada = CtrPto.My.MyProject.Forms.MDIPonto.MdiChildren.OfType(Of T)().FirstOrDefault(Function(f) f.Visible))
        Assert.NotNull(achada)
        Return achada
    End Function

    ' Ocorrências (item 1) for 2026/11: the station's copy of the occurrences in
    ' CPA_OCORRENCIA_TMP joins each occurrence of the two people, so the report sums 20 (late),
    ' 120 (overtime), 240 (DSR worked) for the day person and 420 (night) for the night person; the record holds the competence and the period 1/11 to 30/11.
    <Fact>
    Public Sub OcorrenciasDasDuasPessoas()
        Processa()
        Dim incluidas = Ocorrencias()
        Dim antes As Date = Now.AddSeconds(-1)
        Try
            Menu(1)
            Dim t = Tela(Of CtrPto.F77RelOcorrencias)()
            Programa.Ui(Sub()
                            t.mskCompet.Text = "202611"
                            t.GetType().GetMethod("mskCompet_LostFocus", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(t, Nothing)
                        End Sub)
            Imprime(t)
            Programa.Ui(Sub() t.Close())
        Finally
            If incluidas.Count > 0 Then Programa.Sql("delete from CPA_OCORRENCIA where Sindicato = 'XXX' and TpPessoa = 'XX' and Codigo in (" & String.Join(", ", incluidas) & ")")
        End Try
        Dim texto = Registro(antes)
        Assert.Contains("{CPA_IMAGEM_PONTO.Competencia} = 202611", texto)
        Assert.Contains("{CPA_IMAGEM_PONTO.DATAMARCADA} In Date(2026,11,1)", texto)
        Assert.Equal("17001:2=20 17001:8=120 17001:36=240 17002:18=420", Juntas())
    End Sub

    ' Espelho de ponto (item 3) for 2026/11: the station's occurrence table is built again and
    ' joins the same occurrences of the two people; the record holds the competence and its period.
    <Fact>
    Public Sub EspelhoDasDuasPessoas()
        Processa()
        Dim incluidas = Ocorrencias()
        Dim antes As Date = Now.AddSeconds(-1)
        Try
            Programa.Sql("delete from CPA_OCORRENCIA_TMP where NroEstacao = " & CtrPto.CR77LibLogin.HSIS.NroEstacao)
            Menu(3)
            Dim t = Tela(Of CtrPto.F77RelEspelhoPontoNew)()
            Programa.Ui(Sub() CallByName(t, "mskCompet", CallType.Get).Text = "202611")
            Imprime(t)
            Programa.Ui(Sub() t.Close())
        Finally
            If incluidas.Count > 0 Then Programa.Sql("delete from CPA_OCORRENCIA where Sindicato = 'XXX' and TpPessoa = 'XX' and Codigo in (" & String.Join(", ", incluidas) & ")")
        End Try
        Dim texto = Registro(antes)
        Assert.Contains("{CPA_AFDT_TR2.Competencia} = 202611 AND {CPA_AFDT_TR2.DATAMARCACAO} In Date(2026,11,1) To Date(2026,11,30)", texto)
        Assert.Equal("17001:2=20 17001:8=120 17001:36=240 17002:18=420", Juntas())
    End Sub

    ' Faltas (item 6) for 3/11/2026, a working day neither person punched: CPA_REL_AUS holds both
    ' people for the station, and the record selects the station's rows.
    <Fact>
    Public Sub FaltasDasDuasPessoas()
        Processa()
        Dim antes As Date = Now.AddSeconds(-1)
        Menu(6)
        Dim t = Tela(Of CtrPto.F77RelFaltas)()
        Programa.Ui(Sub() CallByName(t, "mskCompet", CallType.Get).Text = "03/11/2026")
        Imprime(t)
        Programa.Ui(Sub() t.Close())
        Dim texto = Registro(antes)
        Assert.Contains("{CPA_REL_AUS.NroEstacao} = " & CtrPto.CR77LibLogin.HSIS.NroEstacao, texto)
        Dim rs = Programa.Sql("select CodPessoa from CPA_REL_AUS where NroEstacao = " & CtrPto.CR77LibLogin.HSIS.NroEstacao & " and CodPessoa in (" & Dia & ", " & Noite & ") order by CodPessoa")
        Dim linhas As New List(Of String)
        Do Until rs.EOF
            linhas.Add("" & rs.Fields(0).Value)
            rs.MoveNext()
        Loop
        Assert.Equal("17001 17002", String.Join(" ", linhas))
    End Sub

End Class
