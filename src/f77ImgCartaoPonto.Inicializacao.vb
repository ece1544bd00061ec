' Sets up the time-card form's helper objects and shared fields, and handles buttons that pass the
' entered period and badge on to other screens. Each handler first checks input where needed, then
' copies the period and badge into the target form's controls or properties, calls that form's own
' setup routines in a fixed order, and shows it. The constructor groups numbered controls into
' indexable arrays once the designer has created them.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = VBLibrary.VB6

Imports CRCalUnv80

Imports CRSql80.CRBanco
Imports CR77LibLogin
Imports CR77Lib.CRSeguranca
Imports CR77Lib.CRSeguranca.CR_Geral
Imports L_LIB
Imports CR77Lib

Partial Class f77ImgCartaoPonto
	Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' These objects are created along with the form, so each form instance has its own set.
    ''' </summary>
    Private oProcessor As New o77Processador
    Private oAFDMgr As New o77AFDGerenciador
    Private oCadPes As New o77CadPessoa
    Private oCadHist As New o77CadHistoricoHorario
    Private oCadOcor As New o77CadOcorrenciaNew
    Private oCadHor As New o77CadHorario
    Private oCadMov As New o77CadMovimentoApurado

    Private oCPonto As New o77CartaoPonto
    Private oH As New o77Horario
    Private oOc As New o77Ocorrencia
    Private oAudAbono As New o77AuditaAbono

    Private sUsrPrivInd As String = ""

    Private Di As String = ""
    Private Df As String = ""
    Private CodHorario As String = ""

    ''' <summary>
    ''' The upper bound is 32, so the array holds 33 entries, indexed 0 to 32.
    ''' </summary>
    Private DPP(32) As TD_DiaPonto
    Private HContratual As TD_PtoDiasPeriodo

    Public Data As String = ""
    Public CodHor As String = ""
    Public Compet As String = ""
    Public Cracha As String = ""

    Public MoveAntes As String = ""
    Public MoveProx As String = ""

    Private car As Boolean = False

    'Required by the Windows Form Designer

#Region "Control Arrays"

#End Region

#Region "GERADPR.BAS"


    Private Sub cmdApuracao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApuracao.Click

        Try
            ' An empty period shows error 535 and stops before the privilege check or any form is
            ' loaded.
            If CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia) = "" Then
                Call oErr.CR_ExibeErros(535, "", 16, "Crítica", 1)
                Exit Sub
            End If

            ' If the user lacks execute privilege on this list, the handler returns without
            ' opening it.
            If Not CR_f76ChecaUsrPriv(A_Priv.LISTAAPURA, crExecutar, 0) Then Exit Sub

            ' The form is loaded before its properties are set, so Exibe can read Competencia and
            ' Cracha.
            VBLibrary.VB6Methods.Load6(f77ListaApuracao)
            f77ListaApuracao.Competencia = CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)

            f77ListaApuracao.Cracha = txCracha.Text
            f77ListaApuracao.Exibe()
            f77ListaApuracao.ZOrder(0)

        Catch ex As Exception
            MsgBox(ex.Message, , "cmdApuracao_Click")
        End Try

    End Sub

    Private Sub cmdTelaProc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTelaProc.Click

        ' Only this customer ID opens the older processing form; the other branch opens the newer
        ' one, which has no by-registration option.
        If CR77LibLogin.HSIS.CustomID = "CST0046" Then
            f77ProcessaMarcacao.txCompetencia.Text = txCompetencia.Text

            ' Calling the lost-focus handler directly runs its period logic as if the user had
            ' left the field.
            f77ProcessaMarcacao.txCompetencia_LostFocus()
            ' Using the same badge for the start and end limits processing to this one badge.
            f77ProcessaMarcacao.txCrachaI.Text = txCracha.Text
            f77ProcessaMarcacao.txCrachaF.Text = txCracha.Text

            f77ProcessaMarcacao.chkPorMatricula.Value = 0
            f77ProcessaMarcacao.chkPorMatricula_Click()
            f77ProcessaMarcacao.chkDesconsideradas.Value = 0
            f77ProcessaMarcacao.chkDesfazerAbonos.Value = 0
            f77ProcessaMarcacao.chkDesfazerDigitadas.Value = 0
            f77ProcessaMarcacao.Show(0)
        Else

            f77ProcessaMarcacaoNew.txCompetencia.Text = txCompetencia.Text

            f77ProcessaMarcacaoNew.txCompetencia_LostFocus()
            f77ProcessaMarcacaoNew.txCrachaI.Text = txCracha.Text
            f77ProcessaMarcacaoNew.txCrachaF.Text = txCracha.Text

            f77ProcessaMarcacaoNew.chkDesconsideradas.Value = 0
            f77ProcessaMarcacaoNew.chkDesfazerAbonos.Value = 0
            f77ProcessaMarcacaoNew.chkDesfazerDigitadas.Value = 0
            f77ProcessaMarcacaoNew.Show(0)

        End If

    End Sub

    Private Sub cmdTelaListaMarc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTelaListaMarc.Click

        ' Form_Load runs first so that its setup does not overwrite the values set below, and the
        ' search then runs on them before the form is shown.
        f77ListaMarcacao.Form_Load()
        f77ListaMarcacao.txCompetencia.Text = txCompetencia.Text
        f77ListaMarcacao.txCracha.Text = txCracha.Text
        f77ListaMarcacao.cmdBusca_Click()
        f77ListaMarcacao.Show(0)
        f77ListaMarcacao.ZOrder(0)
        ' The period is assigned again after Show, so it replaces any value written while the form
        ' was being shown.
        f77ListaMarcacao.txCompetencia.Text = txCompetencia.Text

    End Sub


    Private Sub LnkProcPendente_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkProcPendente.LinkClicked

        If Not IsNumeric(txCompetencia.Text) Then
            Call oErr.CR_ExibeErros(535, "", 16, "Crítica", 1)
            Exit Sub
        End If

        f77ListaProcPend.Form_Load()

        ' CLng throws on an empty or non-numeric period, so the period is checked above.
        f77ListaProcPend.Compentencia = CLng(txCompetencia.Text)
        ' The pending list is filtered by the current person's code along with the period.
        f77ListaProcPend.CodPes = oPessoa.CodPessoa

        f77ListaProcPend.Exibe()

    End Sub


#End Region

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        lblCor = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)(New VBLibrary.VB6Label() {lblCor_005, lblCor_004, lblCor_003, lblCor_002, lblCor_001, lblCor_000})
        OpDesconsidera = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)(New VBLibrary.VB6CheckBox() {OpDesconsidera_012, OpDesconsidera_011, OpDesconsidera_010, OpDesconsidera_009, OpDesconsidera_008, OpDesconsidera_007, OpDesconsidera_006, OpDesconsidera_005, OpDesconsidera_004, OpDesconsidera_003, OpDesconsidera_002, OpDesconsidera_001})
        OpDia = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {OpDia_002, OpDia_000, OpDia_001})
        txHoraDesconsiderada = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)(New VBLibrary.VB6MaskEdBox() {txHoraDesconsiderada_001, txHoraDesconsiderada_002, txHoraDesconsiderada_003, txHoraDesconsiderada_004, txHoraDesconsiderada_005, txHoraDesconsiderada_006, txHoraDesconsiderada_007, txHoraDesconsiderada_008, txHoraDesconsiderada_009, txHoraDesconsiderada_010, txHoraDesconsiderada_011, txHoraDesconsiderada_012})
        MyBase.ObjectIsInitializing = False

        txHoraAjuste = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)(New VBLibrary.VB6MaskEdBox() {txHoraAjuste_001, txHoraAjuste_002, txHoraAjuste_003, txHoraAjuste_004, txHoraAjuste_005, txHoraAjuste_006, txHoraAjuste_007, txHoraAjuste_008, txHoraAjuste_009, txHoraAjuste_010, txHoraAjuste_011, txHoraAjuste_012})
        OpAjuste = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opAjuste_012, opAjuste_011, opAjuste_010, opAjuste_009, opAjuste_008, opAjuste_007, opAjuste_006, opAjuste_005, opAjuste_004, opAjuste_003, opAjuste_002, opAjuste_001})
        OpDiaAjuste = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {OpDiaAjuste_001, OpDiaAjuste_000})
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if disposing the component list
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
