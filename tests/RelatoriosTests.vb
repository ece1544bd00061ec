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
        Dim achada As T = Nothing
        Programa.Ui(Sub()
                        For Each f As Form In Application.OpenForms
                            If TypeOf f Is T AndAlso f.Visible Then achada = DirectCast(f, T)
                        Next
                    End Sub)
        Assert.NotNull(achada)
        Return achada
    End Function

    ' Relatórios > item Index of MDIPonto, clicked.
    Private Shared Sub Menu(ByVal indice As Integer)
        Dim m = Programa.Principal()
        Programa.Mensagens.Clear()
        Programa.Ui(Sub() CType(CallByName(m, "mnuRelatOpc_" & Format(indice, "000"), CallType.Get), ToolStripItem).PerformClick())
    End Sub

    Private Shared Sub Fecha(ByVal tela As Form)
        Programa.Ui(Sub() tela.Close())
    End Sub

    <Fact>
    Public Sub CadaRelatorioAbreDoMenu()
        Dim telas As New Dictionary(Of Integer, Type) From {
            {1, GetType(CtrPto.F77RelOcorrencias)}, {3, GetType(CtrPto.F77RelEspelhoPontoNew)}, {5, GetType(CtrPto.F77RelBancoHorasNew2)},
            {6, GetType(CtrPto.F77RelFaltas)}, {7, GetType(CtrPto.F77RelFreq)}, {8, GetType(CtrPto.F77RelJornada)},
            {9, GetType(CtrPto.F77RelOcorrencias)}, {10, GetType(CtrPto.F77RelAuditaAbono)}, {11, GetType(CtrPto.F77RelMarcacoes)},
            {12, GetType(CtrPto.F77RelValorizaHoras)}, {13, GetType(CtrPto.F77RelJornadaTrab)}, {14, GetType(CtrPto.F77RelMarcacaoInc)},
            {16, GetType(CtrPto.f77DlgRelatEspecial)}, {17, GetType(CtrPto.F77RelOcorrenciasRec)}}
        Dim falhas As New List(Of String)
        For Each par In telas
            Try
                Menu(par.Key)
                Programa.Espera(200)
                Dim achada As Form = Nothing
                Programa.Ui(Sub()
                                For Each f As Form In Application.OpenForms
                                    If f.GetType() Is par.Value AndAlso f.Visible Then achada = f
                                Next
                            End Sub)
                If achada Is Nothing Then
                    falhas.Add(par.Key & ": " & par.Value.Name & " não abriu " & String.Join(" | ", Programa.Mensagens))
                Else
                    If Programa.Mensagens.Count > 0 Then falhas.Add(par.Key & ": " & String.Join(" | ", Programa.Mensagens))
                    Fecha(achada)
                End If
            Catch ex As Exception
                falhas.Add(par.Key & ": " & ex.ToString())
            End Try
        Next
        Assert.True(falhas.Count = 0, String.Join(vbLf, falhas))
    End Sub

End Class
