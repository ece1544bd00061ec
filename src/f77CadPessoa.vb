' Edits one person's time-clock settings: badge, VIP flag, marking type, interval marking,
' schedule type, scale and geolocation. A person is chosen through the CRMATR1 selector or found
' by badge or PIS, and fCarregaObjeto then fills the controls from oCadCPess.Carrega. The SALVA
' button writes the controls back through oCadCPess.Salva. Form_Load must connect the data objects
' and start the selector before any lookup runs. The shared fLoading flag stops the Change and
' Click handlers from switching the toolbar while code, rather than the user, fills the controls.
Imports CRToolBar80.CRTBAR
Imports System.Runtime.InteropServices.Marshal
Partial Friend Class f77CadPessoa
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Raised by the SELECT button just before the form unloads; the argument is the data-access
    ''' object oCadCPess, not the loaded record oPessoa.
    ''' </summary>
    Event Selecao(ByVal oCPess As o77CadPessoa)

    ''' <summary>
    ''' Each button click replaces this instance, so Selecao is only received from the most recently
    ''' created badge form.
    ''' </summary>
    Private WithEvents fCadCracha As f77CadCracha
    ''' <summary>
    ''' Alterou from this form is handled by fAltHorario_Alterou; cmdAlteraHorario_Click creates a
    ''' new instance each time.
    ''' </summary>
    Private WithEvents fAltHorario As f77AlteraHorario

    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    ''' <summary>
    ''' Filled in Form_Load from L_LIB.A_Priv.CadColab and checked by SALVA and IMPRIME before they
    ''' act.
    ''' </summary>
    Private sUsrPrivInd As String = ""

    ''' <summary>
    ''' True while sLimpaTela, fCarregaObjeto or Form_Load fill controls; every edit handler tests
    ''' it before switching the toolbar to "0001100".
    ''' </summary>
    Private fLoading As Boolean
    Private fInclusao As Boolean
    Private fModoExibe As Boolean

    Private oCadCPess As New o77CadPessoa
    ''' <summary>
    ''' The record on screen; replaced by Carrega, BuscaCracha, BuscaPIS, or a new object in SALVA
    ''' when the codes differ.
    ''' </summary>
    Private oPessoa As New o77PessoaPto

    ''' <summary>
    ''' Set to -1 by CRMATR1_Resposta until the selector answers successfully; SALVA and CANCELA
    ''' only act while it is above zero.
    ''' </summary>
    Private lCodPessoa As Integer
    Private lMatricula As Integer
    Private sNomePessoa As String = ""

    ''' <summary>
    ''' Set to True only when sBuscaHorario finds detailed horarios; optHorario_Click refuses the
    ''' first schedule option while it is False.
    ''' </summary>
    Private fJornada As Boolean

    Private oCadEscDet As New o77CadEscDetalheNew
    Private oPontoMovel As New o77PontoMovel
    Private oHist As New o77HistoricoHorario
    Private oCadHist As New o77CadHistoricoHorario
    Private oSind As New o77HistoricoSindicato
    Private oHistSind As New o77CadHistoricoSindicato

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponents()
        ' Wired by AddHandler rather than Handles, so every button of the toolbar reaches
        ' CRTBAR1_Clicado.
        AddHandler CRTBAR1.Clicado, AddressOf CRTBAR1_Clicado
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        optHorario = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optHorario_000, optHorario_001})
        optTipo = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optTipo_002, optTipo_000, optTipo_001})
        MyBase.ObjectIsInitializing = False
    End Sub

    Public Sub MostraTituloTBar(ByVal Mostra As Boolean)
        CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub
    ''' <summary>
    ''' Stores pCodigo as the person code before showing the form, but CRMATR1_Resposta overwrites
    ''' lCodPessoa with -1 or the selector's person whenever it answers.
    ''' </summary>
    Public Sub Exibe(ByVal ModoSelecao As Boolean, ByVal pCodigo As Short)

        Try
            CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
            CRTBAR1.CR_PermiteSelecao = ModoSelecao
            ' This is the toolbar state restored after save and cancel, while user edits switch it
            ' to "0001100".
            CRTBAR1.CR_SetBarra("0002201")
            fModoExibe = ModoSelecao
            lCodPessoa = pCodigo
            Me.Show()
        Catch EX As Exception
            MessageBox.Show(EX.Message & " - " & EX.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Errors jump to TrapErro, which shows the message and resumes at GoExit, so the hourglass set
    ''' in SALVA is reset whether the save succeeds or fails; SAI and SELECT leave before GoExit.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object)

        On Error GoTo TrapErro

        Dim i As Short

        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub

            Case "SELECT"
                RaiseEvent Selecao(oCadCPess)
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub

            Case "SALVA"
                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivEdita, 0) Then Exit Sub
                ' Nothing to save until the person selector has answered with someone.
                If lCodPessoa <= 0 Then Exit Sub

                ' The badge must already be on the label, set either by fCarregaObjeto or by
                ' fCadCracha_Selecao; an empty caption aborts before the cursor changes.
                If lblCracha.Caption = "" Then
                    CR77Lib.oErr.CR_ExibeErros(972, "", 16, "Crítica", 1)
                    Exit Sub
                End If

                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

                ' A person not yet in the Ponto (fCarregaObjeto found no record) is included.
                If oPessoa Is Nothing OrElse oPessoa.CodPessoa <> lCodPessoa Then
                    oPessoa = New o77PessoaPto
                    oPessoa.CodPessoa = lCodPessoa
                End If

                With oPessoa
                    .Cracha = lblCracha.Caption
                    .VIP = chkVIP.Value
                    ' The optTipo array is built from optTipo_002, optTipo_000, optTipo_001, so
                    ' index 0 is control optTipo_002; the index of the checked option becomes
                    ' TipoMarcacao, e.g. optTipo_000 checked gives 1. If none is checked, the
                    ' previous value stays.
                    For i = 0 To 2
                        If optTipo(i).Value Then .TipoMarcacao = i
                    Next
                    .MarcaIntervalo = chkMarcaIntervalo.Value
                    ' The second schedule option stores 1 and anything else stores 0.
                    .TipoHorario = If(optHorario(1).Value, 1, 0)
                    .CodEscala = txCodEscala.Text
                    .Geolocalizacao = chkGeolocalizacao.Value
                End With
                ' If Salva raises, the audit entry and toolbar reset below are skipped through
                ' TrapErro.
                oCadCPess.Salva(oPessoa)

                CR77Lib.oAudit.CR_Registra("Cad. Pessoa/Salva/Código: " & CStr(lCodPessoa))

                ' After a successful save the record exists, so a frame that showed "Inclusão" now
                ' shows "Edição".
                frEdicao.Caption = "Edição"
                CRTBAR1.CR_SetBarra("0002201")

            Case "CANCELA"
                ' Drops the changes: the person is read again as stored.
                sLimpaTela()
                ' fCarregaObjeto returns 0 only when a record was found; sLimpaTela has just
                ' disabled the schedule button, so it is re-enabled only then.
                If lCodPessoa > 0 Then
                    If fCarregaObjeto() = 0 Then cmdAlteraHorario.Enabled = True
                End If
                CRTBAR1.CR_SetBarra("0002201")

            Case "IMPRIME"
                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivImprime, 0) Then Exit Sub
                ' The print screen reads the current person from its CodPessoa, set by CRMATR1_Resposta.
                f77ColabsPontoImp.Show()

        End Select

GoExit:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub

TrapErro:
        Call CR77Lib.CR_s77ExibeMsg(Err(), "Operação")
        Resume GoExit
    End Sub

    ''' <summary>
    ''' Any user change to this checkbox, like the other edit handlers, switches the toolbar to the
    ''' pending-edit state.
    ''' </summary>
    Private Sub chkGeolocalizacao_Click() Handles chkGeolocalizacao.Click
        If fLoading = False Then
            CRTBAR1.CR_SetBarra("0001100")
        End If
    End Sub

    Private Sub chkMarcaIntervalo_Click() Handles chkMarcaIntervalo.Click
        If fLoading = False Then
            CRTBAR1.CR_SetBarra("0001100")
        End If
    End Sub

    Private Sub chkVIP_Click() Handles chkVIP.Click
        If fLoading = False Then
            CRTBAR1.CR_SetBarra("0001100")
        End If
    End Sub

    ''' <summary>
    ''' Enables or disables the marking-type frame, the first two options and the interval checkbox;
    ''' enabling also selects optTipo(0) as a default, which fCarregaObjeto then overwrites with the
    ''' stored type. optTipo(2) is not touched here.
    ''' </summary>
    Private Sub SetFrameTipo(ByVal pModo As Boolean)

        frTipoPonto.Enabled = pModo

        optTipo(0).Enabled = pModo
        optTipo(1).Enabled = pModo
        chkMarcaIntervalo.Enabled = pModo

        If pModo = True Then
            optTipo(0).Value = True
        End If

    End Sub

    ''' <summary>
    ''' Passes the current person and horario to a fresh schedule-change form; a change comes back
    ''' through Alterou.
    ''' </summary>
    Private Sub cmdAlteraHorario_Click() Handles cmdAlteraHorario.Click

        fAltHorario = New f77AlteraHorario

        fAltHorario.Matricula = lMatricula
        fAltHorario.IUP = lCodPessoa
        fAltHorario.Nome = sNomePessoa
        fAltHorario.CodHorario = txCodHorario.Text
        fAltHorario.Descricao = lblHorar.Caption

        fAltHorario.Exibe()

    End Sub

    ''' <summary>
    ''' On a hit, the identity fields are copied and the code is handed to the selector, which is
    ''' reset first when the returned code is 0.
    ''' </summary>
    Private Sub cmdBuscaCracha_Click() Handles cmdBuscaCracha.Click

        If txCracha.Text = "" Then
            CR77Lib.oErr.CR_ExibeErros(972, "", 16, "Crítica", 1)
            Exit Sub
        End If

        oPessoa = oCadCPess.BuscaCracha(txCracha.Text)

        If oPessoa IsNot Nothing Then
            lCodPessoa = oPessoa.CodPessoa
            lMatricula = oPessoa.Matricula
            sNomePessoa = oPessoa.Nome
            If lCodPessoa = 0 Then
                CRMATR1.CR_Reset()
            End If

            CRMATR1.CR_SetPessoa(lCodPessoa)

        End If

    End Sub

    Private Sub cmdBuscaEscalas_Click() Handles cmdBuscaEscalas.Click

        Dim sSQL As String

        ' Single quotes in the company code are doubled to stay inside the literal, e.g. A'B
        ' becomes 'A''B'.
        sSQL = "CPA_ESCALA WHERE CodEmpresa = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"

        With PL1
            ' Index 1 is the value PL1_Change matches to route the chosen code into txCodEscala.
            .Indice = 1
            .Tipo = CRPLst80.crEnumTipoPickList.crPicklist
            .Titulo = "Escalas"
            .Campo1 = "distinct CodEscala"
            .Campo2 = "Descricao"
            .Sql = sSQL
            .Ativa()

        End With

    End Sub

    Private Sub cmdBuscaPIS_Click() Handles cmdBuscaPIS.Click

        ' Trim makes an all-blank entry count as missing, but the lookup below receives the
        ' untrimmed text.
        If Trim(txNroPIS.Text) = "" Then
            VBLibrary.VB6Methods.MsgBox6("Falta o número do PIS!", MsgBoxStyle.Critical, "Critica")
            Exit Sub
        End If

        ' Unlike the badge search, the selector is not reset here when the returned code is 0.
        oPessoa = oCadCPess.BuscaPIS(txNroPIS.Text)

        If oPessoa IsNot Nothing Then
            lCodPessoa = oPessoa.CodPessoa
            lMatricula = oPessoa.Matricula
            sNomePessoa = oPessoa.Nome
            CRMATR1.CR_SetPessoa(lCodPessoa)

        End If

    End Sub

    Private Sub cmdCracha_Click() Handles cmdCracha.Click

        fCadCracha = New f77CadCracha

        VBLibrary.VB6Methods.Load6(fCadCracha)
        ' Opens the badge form in selection mode; the chosen badge arrives in fCadCracha_Selecao.
        fCadCracha.Exibe(True, 0)

    End Sub

    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)
    End Sub

    ''' <summary>
    ''' Clears state first, so a failed answer leaves lCodPessoa at -1 and the edit frame disabled.
    ''' On success the identity is copied and the record loaded: result 0 shows "Edição", 1 shows
    ''' "Inclusão", and -1 leaves the caption unchanged.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta

        lCodPessoa = -1
        frEdicao.Enabled = False

        sLimpaTela()

        If Status = True Then

            lCodPessoa = CRMATR1.CR_oCodPessoa
            lMatricula = CRMATR1.CR_oMatricula
            sNomePessoa = CRMATR1.CR_oNomePessoa

            cmdAlteraHorario.Enabled = True

            frEdicao.Enabled = True

            Dim Status1 As Short

            Status1 = fCarregaObjeto()

            If Status1 = 0 Then
                frEdicao.Caption = "Edição"
            ElseIf Status1 = 1 Then
                frEdicao.Caption = "Inclusão"
            End If

        End If

        ' Runs on every answer, so the print form gets -1 when no person is selected.
        f77ColabsPontoImp.CodPessoa = lCodPessoa

    End Sub

    ''' <summary>
    ''' Returns 0 when a record was loaded (the Short default), 1 when Carrega returns Nothing, and
    ''' -1 on any error. fLoading and the cursor are reset at GoExit on every path.
    ''' </summary>
    Private Function fCarregaObjeto() As Short

        On Error GoTo TrapErro

        Dim CodSit As String = ""

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True

        ' The frame is disabled first, so when no record is found the marking-type controls stay
        ' disabled.
        SetFrameTipo(False)
        oPessoa = oCadCPess.Carrega(lCodPessoa)

        If oPessoa IsNot Nothing Then

            With oPessoa

                chkVIP.Value = .VIP
                lblCracha.Caption = .Cracha
                lblNroPIS.Caption = .NroPIS

                If lblNroPIS.Caption = "" Then
                    ' Falls back to a PIS lookup by person code when the record has none.
                    lblNroPIS.Caption = CR77Lib.oModObj.CR_fBuscaPIS(lCodPessoa)
                End If

                SetFrameTipo(True)
                chkMarcaIntervalo.Value = .MarcaIntervalo
                ' The stored values are used directly as indices; an index outside 0-2, or outside
                ' 0-1 for optHorario, raises and makes the function return -1.
                optTipo(Val(.TipoMarcacao)).Value = True
                optHorario(Val(.TipoHorario)).Value = True

                ' Repeats the rule in optTipo_Click, which does not act while fLoading is set:
                ' index 1 forbids interval marking.
                If optTipo(1).Value Then
                    chkMarcaIntervalo.Value = 0
                    chkMarcaIntervalo.Enabled = False
                End If

                lblLotacao.Caption = .CodLotacao & " - " & CR77Lib.oModObj.CR_fGetNomeLotacao(CR77Lib.P_EmpLotac, .CodLotacao)

                lblCargo.Caption = CR77Lib.oModObj.CR_f76GetCodCargo(lCodPessoa) & " - " & CR77Lib.oModObj.CR_f76GetNomeCargo(CR77Lib.P_EmpCargo, CR77Lib.oModObj.CR_f76GetCodCargo(lCodPessoa))
                lblSindicato.Caption = CR77Lib.oModObj.CR_f76GetCodSindicato(lCodPessoa) & " - " & CR77Lib.oModObj.CR_fGetNomeSindicato(CR77Lib.oModObj.CR_f76GetCodSindicato(lCodPessoa))

                txCodEscala.Text = If(.CodEscala IsNot Nothing, .CodEscala, "")

                chkGeolocalizacao.Value = .Geolocalizacao

            End With

            ' Loads the schedule after the controls are filled, which also sets fJornada for this
            ' person.
            sBuscaHorario(oPessoa.Horario.CodHorario)

            CodSit = CR77Lib.oModObj.CR_fGetUltSitPessoa(lCodPessoa)
            lblSituacao.Caption = CR77Lib.oModObj.CR_fGetDescrCarac("SITUACAO", CodSit)

        Else
            fCarregaObjeto = 1
        End If

GoExit:
        fLoading = False

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Function

TrapErro:
        Call CR77Lib.CR_s77ExibeMsg(Err(), "Busca Dados")
        fCarregaObjeto = -1
        Resume GoExit
        Resume
    End Function

    ''' <summary>
    ''' Resets every field under fLoading so the toolbar keeps its state. SetFrameTipo(False) does
    ''' not change which options are checked, and the optHorario options are not reset.
    ''' </summary>
    Private Sub sLimpaTela()

        On Error GoTo TrapErro

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True

        txCracha.Text = ""
        txNroPIS.Text = ""
        chkVIP.Value = 0
        lblCracha.Caption = ""

        SetFrameTipo(False)

        txCodHorario.Text = ""
        lblHorar.Caption = ""
        txCHMensal.Caption = ""
        txCHSemanal.Caption = ""

        cmdAlteraHorario.Enabled = False

        lblCargo.Caption = ""
        lblSindicato.Caption = ""
        lblCHDia.Caption = ""
        lblDescGrupo.Caption = ""
        lblGrupo.Caption = ""
        lblHorar.Caption = ""
        lblLotacao.Caption = ""
        lblNroPIS.Caption = ""
        lblSituacao.Caption = ""
        lblTipoCiclo.Caption = ""
        chkCompensatoria.Value = 0
        chkIntervPreAssinalado.Value = 0

        chkMarcaIntervalo.Value = 0
        txCodEscala.Text = ""

        chkGeolocalizacao.Value = 0

GoExit:
        fLoading = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub

TrapErro:
        Call CR77Lib.CR_s77ExibeMsg(Err(), "Limpeza da Tela")
        Resume GoExit
    End Sub

    ''' <summary>
    ''' Only the code is used; sBuscaHorario reloads the description and hours from storage.
    ''' </summary>
    Private Sub fAltHorario_Alterou(ByVal pCodHorario As String, ByVal pDescricao As String) Handles fAltHorario.Alterou

        Dim oHor As New o77HorarioPessoa

        oHor.CodHorario = pCodHorario
        oHor.Descricao = pDescricao

        sBuscaHorario(oHor.CodHorario)

    End Sub

    Private Sub fCadCracha_Selecao(ByVal oCracha As CtrPto.o77Cracha) Handles fCadCracha.Selecao

        ' The badge is accepted only when not already in use; since fLoading is False here,
        ' lblCracha_Change then switches the toolbar.
        If oCadCPess.CrachaEmUso(oCracha.Codigo) = False Then
            lblCracha.Caption = oCracha.Codigo
        Else
            CR77Lib.oErr.CR_ExibeErros(967, "", 16, "Crítica", 1)
        End If

    End Sub

    ''' <summary>
    ''' The order matters: the selector must start before PL1 and the other data objects are
    ''' connected, and a failed start unloads the form before those steps.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        CR77Lib.setaHelpContextID(Me)

        Me.Icon = CR77LibView.FMDI.Icon
        Me.Top = 60
        Me.Left = 240

        Try
            sUsrPrivInd = L_LIB.A_Priv.CadColab

            fLoading = True

            fCadCracha = New f77CadCracha
            fAltHorario = New f77AlteraHorario

            lblHorar.Caption = ""
            lblDescGrupo.Caption = ""
            optHorario(0).Value = True
            optTipo(0).Value = True

            ' -1 tells the print form that no person is selected until CRMATR1_Resposta supplies
            ' one.
            f77ColabsPontoImp.CodPessoa = -1

            fLoading = False

            With oCadCPess
                .BDClasse = CR77LibLogin.HSIS.BDClasse
                CR77LibLogin.SetaConexao(.BDConexao)
            End With

            With CRLibMatric.MATRIC
                .Cadastro = CRSelMat80.crEnumTipoCadastro.crCadPessoa
                .Pessoa = CRSelMat80.crEnumTipoPessoa.crPessoaFisica
                .Situacao = CRSelMat80.crEnumUltimaSituacao.crInclusive
                .PermiteSelecao = True
            End With

            If CRLibMatric.CR_fStartMATRIC(CRMATR1) = False Then
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
            End If

            With PL1
                CR77LibLogin.SetaConexao(.DBConexao)
                .DBClasse = CR77LibLogin.HSIS.BDClasse
            End With

            With oCadEscDet
                .BDClasse = CR77LibLogin.HSIS.BDClasse
                CR77LibLogin.SetaConexao(.BDConexao)
            End With

            With oPontoMovel
                .BDClasse = CR77LibLogin.HSIS.BDClasse
                CR77LibLogin.SetaConexao(.BDConexao)
            End With

            With oCadHist
                .BDClasse = CR77LibLogin.HSIS.BDClasse
                CR77LibLogin.SetaConexao(.BDConexao)
            End With

            With oHistSind
                .BDClasse = CR77LibLogin.HSIS.BDClasse
                CR77LibLogin.SetaConexao(.BDConexao)
            End With

            ' Widens the frame and repositions the three options so the third one can be shown.
            frTipoPonto.Width = 3615
            frTipoPonto.Left = 3600
            optTipo(0).Left = 360
            optTipo(1).Left = 1320
            optTipo(2).Left = 2520
            optTipo(2).Visible = True

        Catch EX As Exception
            MessageBox.Show(EX.Message & " - " & EX.StackTrace)
        End Try

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

        ' Lets each cleanup step run even if an earlier one fails.
        On Error Resume Next

        fAltHorario.Close()
        fCadCracha = Nothing
        oCadCPess = Nothing
        oPessoa = Nothing

    End Sub

    Private Sub lblCracha_Change() Handles lblCracha.Change
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("0001100")
        End If
    End Sub

    Private Sub List1_Click()
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("0001100")
        End If
    End Sub

    ''' <summary>
    ''' Choosing the first option clears the scale code and disables the scale search. Without a
    ''' loaded jornada that option is refused with error 966 and the second one is checked.
    ''' </summary>
    Private Sub optHorario_Click(ByRef Index As Short)
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("0001100")
            If optHorario(0).Value Then
                txCodEscala.Text = ""
                cmdBuscaEscalas.Enabled = False
            Else
                cmdBuscaEscalas.Enabled = True
            End If
            If optHorario(0).Value And Not fJornada Then
                CR77Lib.oErr.CR_ExibeErros(966, "", 16, "Crítica", 1)
                optHorario(1).Value = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Index 1, which is control optTipo_000, clears and locks interval marking; the other types
    ''' unlock it.
    ''' </summary>
    Private Sub optTipo_Click(ByRef Index As Short)
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("0001100")
            If Index = 1 Then
                chkMarcaIntervalo.Value = 0
                chkMarcaIntervalo.Enabled = False
            Else
                chkMarcaIntervalo.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the labels from oCadCPess.BuscaHorario, then loads the full horario and reads its
    ''' first item. fJornada is cleared beforehand, so a schedule without Horarios, or an error
    ''' before the last step, leaves it False.
    ''' </summary>
    Private Sub sBuscaHorario(ByVal pCodHorario As String)

        On Error GoTo TrapErro

        Dim oCHor As New o77CadHorario
        Dim oHorario As o77Horario
        Dim oHorarioP As o77HorarioPessoa

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        txCodHorario.Text = pCodHorario
        txCHMensal.Caption = ""
        txCHSemanal.Caption = ""

        oHorarioP = oCadCPess.BuscaHorario(pCodHorario)

        With oHorarioP
            lblHorar.Caption = .Descricao
            lblGrupo.Caption = .CodGrupo
            lblDescGrupo.Caption = CR77Lib.oModObj.CR_f76GetNomeGrupoHorario(CR77Lib.P_EmpHorar, lblGrupo.Caption)
            ' The hour totals use the mask "#,##0.00", so 1234.5 shows as 1,234.50.
            txCHMensal.Caption = VBLibrary.VB6Methods.Format6(CR77Lib.oLib.CR_fFormataValor(.CHMensal), "#,##0.00", 0, 0)
            txCHSemanal.Caption = VBLibrary.VB6Methods.Format6(CR77Lib.oLib.CR_fFormataValor(.CHSemanal), "#,##0.00", 0, 0)
        End With

        fJornada = False

        With oCHor
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BDConexao)
            .Carrega(CR77Lib.P_EmpHorar, oHorarioP.CodHorario, "")
            If .Horarios IsNot Nothing Then
                oHorario = .Item(1)
                chkTurnoUnico.Value = oHorario.TurnoUnico
                ' The daily hours are converted by ConvInt2QH before the same mask is applied.
                lblCHDia.Caption = VBLibrary.VB6Methods.Format6(oCHor.ConvInt2QH(oHorario.CHDiaria), "#,##0.00", 0, 0)
                chkCompensatoria.Value = oHorario.Compensatoria
                lblTipoCiclo.Caption = .GetTipoCiclo(oHorario.TipoCiclo)
                chkIntervPreAssinalado.Value = oHorario.IntervPreAssinalado
                fJornada = True
            End If

        End With

GoExit:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub

TrapErro:

        Dim lErr As Short

        ' Errors are shown with type 0 and the cursor is restored through GoExit.
        lErr = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 0, "Busca Horário", 0)

        Resume GoExit
        Resume

    End Sub

    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        Select Case Indice
            Case 1 'Códigos das escalas
                If Status Then
                    txCodEscala.Text = PL1.Retorno1
                Else
                    ' A cancelled pick clears the scale code, and txCodEscala_Change then switches
                    ' the toolbar.
                    txCodEscala.Text = ""
                End If
        End Select

    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

        Call CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, OndeOcorreu, Tipo)
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow

    End Sub

    Private Sub txCodEscala_Change() Handles txCodEscala.Change
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("0001100")
        End If
    End Sub

    Private Sub txCodHorario_Change() Handles txCodHorario.Change
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("0001100")
        End If
    End Sub

    Private Sub txCracha_KeyPress(ByRef KeyAscii As Short) Handles txCracha.KeyPress
        ' KeyAscii 13, the Enter key, runs the badge search.
        If KeyAscii = 13 Then
            cmdBuscaCracha_Click()
        End If
    End Sub

End Class
