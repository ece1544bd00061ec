Option Strict Off
Option Explicit On

Imports System.Reflection
Imports Xunit

''' <summary>
''' Closing jobs (issue 17) on the competence ProcessamentoTests processes for its two people
''' (17001 day schedule, 17002 night schedule), each from its menu item in MDIPonto.
''' </summary>
Public Class FechamentoTests

    Private Shared Sub Menu(ByVal metodo As String, ByVal indice As Short)
        Dim m = Programa.Principal()
        Programa.Ui(Sub() m.GetType().GetMethod(metodo, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(m, New Object() {indice}))
    End Sub

    <Fact>
    Public Sub AFDT_grava_as_marcacoes_das_duas_pessoas()
        ProcessamentoTests.Processa()
        Programa.Sql("delete from FILIAL where filCodEmpresa = '0001' and filNroFilial = 17")
        Programa.Sql("insert into FILIAL (filCodEmpresa, filNroFilial, filNomeFilial, filHabilitado, filCGCCompleto, filCEINumero) values ('0001', 17, 'Filial 17', 0, '17000000000117', '')")
        ' The clock's AFDT register of both people's punches (the import writes them, the seed of
        ' ProcessamentoTests goes straight to CPA_AFD_TR3).
        Programa.Sql("delete from CPA_AFDT_TR2 where NroPIS in ('1700000001', '1700000002')")
        For Each r In New String() {"'2026-11-02', '0820', '1700000001', 'E', 1", "'2026-11-02', '1200', '1700000001', 'S', 1",
                                    "'2026-11-02', '2200', '1700000002', 'E', 1", "'2026-11-03', '0500', '1700000002', 'S', 1"}
            Programa.Sql("insert into CPA_AFDT_TR2 (Competencia, DataMarcacao, HoraMarcacao, NroPIS, TipoMarcacao, NroSeqEmpregado, TipoOperacao) values (202611, " & r & ", 'O')")
        Next
        Programa.Sql("update MATRICULA_EXTERNA set mteNroFilial = 17 where mteCodPessoa in (17001, 17002)")
        Dim arquivo = IO.Path.Combine(IO.Path.GetTempPath(), "AFDT17")
        Dim nome = arquivo & "_0001_0017.txt"
        If IO.File.Exists(nome) Then IO.File.Delete(nome)
        Menu("mnuUtilOpc_Click", 5)
        Programa.Ui(Sub()
                        Dim t = CtrPto.My.MyProject.Forms.f77GeraAFDT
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
        Dim linhas = IO.File.ReadAllLines(nome)
        Assert.True(linhas.Length > 1, String.Join(" | ", Programa.Mensagens))
        Assert.Contains(linhas, Function(l) l.Substring(9, 1) = "2" AndAlso l.Contains("02112026" & "0820") AndAlso l.Contains("001700000001"))
        Assert.Contains(linhas, Function(l) l.Substring(9, 1) = "2" AndAlso l.Contains("02112026" & "2200") AndAlso l.Contains("001700000002"))
    End Sub

    <Fact>
    Public Sub ACJEF_grava_as_jornadas_das_duas_pessoas()
        ProcessamentoTests.Processa()
        Programa.Sql("delete from FILIAL where filCodEmpresa = '0001' and filNroFilial = 17")
        Programa.Sql("insert into FILIAL (filCodEmpresa, filNroFilial, filNomeFilial, filHabilitado, filCGCCompleto, filCEINumero) values ('0001', 17, 'Filial 17', 0, '17000000000117', '')")
        ' Every schedule the file lists carries its ACJEF code.
        Programa.Sql("update CPA_HORARIO set CodigoCJEF = case CodHorario when 'H17D' then 1 when 'H17N' then 2 else 0 end where CodigoCJEF is null or CodHorario in ('H17D', 'H17N')")
        Programa.Sql("update MATRICULA_EXTERNA set mteNroFilial = 17 where mteCodPessoa in (17001, 17002)")
        Dim arquivo = IO.Path.Combine(IO.Path.GetTempPath(), "ACJEF17")
        Dim nome = arquivo & "_0001_0017.txt"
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
        Assert.True(IO.File.Exists(nome), String.Join(" | ", Programa.Mensagens))
        Dim linhas = IO.File.ReadAllLines(nome)
        Assert.True(linhas.Length > 1, String.Join(" | ", Programa.Mensagens))
        Assert.Contains(linhas, Function(l) l.Substring(9, 1) = "3" AndAlso l.Contains("001700000001" & "04112026" & "0800"))
        Assert.Contains(linhas, Function(l) l.Substring(9, 1) = "3" AndAlso l.Contains("001700000002" & "02112026" & "2200"))
    End Sub

End Class
