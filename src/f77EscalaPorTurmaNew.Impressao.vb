' Prints the standard schedule report for the form's current schedule code through a Crystal
' Reports manager. The report is filtered by schedule, company and competence, and the
' collaborator checkbox picks which of two report files is used. The file also holds the form's
' data objects and state strings, plus the constructor, control-array setup and disposal. Both the
' success path and the error path finish at the cleanup label, which ends the progress display and
' restores the arrow pointer.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports CRAudit80
Imports CrLib80

Partial Friend Class f77EscalaPorTurmaNew
    Inherits VBLibrary.VB6Form

    Private oCadEscDet As New o77CadEscDetalheNew
    Private oEscDet As New o77EscDetalheNew
    Private oCadPes As o77CadPessoa = New o77CadPessoa
    Private oCadHor As New o77CadHorario
    Private oPeriodo As o77Periodo = New o77Periodo
    Private oCadEscala As New o77CadEscalaNew
    Private oEscala As New o77EscalaNew
    Private oCadTrmEsc As New o77CadTurmaEscalaNew
    Private oTrmEsc As New o77TurmaEscalaNew
    Private oHorarCal As New o76HorarioCalendario
    Private sUsrPrivInd As String = ""
    Private lCracha As String = ""
    Private mCodHorario As String = ""
    Private mLotacao As String = ""
    Private mDescricao As String = ""
    Private mDataInicio As String = ""
    Private mDataTermino As String = ""
    Private mCodGrupo As String = ""
    Private mLinhaEscalas As String = ""
    Private HorarioGrid As String = ""
    Private TurmaGrid As String = ""
    Private mCodEscala As String = ""

    'Required by the Windows Form Designer

    Public Sub sImprime()
        On Error GoTo L1
        Dim e As New CRRelMgr80.CRGerenciadorRelatorios
        ' Codes are wrapped in single quotes inside the Crystal formula, so a code "E1" yields
        ' {CPA_ESCALA.CODESCALA} = 'E1'.
        Dim i As String = "{CPA_ESCALA.CODESCALA} = '" & mCodEscala & "'"
        Dim o As Object = Nothing
        i = i & " and {CPA_ESCALA.CODEMPRESA} = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
        ' Competence is appended without quotes, so it is compared as a number.
        i = i & " and {CPA_ESCALA.COMPETENCIA} = " & CStr(mCompetencia)
        CR77LibRelats.CR_s77SetRPreviewDim(e, "Relação de Escalas Padrão")
        ' Logging on must happen before the action call, which runs the report against the
        ' connection's data source.
        e.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
        e.SelectionFormula = i
        e.SetFormula("OptQbr = 1", 0)
        If chkColab.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
            e.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptoEscalaPadrao.rpt", True, 0)
        Else
            e.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptoEscalaPadraocolab.rpt", True, 0)
        End If
        ' A false result shows the manager's own error code and message instead of raising an
        ' error.
        If Not e.Action(1) Then
            o = CR77Lib.oErr.CR_ExibeErros(e.CodErro, e.MsgErro, 16, "Impressão", 0)
        End If
L0:
        CR77Lib.oProgresso.CR_Termina()
        VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbArrow
        Exit Sub
L1:
        o = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "sImprime", 0)
        ' When the error dialog returns 5, execution continues after the failing statement; any
        ' other result goes straight to cleanup.
        If o = 5 Then
            Resume Next
        End If
        Resume L0
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        CbDiasFolga = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6ComboBox)(New VBLibrary.VB6ComboBox() {CbDiasFolga_002, CbDiasFolga_000, CbDiasFolga_001})
        CbDiasTrab = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6ComboBox)(New VBLibrary.VB6ComboBox() {CbDiasTrab_002, CbDiasTrab_000, CbDiasTrab_001})
        cbHorario = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6ComboBox)(New VBLibrary.VB6ComboBox() {cbHorario_002, cbHorario_000, cbHorario_001})
        lblHorario = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)(New VBLibrary.VB6Label() {lblHorario_031, lblHorario_030, lblHorario_029, lblHorario_028, lblHorario_027, lblHorario_026, lblHorario_025, lblHorario_024, lblHorario_023, lblHorario_022, lblHorario_021, lblHorario_020, lblHorario_019, lblHorario_018, lblHorario_017, lblHorario_016, lblHorario_015, lblHorario_014, lblHorario_013, lblHorario_012, lblHorario_011, lblHorario_010, lblHorario_009, lblHorario_008, lblHorario_007, lblHorario_006, lblHorario_005, lblHorario_004, lblHorario_003, lblHorario_002, lblHorario_001})
        lblDia = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)(New VBLibrary.VB6Label() {lblDia_030, lblDia_029, lblDia_028, lblDia_027, lblDia_026, lblDia_025, lblDia_024, lblDia_023, lblDia_022, lblDia_021, lblDia_020, lblDia_019, lblDia_018, lblDia_017, lblDia_016, lblDia_015, lblDia_014, lblDia_013, lblDia_012, lblDia_011, lblDia_010, lblDia_009, lblDia_008, lblDia_007, lblDia_006, lblDia_005, lblDia_004, lblDia_003, lblDia_002, lblDia_031, lblDia_001})
        lblDiaSemana = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)(New VBLibrary.VB6Label() {lblDiaSemana_031, lblDiaSemana_030, lblDiaSemana_029, lblDiaSemana_028, lblDiaSemana_027, lblDiaSemana_026, lblDiaSemana_025, lblDiaSemana_024, lblDiaSemana_023, lblDiaSemana_022, lblDiaSemana_021, lblDiaSemana_020, lblDiaSemana_019, lblDiaSemana_018, lblDiaSemana_017, lblDiaSemana_016, lblDiaSemana_015, lblDiaSemana_014, lblDiaSemana_013, lblDiaSemana_012, lblDiaSemana_011, lblDiaSemana_010, lblDiaSemana_009, lblDiaSemana_008, lblDiaSemana_007, lblDiaSemana_006, lblDiaSemana_005, lblDiaSemana_004, lblDiaSemana_003, lblDiaSemana_002, lblDiaSemana_001})
        lblCor = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)(New VBLibrary.VB6Label() {lblCor_004, lblCor_002, lblCor_003, lblCor_001, lblCor_000})
        MyBase.ObjectIsInitializing = False
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
