' The program's report module: the preview window settings of every report.
Option Strict Off
Option Explicit On

Module CR77LibRelats

    ''' <summary>
    ''' Prepara a janela de visualização do relatório: título da tela e janela maximizada.
    ''' </summary>
    Public Sub CR_s77SetRPreviewDim(ByVal pRelatorio As Object, ByVal pTitulo As String)
        pRelatorio.WindowTitle = pTitulo
        pRelatorio.WindowState = FormWindowState.Maximized
    End Sub

End Module
