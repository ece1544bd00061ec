' Designer half of a VB6Form-based form. The constructor calls InitializeComponents, which builds
' the controls inside InitializeComponent while ObjectIsInitializing is True. It then wraps the
' command buttons into control arrays before clearing that flag.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class f77ProcessaMarcacaoNew
	Inherits VB6Form

	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()
		InitializeComponents()
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		cmdBuscaCracha = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdBuscaCracha_000, cmdBuscaCracha_001})
		cmdPlist = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPlist_002})
		MyBase.ObjectIsInitializing = False
	End Sub

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			' Runs in Finally so the base form is disposed even if disposing components throws.
			MyBase.Dispose(disposing)
		End Try
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	''' <summary>
	''' Built in InitializeComponents with cmdBuscaCracha_000 at index 0 and cmdBuscaCracha_001 at
	''' index 1, and it is Nothing before that call.
	''' </summary>
	Public cmdBuscaCracha As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
	''' <summary>
	''' Wraps only cmdPlist_002.
	''' </summary>
	Public cmdPlist As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
	Friend WithEvents SSTab_TabPage5 As System.Windows.Forms.TabPage
	Friend WithEvents SSTab_TabPage6 As System.Windows.Forms.TabPage
	Public WithEvents cmdBuscaCracha_001 As VBLibrary.VB6CommandButton
	Public WithEvents cmdBuscaCracha_000 As VBLibrary.VB6CommandButton
	Friend WithEvents Label4 As System.Windows.Forms.Label

	Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
	''' <summary>
	''' Declared without New, so it starts as Nothing, unlike Report1.
	''' </summary>
	Private oResumo As CRResMgr80.CRGerenciadorResumos

	Dim oCadPes As New o77CadPessoa
	''' <summary>
	''' Also declared without New, so it is Nothing until assigned.
	''' </summary>
	Dim oPessoa As o77PessoaPto
	Dim Oper As New o77Periodo
	Dim sUsrPrivInd As String = ""
	Dim fLoading As Boolean
	Dim iNroFilial As Short
	Dim sCodLotacao As String = ""
	Dim sCodPessoa As String = ""
	Dim sCdAgrMatr As String = ""
	Dim IndCracha As Short


	Public oSalvaFil As New o77CpaSalvaFiltros
	Public vTpOper As Integer
	Private oLot As New o76Lotacao
	Private oCargo As New o76CadCargos
	Private oFilial As New o76Filial

	Public bListaFiltros As Boolean = False


End Class
