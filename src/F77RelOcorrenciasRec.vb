' Windows Forms partial class for an occurrences report form, holding the designer-built control
' wiring and the form's state fields. The constructor calls InitializeComponents, which runs the
' designer's InitializeComponent and then, while ObjectIsInitializing is True, groups option
' buttons and a command button into VB6-style control arrays. Only after that can the constructor
' check the default options. Disposal releases the designer container and then hands off to the
' base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class F77RelOcorrenciasRec
    Inherits VBLibrary.VB6Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        InitializeComponents()
        ' This must run after InitializeComponents, which builds the control arrays. Index 0 of
        ' optQbr is optQbr_000 (Global), checked by default.
        optQbr(0).Checked = True
        optAbrangencia(0).Checked = True
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_001})
        optQbr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optQbr_008, optQbr_002, optQbr_003, optQbr_001, optQbr_000, optQbr_005, optQbr_004})
        optAbrangencia = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optAbrangencia_001, optAbrangencia_000})
        MyBase.ObjectIsInitializing = False
    End Sub

    'Required by the Visual Basic Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Built in InitializeComponents from a single button, cmdPLst_001, so it is Nothing until that
    ''' method has run.
    ''' </summary>
    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    ''' <summary>
    ''' Indexed by the control suffix: 0 to 5 and 8. optQbr_004 is hidden, and is there for the
    ''' exports and the filter save, which read it.
    ''' </summary>
    Public optQbr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optAbrangencia As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optAbono As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optRel As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    ''' <summary>
    ''' The Finally block makes the base form's Dispose run even if disposing the container throws.
    ''' The container is released only on explicit disposal, when Disposing is True.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optXLS As System.Windows.Forms.RadioButton
    Friend WithEvents optCSV As System.Windows.Forms.RadioButton
    Friend WithEvents CrMsgAviso1 As CRMsgAviso80.CRMsgAviso
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
#End Region

    Dim oCmDialog As New VBLibrary.VB6CommonDialog
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    Dim lCodPessoa As Integer
    Dim sData As String
    Dim nroPrm As Short
    Dim Oper As New o77Periodo
    Dim oLot As New o76Lotacao
    Dim oCargo As New o76CadCargos
    Dim oFilial As New o76Filial
    Dim oSalvaFil As New o77CpaSalvaFiltros
    Dim oCCusto As New o76CentroCusto
    Dim sUsrPrivInd As String = ""
    Public vTpOper As Integer
    Dim dtInicioApur As String
    Dim dtFinalApur As String
    Dim oCadHor As New o77CadHorario
    Dim sAux As String = ""
    Dim sAux2 As String = ""
    Dim b As Boolean
    Dim sOcor As String = ""
    Dim iUltimaMarcada As Short
    Dim ListaSindicato As List(Of F77RelOcorrenciasRec.Sindicatos)
    Dim Sql As String
    Dim SqlCount As String
    Dim SqlNomeOcor As String
    Dim SqlCampos As String
    Dim SqlAux As String
    Dim oPeriodo As New o77Periodo
    ''' <summary>
    ''' VB array bounds are inclusive, so this holds 100001 by 201 strings, about 20.1 million
    ''' references, allocated with each form instance.
    ''' </summary>
    Dim vlArrayExpXLS(100000, 200) As String
    Dim lColFim As Short

End Class
