' Designer-side half of a report form that groups its option buttons into indexed control arrays
' and holds a few per-form fields. New calls InitializeComponents, which raises
' ObjectIsInitializing while InitializeComponent creates the controls and the arrays are built,
' then lowers it.
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Data.SqlClient
Imports ADODB
Imports CtrPto.ctUtil.Funcoes
Imports CtrPto.Funcoes77
Imports System.Management
Imports System.Diagnostics
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F77RelEspelhoPontoNew
    Inherits VBLibrary.VB6Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The arrays are filled in InitializeComponents; OptOrdem and opTipoRelat list buttons from
    ''' the highest suffix down, optQbr puts _003 before _002, and opOrdem runs upward.
    ''' </summary>
    Public OptOrdem As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opApuracao As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opTipoRelat As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optQbr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optAbrangencia As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opOrdem As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public WithEvents opOrdem_001 As VBLibrary.VB6OptionButton
    Public WithEvents opOrdem_000 As VBLibrary.VB6OptionButton

    Dim lCodPessoa As Integer
    Dim sUsrPrivInd As string = ""
    ''' <summary>
    ''' Created once with each form instance.
    ''' </summary>
    Dim oLot As New o76Lotacao
    Dim oCargo As New o76CadCargos
    Dim oFilial As New o76Filial

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        OptOrdem = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {OptOrdem_001, OptOrdem_000})
        opApuracao = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opApuracao_001, opApuracao_000})
        opTipoRelat = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTipoRelat_005, opTipoRelat_004, opTipoRelat_003, opTipoRelat_002, opTipoRelat_001, opTipoRelat_000})
        optQbr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optQbr_000, optQbr_001, optQbr_003, optQbr_002})
        optAbrangencia = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optAbrangencia_001, optAbrangencia_000})
        opOrdem = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opOrdem_000, opOrdem_001})
        MyBase.ObjectIsInitializing = False
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally runs the base Dispose even if releasing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
