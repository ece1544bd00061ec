' The program's report module: the preview window of every report.
Option Strict Off
Option Explicit On

Module CR77LibRelats

    ''' <summary>
    ''' Dimensiona a janela de visualização do relatório sobre a área da janela principal e dá a
    ''' ela o título da tela.
    ''' </summary>
    Public Sub CR_s77SetRPreviewDim(ByVal pRelatorio As Object, ByVal pTitulo As String)
        Dim rArea As System.Drawing.Rectangle = Screen.PrimaryScreen.WorkingArea

        If CR77LibView.FMDI IsNot Nothing Then rArea = CR77LibView.FMDI.RectangleToScreen(CR77LibView.FMDI.ClientRectangle)
        pRelatorio.CR_DirTemp = CR77LibLogin.HSIS.DiretorioTemp
        pRelatorio.WindowTitle = pTitulo
        pRelatorio.WindowLeft = rArea.Left
        pRelatorio.WindowTop = rArea.Top
        pRelatorio.WindowWidth = rArea.Width
        pRelatorio.WindowHeight = rArea.Height
    End Sub

End Module
