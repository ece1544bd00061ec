' Stands in for the maker's summary library CRResMgr80 (CRGerenciadorResumos): writes the lines of
' a summary or log to a text file in the temporary directory and shows it in a window.
Imports System.IO

Namespace CRResMgr80

    ' How the file name is made from CR_NomeArquivo: text file named after it and the station
    ' number, or named as given (the caller has made it unique).
    Public Enum crEnumRESNomeArquivo
        CR_RESFORMATTXT = 0
        fieRESTXT = 0
        CR_RES_NOME_MANUAL = 1
        crNomeUnicoTemp = 1
        crResNomeMMDDYYYY = 1
        CR_GRNomeDefault = 1
    End Enum

    Public Class CRGerenciadorResumos

        Public CR_DirTemp As String = ""
        Public CR_NomeArquivo As String = ""
        Public CR_Formato As crEnumRESNomeArquivo
        Public CR_NroEstacao As Integer
        Public CR_Titulo As String = ""
        Public CR_MostraTitTBar As Boolean = True

        Private mArquivosIniciados As New List(Of String)

        Private Function Arquivo() As String
            Dim sNome As String = CR_NomeArquivo & If(CR_Formato = crEnumRESNomeArquivo.CR_RESFORMATTXT, CStr(CR_NroEstacao), "")
            Return Path.Combine(If(CR_DirTemp = "", Path.GetTempPath(), CR_DirTemp), sNome & ".txt")
        End Function

        ' The first line a summary writes to a file starts that file anew.
        Public Sub CR_GravaTexto(ByVal pTexto As String)
            Dim sArq As String = Arquivo()
            Dim fNovo As Boolean = Not mArquivosIniciados.Contains(sArq)
            If fNovo Then mArquivosIniciados.Add(sArq)
            Using sw As New StreamWriter(sArq, Not fNovo, System.Text.Encoding.UTF8)
                sw.WriteLine(pTexto)
            End Using
        End Sub

        Public Sub CR_ExibeResumo(ByVal pModal As Boolean)
            Dim sArq As String = Arquivo()
            Dim frm As New Form With {.Text = If(CR_Titulo = "", sArq, CR_Titulo), .Size = New Size(760, 520), .StartPosition = FormStartPosition.CenterScreen, .ShowInTaskbar = False}
            Dim txt As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False, .Dock = DockStyle.Fill,
                                         .Font = New Font(FontFamily.GenericMonospace, 9), .Text = If(File.Exists(sArq), File.ReadAllText(sArq), "")}
            frm.Controls.Add(txt)
            If pModal Then frm.ShowDialog() Else frm.Show()
        End Sub

    End Class

End Namespace
