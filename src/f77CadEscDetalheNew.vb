' Partial designer-generated form, derived from VB6Form, that declares a Selecao event, three
' Boolean mode flags and two period-related fields.
#Region "Imports"

Imports CRRelMgr80
Imports VBLibrary

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class f77CadEscDetalheNew
    Inherits VBLibrary.VB6Form

#Region "Members"

    Public Event Selecao As SelecaoEventHandler

    ''' <summary>
    ''' Boolean fields start as False until code sets them.
    ''' </summary>
    Private fLoading As Boolean
    Private fInclusao As Boolean
    Private fModoExibe As Boolean

    ''' <summary>
    ''' Dim at class level makes these fields Private; mCompetencia starts at 0 and PTO at its
    ''' type's default.
    ''' </summary>
    Dim PTO As TD_PtoPeriodo
    Dim mCompetencia As Integer

#End Region

#Region "Windows Form Designer generated code "
	'Required by the Windows Form Designer
#End Region

End Class
