' Stands in for the maker's report manager CRRelMgr80, which drove a report renderer. It renders
' nothing: it records what the program hands it (report file, selection formula, formulas,
' sub-reports, destination) in a text file under the temporary directory and shows that file.
Imports System.IO
Imports System.Text

Namespace CRRelMgr80

    Public Enum crExpDestinationType
        crExpDestinationFile = 1
    End Enum

    Public Enum crEnumActionRelatorio
        cr1MDI = 1
    End Enum

    ' A named value handed to a report (a formula of a sub-report).
    Public Class CRObjeto
        Public Nome As String = ""
        Public Valor As String = ""
    End Class

    Public Class CRSubRelatorio
        Public Nome As String = ""
        Public SeletionFormula As String = ""
        Public Formulas As Collection
    End Class

    Public Class CRGerenciadorRelatorios

        Public ReportFileName As String = ""
        Public SelectionFormula As String = ""
        Public Destination As crExpDestinationType
        Public PrintFormatType As Integer
        Public PrintFileName As String = ""
        ' Title and place of the window that shows the record.
        Public WindowTitle As String = ""
        Public WindowLeft As Integer
        Public WindowTop As Integer
        Public WindowWidth As Integer = 800
        Public WindowHeight As Integer = 500
        ' Directory of the record; the program gives it its temporary directory.
        Public CR_DirTemp As String = ""
        Public CodErro As Integer
        Public MsgErro As String = ""

        Private mServidor As String = ""
        Private mUsuario As String = ""
        Private ReadOnly mFormulas As New SortedDictionary(Of Integer, String)
        Private ReadOnly mSubRelatorios As New List(Of CRSubRelatorio)

        ' Connection data of the report; the password is not recorded.
        Public Sub LogOnServer(ByVal pFonteDados As String, ByVal pUsuario As String, ByVal pSenha As String)
            mServidor = pFonteDados
            mUsuario = pUsuario
        End Sub

        Public Sub SetFormula(ByVal pFormula As String, ByVal pIndice As Integer)
            mFormulas(pIndice) = pFormula
        End Sub

        Public Sub AddSubRelatorio(ByVal pSubRelatorio As CRSubRelatorio)
            mSubRelatorios.Add(pSubRelatorio)
        End Sub

        ' Runs the report to the window (pAcao 1).
        Public Function Action(ByVal pAcao As Integer) As Boolean
            Return Registra("Janela (ação " & pAcao & ")")
        End Function

        Public Function Exporta(ByVal pMostraDialogo As Boolean) As Boolean
            Return Registra("Arquivo " & PrintFileName & " (formato " & PrintFormatType & ")")
        End Function

        Private Function Registra(ByVal pDestino As String) As Boolean
            CodErro = 0
            MsgErro = ""
            If ReportFileName = "" Then
                CodErro = 1
                MsgErro = "Arquivo do relatório não informado."
                Return False
            End If
            Dim sb As New StringBuilder
            sb.AppendLine("Relatório: " & WindowTitle)
            sb.AppendLine("Arquivo: " & ReportFileName & If(File.Exists(ReportFileName), "", " (não encontrado)"))
            sb.AppendLine("Servidor: " & mServidor & "  Usuário: " & mUsuario)
            sb.AppendLine("Destino: " & pDestino)
            sb.AppendLine("Fórmula de seleção: " & SelectionFormula)
            For Each f As KeyValuePair(Of Integer, String) In mFormulas
                sb.AppendLine("Fórmula " & f.Key & ": " & f.Value)
            Next
            For Each oSub As CRSubRelatorio In mSubRelatorios
                sb.AppendLine("Sub-relatório: " & oSub.Nome)
                sb.AppendLine("  Fórmula de seleção: " & oSub.SeletionFormula)
                If oSub.Formulas IsNot Nothing Then
                    For Each o As CRObjeto In oSub.Formulas
                        sb.AppendLine("  Fórmula " & o.Nome & " = " & o.Valor)
                    Next
                End If
            Next
            Dim sArq As String = Path.Combine(If(CR_DirTemp = "", Path.GetTempPath(), CR_DirTemp),
                                              "Relatorio_" & Path.GetFileNameWithoutExtension(ReportFileName) & "_" & Now.ToString("yyyyMMddHHmmssfff") & ".txt")
            File.WriteAllText(sArq, sb.ToString(), Encoding.UTF8)
            Dim frm As New Form With {.Text = If(WindowTitle = "", ReportFileName, WindowTitle), .StartPosition = FormStartPosition.Manual,
                                      .Bounds = New Rectangle(WindowLeft, WindowTop, WindowWidth, WindowHeight)}
            frm.Controls.Add(New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False,
                                               .Dock = DockStyle.Fill, .Text = sb.ToString() & vbCrLf & "Registro: " & sArq})
            frm.Show()
            Return True
        End Function

    End Class

End Namespace
