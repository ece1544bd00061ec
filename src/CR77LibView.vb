' The program's view module: the main MDI window (FMDI) and the helpers that place screens in it
' and draw its background.
Option Strict Off
Option Explicit On

Module CR77LibView

    'Janela principal do módulo
    Public FMDI As MDIPonto
    'Monitor onde está a janela principal (0 o primeiro, 1 o segundo)
    Public FMDINroTela As Short

    Private mImgFundo As System.Drawing.Image
    Private mArqFundo As String = ""

    Public Sub CR_s76SetMDI(ByVal pMDI As MDIPonto)
        FMDI = pMDI
    End Sub

    ''' <summary>
    ''' Centraliza a tela na área da janela principal (ou na tela, sem janela principal).
    ''' </summary>
    Public Sub CR_s76CenterForm(ByVal pForm As Form)
        Dim rArea As System.Drawing.Rectangle
        If pForm.IsMdiChild AndAlso FMDI IsNot Nothing Then
            rArea = New System.Drawing.Rectangle(System.Drawing.Point.Empty, FMDI.ClientRectangle.Size)
        Else
            rArea = Screen.FromControl(If(FMDI, CType(pForm, Control))).WorkingArea
        End If
        pForm.Left = rArea.Left + (rArea.Width - pForm.Width) \ 2
        pForm.Top = rArea.Top + (rArea.Height - pForm.Height) \ 2
        If pForm.Left < rArea.Left Then pForm.Left = rArea.Left
        If pForm.Top < rArea.Top Then pForm.Top = rArea.Top
    End Sub

    ''' <summary>
    ''' Imagem de fundo da janela principal: Imagens\Fundo&lt;CustomID&gt;.jpg do cliente, ou a
    ''' padrão Imagens\Fundo.jpg, centralizada.
    ''' </summary>
    Public Sub CR_s76SetaImgFundo(ByVal pCustomID As String)
        Dim sArq As String = System.IO.Path.Combine(HSIS.DiretorioRoot, "Imagens", "Fundo" & pCustomID & ".jpg")
        If FMDI Is Nothing Then Exit Sub
        If Not System.IO.File.Exists(sArq) Then sArq = System.IO.Path.Combine(HSIS.DiretorioRoot, "Imagens", "Fundo.jpg")
        If Not System.IO.File.Exists(sArq) Then Exit Sub
        If sArq <> mArqFundo Then
            mImgFundo = System.Drawing.Image.FromFile(sArq)
            mArqFundo = sArq
        End If
        FMDI.BackgroundImageLayout = ImageLayout.Center
        FMDI.BackgroundImage = mImgFundo
    End Sub

End Module
