' Declares this form's labels and title picture box as event-bound fields, plus a delegate type
' taking an o77EscDetalheNew.
Imports VBLibrary

Partial Class f77CadEscDetalheNew
    Inherits VB6Form

    ''' <summary>
    ''' WithEvents lets Handles clauses in the class bind methods to these controls' events.
    ''' </summary>
    Public WithEvents Label3 As VB6Label
    Public WithEvents Label2 As VB6Label
    Public WithEvents picTitulo As VB6PictureBox
    Public WithEvents lblSubtitulo As VB6Label
    Public WithEvents Label1 As VB6Label

    Public Delegate Sub SelecaoEventHandler(oEscDet As o77EscDetalheNew)
End Class
