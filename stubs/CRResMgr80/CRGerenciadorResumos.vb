' Stands in for the maker's summary library CRResMgr80 (CRGerenciadorResumos): writes the lines of
' a summary or log to a text file in the temporary directory and shows it in a window.
Imports System.IO

Namespace CRResMgr80

    ' How the file name is made from CR_NomeArquivo.
    Public Enum crEnumRESNomeArquivo
        CR_RES_NOME_MANUAL = 0      ' the name as given
        CR_GRNomeDefault = 1        ' name_station
        crResNomeMMDDYYYY = 2       ' name_MMDDYYYY
        crNomeUnicoTemp = 3         ' name_<moment of the first line>, one file per summary
        CR_RESFORMATTXT = 4         ' the name as given, text file
        fieRESTXT = 4
    End Enum

    Public Class CRGerenciadorResumos

        Public CR_DirTemp As String = ""
        Public CR_NomeArquivo As String = ""
        Public CR_Formato As crEnumRESNomeArquivo
        Public CR_NroEstacao As Integer
        Public CR_Titulo As String = ""
        Public CR_MostraTitTBar As Boolean = True

        Private mUnico As String = ""
        Private mArquivosIniciados As New List(Of String)

        Private Function Arquivo() As String
            Dim sNome As String = CR_NomeArquivo
            Select Case CR_Formato
                Case crEnumRESNomeArquivo.CR_GRNomeDefault : sNome = sNome & "_" & CR_NroEstacao
                Case crEnumRESNomeArquivo.crResNomeMMDDYYYY : sNome = sNome & "_" & Today.ToString("MMddyyyy")
                Case crEnumRESNomeArquivo.crNomeUnicoTemp
                    If mUnico = "" Then mUnico = Now.ToString("yyyyMMddHHmmssfff")
                    sNome = sNome & "_" & mUnico
            End Select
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
