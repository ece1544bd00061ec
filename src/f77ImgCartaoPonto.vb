' Holds the instance state and designer-declared controls of a form derived from
' VBLibrary.VB6Form, with o77CartaoPonto's members imported so they can be used unqualified.
Imports CtrPto.o77CartaoPonto

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class f77ImgCartaoPonto
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' These object references start as Nothing, so code must check or assign them before use.
    ''' </summary>
    Private oPessoa As o77PessoaPto
    Private oDia As o77DiaPonto
    Private oJ As o77HorarioJornada
    ''' <summary>
    ''' Unlike the references above, this object is created whenever the form instance is
    ''' constructed.
    ''' </summary>
    Private oAFDTTR2 As New o77AFDTTR2
    ''' <summary>
    ''' Boolean flags start as False and numeric fields below start at zero.
    ''' </summary>
    Private fLoading As Boolean
    Private fInclusao As Boolean
    Private IUP As Integer
    Private Indice As Short
    Private CodOcor As Short
    Private idx As Short
    Private IndJust As Short
    Private HNormais As Double
    ''' <summary>
    ''' The dynamic array is Nothing until sized or assigned, so reading its bounds before then
    ''' fails.
    ''' </summary>
    Private vHist() As TD_PtoJHistorico
    Private fTicado As Boolean

    Private oDiaPonte As o77CadDiaPonte
    ''' <summary>
    ''' Public fields can be read and set by callers outside the form.
    ''' </summary>
    Public TipoHorario As Short
    Private Ax3 As Short
    Private Ax4 As Short
    Private bOcultaMsg As Boolean
    Public MoveAntesID As Short
    Public MoveProxID As Short

#Region " Windows Form Designer generated code "
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' The control arrays are not declared WithEvents, so their events cannot be bound through
    ''' Handles clauses.
    ''' </summary>
    Public lblCor As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)
    Public OpDesconsidera As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)
    Public OpAjuste As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public OpDiaAjuste As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public txHoraAjuste As VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)
    Public OpDia As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public txHoraDesconsiderada As VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)
    ''' <summary>
    ''' WithEvents lets these controls' event handlers use Handles clauses.
    ''' </summary>
    Friend WithEvents SSTab1_TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents lstMarcacoes As System.Windows.Forms.ListBox
    Friend WithEvents cmdDesmarcaTodos As System.Windows.Forms.Button
    Friend WithEvents cmdSelTodos As System.Windows.Forms.Button
    Friend WithEvents txCodLotacao2 As System.Windows.Forms.TextBox
    Friend WithEvents lblJustifMarcacao2 As System.Windows.Forms.TextBox
    Friend WithEvents txcodJustMarcacao2 As System.Windows.Forms.TextBox
    Friend WithEvents lblLotacao2 As System.Windows.Forms.Label
    Friend WithEvents cmdProcAbonamento As System.Windows.Forms.Button
    Friend WithEvents lblDiaEscalado As System.Windows.Forms.Label
    Friend WithEvents cmdVisualizaEscala As System.Windows.Forms.Button
    Friend WithEvents cmdApuracao As System.Windows.Forms.Button
    Friend WithEvents cmdTelaProc As System.Windows.Forms.Button
    Friend WithEvents cmdTelaListaMarc As System.Windows.Forms.Button
    Friend WithEvents LnkProcPendente As System.Windows.Forms.LinkLabel
#End Region
End Class
