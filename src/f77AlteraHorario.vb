''' <summary>
''' Lets the user switch a person's schedule code from a given date, with an optional return to the
''' former schedule. The caller sets the write-only properties and then calls Exibe. Exibe loads the
''' current schedule through sSetaHorario and shows the form without blocking. A schedule is picked
''' through PL1, whose Change handler copies the code and description and uses fBuscaJornada to
''' confirm a workload record exists. Saving writes one or two history records through oCadCPess,
''' raises Alterou and closes the form. The fLoading flag keeps the form's own value changes from
''' counting as user edits.
''' </summary>
Friend Class f77AlteraHorario
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Raised after a successful save with the new code and the description shown in lblHorario, so
    ''' the caller can refresh its own display.
    ''' </summary>
    Public Event Alterou(ByVal pCodHorario As String, ByVal pDescricao As String)

    ''' <summary>
    ''' Its connection is set in Form_Load, it writes both history records on save, and it is
    ''' released in Form_Unload.
    ''' </summary>
    Private oCadCPess As New o77CadPessoa

    ''' <summary>
    ''' True only while Exibe writes the default date, so the Change handlers leave the toolbar
    ''' alone.
    ''' </summary>
    Private fLoading As Boolean
    ''' <summary>
    ''' Result of the last fBuscaJornada call; it stays False when no schedule row matches the code
    ''' in txCodHorario.
    ''' </summary>
    Private fJornada As Boolean
    Private mMatricula As Integer
    ''' <summary>
    ''' Used as CodPessoa in history records and in the future-history search, while mMatricula is
    ''' only displayed.
    ''' </summary>
    Private mIUP As Integer
    Private mNome As String = ""
    ''' <summary>
    ''' Schedule in effect when the form opened; Cancel restores it, and it is saved as the return
    ''' schedule when a return date is given.
    ''' </summary>
    Private mCodHorario As String = ""
    Private mDescricao As String = ""
    ''' <summary>
    ''' Filled in Form_Load and checked against the change privilege before saving.
    ''' </summary>
    Private sUsrPrivInd As String = ""

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        Me.ObjectIsInitializing = False
    End Sub

    Public WriteOnly Property Matricula() As Integer
        Set(ByVal value As Integer)
            mMatricula = value
        End Set
    End Property

    Public WriteOnly Property IUP() As Integer
        Set(ByVal value As Integer)
            mIUP = value
        End Set
    End Property

    Public WriteOnly Property Nome() As String
        Set(ByVal value As String)
            mNome = value
        End Set
    End Property

    Public WriteOnly Property CodHorario() As String
        Set(ByVal value As String)
            mCodHorario = value
        End Set
    End Property

    Public WriteOnly Property Descricao() As String
        Set(ByVal value As String)
            mDescricao = value
        End Set
    End Property

    Private Sub cmdPList_Click() Handles cmdPlist.Click

        PL1.Indice = 1
        PL1.Tipo = CRPLst80.crEnumTipoPickList.crPLTabela
        PL1.Titulo = "Horários"
        PL1.TituloCol1 = "Código"
        PL1.TituloCol2 = "Descrição Horário"
        PL1.TituloCol3 = "Grupo"
        PL1.TituloCol4 = "Regime Revezamento"

        PL1.Campo1 = "CodHorario"
        PL1.Campo2 = "Descricao"
        PL1.Campo3 = "CodGrupo"
        PL1.Campo4 = "RegRevezamento"

        ' Lists only schedules of the company in P_EmpHorar whose Habilitado is 0 or null; single
        ' quotes in the company code are doubled so the literal stays valid SQL.
        PL1.Sql = "RGL_HORARIO" & " WHERE CodEmpresa='" & Replace(P_EmpHorar, "'", "''") & "' AND (Habilitado = 0 OR Habilitado Is Null)"

        ' With numeric codes, ordering must be numeric so "10" sorts after "9"; the cast syntax
        ' follows the database class, e.g. TO_NUMBER for class 1 and unknown classes, Cast as int
        ' for 2 to 4.
        If oModObj.CR_f76CodHorarioNumerico() Then
            Select Case HSIS.BDClasse
                Case 0
                    PL1.SqlOrdCod = "ORDER BY Val(CodHorario) ASC"
                Case 1
                    PL1.SqlOrdCod = "ORDER BY TO_NUMBER(CodHorario) ASC"
                Case 2, 3, 4
                    PL1.SqlOrdCod = "ORDER BY Cast(CodHorario as int) ASC"
                Case Else
                    PL1.SqlOrdCod = "ORDER BY TO_NUMBER(CodHorario) ASC"
            End Select
        Else
            PL1.SqlOrdCod = "ORDER BY CodHorario ASC"
        End If

        PL1.SqlOrdAlfa = "Descricao ASC"
        PL1.Ativa()

    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado

        ' Any error shows a message and resumes at trata_saida, which restores the arrow pointer.
        On Error GoTo trata_erro

        Dim oConsultaHistHorario As New o77HistoricoHorario
        Dim oCadHistHorario As New o77CadHistoricoHorario

        Select Case Button.Key

            Case Is = "SAI"
                Unload6(Me)
                Exit Sub

            Case Is = "SALVA"

                ' Saving continues only when the privilege check returns True.
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivAlteracao, 0) Then Exit Sub

                ' Code and change date are both required; each missing value shows its own message
                ' and stops before anything is written.
                If txCodHorario.Text = "" Then
                    oErr.CR_Msg(13, vbCritical, "Crítica")
                    Exit Sub
                End If

                If CRLib80.CRBiblioteca.GetTextBoxValue(txDataAlteracao) = "" Then
                    oErr.CR_Msg(22, vbCritical, "Crítica")
                    Exit Sub
                End If

                If CRLib80.CRBiblioteca.GetTextBoxValue(txDataRetorno) <> "" Then

                End If

                ' First record: the new code, effective from the change date, with the observation
                ' text.
                With oConsultaHistHorario
                    .CodPessoa = mIUP
                    .CodHorario = txCodHorario.Text
                    .DataAlteracao = Format6(txDataAlteracao.FormattedText, "dd/mm/yyyy", 0, 0)
                    .Observacao = txObservacao.Text
                End With

                ' Grava Histórico Horário com data alteração
                oCadCPess.AlteraHorario(oConsultaHistHorario)

                Dim fExisteHistFuturo As Boolean

                With oCadHistHorario
                    fExisteHistFuturo = False
                    .BDClasse = HSIS.BDClasse
                    .BDConexao = HSIS.BDConexao
                    ' Searched with the same change date; a True result only triggers a warning
                    ' after saving and does not undo the save.
                    If .PesquisaFutura(mIUP, Format6(txDataAlteracao.FormattedText, "dd/mm/yyyy", 0, 0)) Then
                        fExisteHistFuturo = True
                    End If
                End With

                ' grava Histórico retornando horário antigo se existir data de retorno
                If oModObj.GetTextBoxValue(txDataRetorno) <> "" Then
                    ' Same object reused for a second record holding the original mCodHorario from
                    ' the return date with no observation; e.g. changing A to B with a return date
                    ' yields B from the change date and A again from the return date.
                    With oConsultaHistHorario
                        .CodPessoa = mIUP
                        .CodHorario = mCodHorario
                        .DataAlteracao = Format6(txDataRetorno.FormattedText, "dd/mm/yyyy", 0, 0)
                        .Observacao = ""
                    End With
                    oCadCPess.AlteraHorario(oConsultaHistHorario)
                End If

                ' Raised before the warning and unload, so listeners get the change even when the
                ' warning follows.
                RaiseEvent Alterou(txCodHorario.Text, lblHorario.Caption)

                If fExisteHistFuturo Then
                    Call MsgBox6("Existem registros de históricos de horários com datas superiores a da alteração." & vbNewLine & _
                    "Revise o cadastro de histórico de horários.", MsgBoxStyle.Information, "AVISO")
                End If

                Unload6(Me)
                Exit Sub

            Case Is = "CANCELA"

                ' Cancel restores the original code and description and clears the observation but
                ' leaves the date as it is.
                sSetaHorario()
                txObservacao.Text = ""
                CRTBAR1.CR_SetBarra("000220")

        End Select

trata_saida:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub

trata_erro:
        Call CR_s77ExibeMsg(Err, "Operação")
        Resume trata_saida
        Resume

    End Sub

    ''' <summary>
    ''' The write-only properties must be set before this call, since sSetaHorario reads mCodHorario
    ''' and mDescricao.
    ''' </summary>
    Public Sub Exibe()

        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_PermiteSelecao = False
        CRTBAR1.CR_SetBarra("000220")
        stBar.Panels(1).Text = mMatricula
        stBar.Panels(2).Text = mNome

        sSetaHorario()

        ' Brackets the default-date assignment and Show so the resulting Change event does not
        ' switch the toolbar state.
        fLoading = True
        txDataAlteracao.Text = Format6(Now, "dd/mm/yyyy", 0, 0)
        Me.Show(VBLibrary.VBRUN.FormShowConstants.vbModeless, Nothing)
        fLoading = False

    End Sub

    Private Sub sSetaHorario()

        txCodHorario.Text = mCodHorario
        lblHorario.Caption = mDescricao
        fJornada = fBuscaJornada()

        ' With no workload for the current schedule, the observation box and picker are disabled.
        If fJornada = False Then
            txObservacao.Enabled = False
            cmdPlist.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Connections for PL1 and oCadCPess are set here, so the picker and the save both depend on
    ''' Load having run.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load

        Call setaHelpContextID(Me)

        Me.Icon = FMDI.Icon
        CR_s77SetLeftPos(Me, 0)

        sUsrPrivInd = L_LIB.A_Priv.CadColab

        lblHorario.Caption = ""

        With PL1
            Call SetaConexao(.DBConexao)
            .DBClasse = HSIS.BDClasse
        End With

        With oCadCPess
            .BDClasse = HSIS.BDClasse
            Call SetaConexao(.BDConexao)
        End With

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        'Obrigatório !!!!!!!!!!
        On Error Resume Next
        Call CR_s77SetLeftPos(Me, 1)
        oCadCPess = Nothing
    End Sub

    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        ' A False status leaves the fields untouched. If the picked schedule has no workload,
        ' error 956 is shown and the toolbar reset, but the picked code stays in the text box.
        If Status Then
            CRTBAR1.CR_SetBarra("000110")

            txCodHorario.Text = PL1.Retorno1
            lblHorario.Caption = PL1.Retorno2
            fJornada = fBuscaJornada()

            If fJornada = False Then
                oErr.CR_ExibeErros(956, "", 16, "Crítica", 1)
                CRTBAR1.CR_SetBarra("000220")
            End If
        End If

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow

    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

        Dim iRet As Short

        ' Forwards picker errors to the shared error display, then restores the pointer.
        iRet = oErr.CR_ExibeErros(CodErro, Descricao, 16, OndeOcorreu, Tipo)
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow

    End Sub

    ''' <summary>
    ''' Loads the current company's schedule for the code in txCodHorario; the labels are cleared
    ''' and the result set False first, so a failed or erroring lookup leaves both blank and returns
    ''' False.
    ''' </summary>
    Private Function fBuscaJornada() As Boolean
        'Verifica se existe jornada cadastrada

        On Error GoTo trata_erro

        Dim oCadHorario As New o77CadHorario
        Dim oHorario As o77Horario

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        fBuscaJornada = False
        lblCHDia.Caption = ""
        lblDRSemanal.Caption = ""

        With oCadHorario
            .BDClasse = HSIS.BDClasse
            Call SetaConexao(.BDConexao)
            .Carrega(P_EmpHorar, txCodHorario.Text, "")
            If Not .Horarios Is Nothing Then
                If .Horarios.Count > 0 Then
                    ' Only the first row is used even if more come back; its daily hours and
                    ' weekly rest go through ConvInt2QH and are shown in "##0.00" form.
                    oHorario = oCadHorario(1)
                    lblCHDia.Caption = Format6(.ConvInt2QH(oHorario.CHDiaria), "##0.00", 0, 0)
                    lblDRSemanal.Caption = Format6(.ConvInt2QH(oHorario.RepousoSemanal), "##0.00", 0, 0)
                    fBuscaJornada = True
                End If
            End If

        End With

trata_saida:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Function

trata_erro:
        Call CR_s77ExibeMsg(Err, "Busca Jornada")
        Resume trata_saida
        Resume

    End Function

    ''' <summary>
    ''' A user edit to the date or the observation puts the toolbar in the edited state.
    ''' </summary>
    Private Sub txDataAlteracao_Change() Handles txDataAlteracao.Change

        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBarra("000110")

    End Sub

    Private Sub txObservacao_Change() Handles txObservacao.Change
        If fLoading Then Exit Sub

        CRTBAR1.CR_SetBarra("000110")
    End Sub

End Class
