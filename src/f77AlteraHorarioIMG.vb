' Form for changing one person's horario, either as two history records or as one schedule-detail
' row per day. The caller sets the write-only properties and then calls Exibe, which shows the
' form and opens the horario pick list. Picking an entry fills the code and description and checks
' its jornada through fBuscaJornada. The SALVA toolbar button writes the records, and mTipoHorario
' chooses which kind. The fLoading flag stops the Change handlers from switching the toolbar state
' while Exibe fills the fields.
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6Support
Imports VBLibrary.VB6VariantMethods

Friend Class f77AlteraHorarioIMG
    Inherits VBLibrary.VB6Form

    Public Event Alterou(ByVal pCodHorario As String, ByVal pDescricao As String)

    Private oCadCPess As New o77CadPessoa

    ''' <summary>
    ''' True only while Exibe fills the fields, so the Change handlers do not switch the toolbar
    ''' state during setup.
    ''' </summary>
    Private fLoading As Boolean
    ''' <summary>
    ''' Result of the last fBuscaJornada call, which is True when the chosen code has at least one
    ''' horario record.
    ''' </summary>
    Private fJornada As Boolean
    Private mMatricula As Integer
    Private mIUP As Integer
    Private mNome As String = ""
    Private mData As String = ""

    Private mCodHorario As String = ""
    Private mDescricao As String = ""
    Private sUsrPrivInd As String = ""
    Private mCompet As String = ""
    Private mCracha As String = ""
    ''' <summary>
    ''' Chooses the save path: 0 writes a pair of history records, and any other value writes one
    ''' schedule-detail row per day.
    ''' </summary>
    Private mTipoHorario As Short

    ''' <summary>
    ''' One instance is reused for every day of the save loop, and its fields are overwritten on
    ''' each pass before Inclui.
    ''' </summary>
    Private oEscDet As New o77EscDetalheNew
    Private oCadEscDet As New o77CadEscDetalheNew

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        MyBase.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' These write-only values must be set before Exibe. Matricula and Nome go to the status bar,
    ''' Data seeds both dates, CodHorario is the horario restored on the return date, and Compet and
    ''' Cracha drive the per-day path and the recalculation.
    ''' </summary>
    Public WriteOnly Property Matricula() As Integer
        Set(ByVal Value As Integer)
            mMatricula = Value
        End Set
    End Property
    Public WriteOnly Property IUP() As Integer
        Set(ByVal Value As Integer)
            mIUP = Value
        End Set
    End Property
    Public WriteOnly Property Nome() As String
        Set(ByVal Value As String)
            mNome = Value
        End Set
    End Property
    Public WriteOnly Property Data() As String
        Set(ByVal Value As String)
            mData = Value
        End Set
    End Property
    Public WriteOnly Property Compet() As String
        Set(ByVal Value As String)
            mCompet = Value
        End Set
    End Property
    Public WriteOnly Property Cracha() As String
        Set(ByVal Value As String)
            mCracha = Value
        End Set
    End Property
    Public WriteOnly Property CodHorario() As String
        Set(ByVal Value As String)
            mCodHorario = Value
        End Set
    End Property
    Public WriteOnly Property Descricao() As String
        Set(ByVal Value As String)
            mDescricao = Value
        End Set
    End Property
    Public WriteOnly Property TipoHorario() As Short
        Set(ByVal Value As Short)
            mTipoHorario = Value
        End Set
    End Property

    Private Sub cmdPList_Click() Handles cmdPlist.Click
        Dim Filtro As String

        ' The join keeps only horarios that have a CPA_HORARIO row with TipoCiclo 0, belong to
        ' company P_EmpHorar and are enabled (Habilitado 0 or null).
        Filtro = "RGL_HORARIO R, CPA_HORARIO C WHERE C.CodEmpHorario = R.CodEmpresa "

        PL1.Indice = 1
        PL1.Tipo = CType(0, CRPLst80.crEnumTipoPickList)
        PL1.Titulo = "Horários"
        PL1.TituloCol1 = "Código"
        PL1.TituloCol2 = "Descrição Horário"
        PL1.TituloCol3 = "Grupo"
        PL1.TituloCol4 = "Regime Revezamento"
        PL1.Campo1 = "R.CodHorario"
        PL1.Campo2 = "R.Descricao"
        PL1.Campo3 = "R.CodGrupo"
        PL1.Campo4 = "R.RegRevezamento"
        Filtro = Filtro & " and C.CodHorario = R.CodHorario and C.TipoCiclo=0"
        Filtro = Filtro & " and R.CodEmpresa='" & CR77Lib.P_EmpHorar & "' AND (R.Habilitado = 0 OR R.Habilitado Is Null)"
        PL1.Sql = Filtro

        ' Numeric codes are cast before sorting so that "2" comes before "10". The cast syntax
        ' depends on BDClasse: 0 uses Val, 2 to 4 use CAST, and 1 or any other value uses
        ' TO_NUMBER. Without this option the codes sort as text.
        If CR77Lib.oModObj.CR_f76CodHorarioNumerico Then
            If HSIS.BDClasse = 0 Then
                PL1.SqlOrdCod = "ORDER BY Val(R.CodHorario) ASC"
            ElseIf HSIS.BDClasse = 1 Then
                PL1.SqlOrdCod = "ORDER BY TO_NUMBER(R.CodHorario) ASC"
            ElseIf HSIS.BDClasse = 2 Or HSIS.BDClasse = 3 Or HSIS.BDClasse = 4 Then
                PL1.SqlOrdCod = "ORDER BY Cast(R.CodHorario as int) ASC"
            Else
                PL1.SqlOrdCod = "ORDER BY TO_NUMBER(R.CodHorario) ASC"
            End If
        Else
            PL1.SqlOrdCod = "ORDER BY R.CodHorario ASC"
        End If

        PL1.SqlOrdAlfa = "R.Descricao ASC"
        PL1.Ativa()
    End Sub

    Private Sub CRDater1_Click() Handles CRDater1.Click
       txDataAlteracao.Text = CRDater1.Data
    End Sub

    Private Sub CRDater2_Click() Handles CRDater2.Click
        txDataRetorno.Text = CRDater2.Data
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error GoTo Trata_Erro

        Dim oCadHist As New CtrPto.o77CadHistoricoHorario
        Dim oHist As New CtrPto.o77HistoricoHorario
        Dim dDataIni As Date
        Dim dDataFin As Date
        Dim lUpdate As Double
        Dim oPeriodo As New CtrPto.o77Periodo

        Select Case Button.Key
            Case "SAI"
                Unload6(Me)
                Exit Sub
            Case "SALVA"
                    ' The privilege index comes from Form_Load, and the save stops here without a
                    ' message when the check fails.
                    If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CType(2, CRSegMgr80.crEnumPrivilegios), 0) Then Exit Sub
                    If txCodHorario.Text = "" Then
                        Call CR77Lib.oErr.CR_Msg(13, 16, "Crítica")
                        Exit Sub
                    End If
                    If CRLib80.CRBiblioteca.GetTextBoxValue(txDataAlteracao) = "" Then
                        Call CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
                        Exit Sub
                    End If
                    If CRLib80.CRBiblioteca.GetTextBoxValue(txDataRetorno) = "" Then
                        Call CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
                        Exit Sub
                    End If

                    ' Example for type 0: with alteration 10/03 and return 10/03, the return date
                    ' becomes 11/03. The first Inclui then records the picked code from 10/03, and
                    ' the second records mCodHorario from 11/03 with an empty observation.
                    If mTipoHorario = 0 Then
                        If txDataAlteracao.Text = txDataRetorno.Text Then
                            txDataRetorno.Text = DateAdd6("d", 1, Format6(txDataRetorno.FormattedText, "dd/mm/yyyy", 0, 0))
                        End If
                        With oHist
                            .CodPessoa = mIUP
                            .CodHorario = txCodHorario.Text
                            .DataAlteracao = Format6(txDataAlteracao.FormattedText, "dd/mm/yyyy", 0, 0)
                            .Observacao = txObservacao.Text
                            .TipoHorario = 0
                        End With
                        With oCadHist
                            .BDClasse = HSIS.BDClasse
                            CR77LibLogin.SetaConexao(.BDConexao)
                            .Inclui(oHist)
                        End With

                        With oHist
                            .CodPessoa = mIUP
                            .CodHorario = mCodHorario
                            .DataAlteracao = Format6(txDataRetorno.FormattedText, "dd/mm/yyyy", 0, 0)
                            .Observacao = ""
                            .TipoHorario = 0
                        End With
                        With oCadHist
                            .BDClasse = HSIS.BDClasse
                            CR77LibLogin.SetaConexao(.BDConexao)
                            .Inclui(oHist)
                        End With
                    Else
                        ' The period comes from mCompet and the closing day. Only the return date
                        ' is checked against its end date, and the alteration date is not checked
                        ' against the start.
                        Call oPeriodo.Monta(mCompet, L_LIB.oRegParam.DiaFechamPonto)
                        dDataFin = oPeriodo.DataTermino

                        'Data Retorno deve estar dentro da competência atual
                        If CDate6(txDataRetorno.FormattedText) > CDate6(dDataFin) Then
                            MsgBox6("Data Retorno deve estar dentro da competência atual", MsgBoxStyle.Information, "AVISO")
                            Exit Sub
                        End If

                        ' Dates become doubles where 1.0 is one day, so the loop adds one row per
                        ' day, both ends included. For 05 to 07 it writes three rows. If the
                        ' alteration date is after the return date, the loop writes none.
                        For lUpdate = DateToDouble6(CDate6(txDataAlteracao.FormattedText)) To DateToDouble6(CDate6(txDataRetorno.FormattedText))
                            dDataIni = DoubleToDate6(lUpdate)
                            With oEscDet
                                .CodEmpresa = HSIS.CodEmpresa
                                .Competencia = mCompet
                                .CodHorario = txCodHorario.Text
                                .Cracha = mCracha
                                .DataEscalada = dDataIni
                                .Cumprida = 0
                            End With
                            ' oCadEscDet got its BDClasse and connection in Form_Load, so
                            ' Form_Load must have run before this Inclui.
                            oCadEscDet.CodEmpresa = HSIS.CodEmpresa
                            oCadEscDet.Inclui(oEscDet)
                        Next
                    End If

                    ' Recalculation fills f77ProcessaMarcacaoNew for this single person by giving
                    ' the same Cracha as start and end. It clears three options, runs the
                    ' processing, unloads that form and then reruns the search on
                    ' f77ImgCartaoPonto.
                    If chkCalcula.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                        f77ProcessaMarcacaoNew.txCompetencia.Text = mCompet
                        ' The LostFocus handler is called right after the competencia is set, so
                        ' that form runs its own competencia handling before the crachas and
                        ' options are filled.
                        Call f77ProcessaMarcacaoNew.txCompetencia_LostFocus()
                        f77ProcessaMarcacaoNew.txCrachaI.Text = mCracha
                        f77ProcessaMarcacaoNew.txCrachaF.Text = mCracha
                        f77ProcessaMarcacaoNew.chkDesconsideradas.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
                        f77ProcessaMarcacaoNew.chkDesfazerAbonos.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
                        f77ProcessaMarcacaoNew.chkDesfazerDigitadas.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
                        Call f77ProcessaMarcacaoNew.cmdProcessa_Click()
                        Unload6(f77ProcessaMarcacaoNew)
                        Call f77ImgCartaoPonto.cmdBusca_Click()
                    End If

            ' Cancel clears only the observation and resets the toolbar. The code and dates stay,
            ' and the form stays open.
            Case "CANCELA"
                    txObservacao.Text = ""
                    CRTBAR1.CR_SetBarra("000220")
                    Exit Sub
        End Select

        ' Only a save that reaches its end unloads the form here. A failed validation exits
        ' earlier and leaves the form open.
        Unload6(Me)
        Exit Sub
Trata_Err:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub
' Any runtime error is shown to the user, and control then resumes at Trata_Err, which restores
' the cursor and leaves without unloading.
Trata_Erro:
        Call CR77Lib.CR_s77ExibeMsg(Err, "Operação")
        Resume Trata_Err
        Resume
    End Sub

    Public Sub Exibe()


        ' The toolbar starts in the "000220" state, the same one that CANCELA and a failed jornada
        ' check restore.
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_PermiteSelecao = False
        CRTBAR1.CR_SetBarra("000220")
        stBar.Panels(1).Text = mMatricula
        stBar.Panels(2).Text = mNome
        ' While the flag is set, filling the two date boxes below does not switch the toolbar
        ' through their Change handlers.
        fLoading = True

        txDataAlteracao.Text = Format6(mData, "dd/mm/yyyy", 0, 0)
        txDataRetorno.Text = Format6(mData, "dd/mm/yyyy", 0, 0)

        Show(0, Nothing)
        ' The pick list opens as soon as the form is shown, so the user picks a horario first.
        Call cmdPList_Click()

        fLoading = False
    End Sub
    Private Sub sSetaHorario()
        txCodHorario.Text = mCodHorario
        lblHorario.Caption = mDescricao
        fJornada = fBuscaJornada()
        If Not fJornada Then
            txObservacao.Enabled = False
            cmdPlist.Enabled = False
        End If
    End Sub
    Private Sub Form_Load() Handles MyBase.Load
        Call CR77Lib.setaHelpContextID(Me)

        Icon = CR77LibView.FMDI.Icon
        'NOVA FUNCAO PARASETAR A POSICAO DOS LEFTS NOS CETROS(molduras)
        Call CR77Lib.CR_s77SetLeftPos(Me, 0)

        'Privilégio do usuário na tabela RG_UsrResource
        sUsrPrivInd = A_Priv.CadColab
        lblHorario.Caption = ""

        With PL1
            ' PL1 and both registration objects get the same BDClasse and connection here, so this
            ' must run before any pick list query or save.
            CR77LibLogin.SetaConexao(.DBConexao)
            .DBClasse = HSIS.BDClasse
        End With
        With oCadCPess
            .BDClasse = HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BDConexao)
        End With
        With oCadEscDet
            .BDClasse = HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BDConexao)
        End With
    End Sub
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next

        'NOVA FUNÇÃO
        CR77Lib.CR_s77SetLeftPos(Me, 1)

        oCadCPess = Nothing
    End Sub


    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        ' Status is True only when an entry was picked. The toolbar switches to "000110" and then
        ' returns to "000220" if the code has no jornada, so save stays tied to a valid horario.
        If Status Then
            CRTBAR1.CR_SetBarra("000110")
            txCodHorario.Text = PL1.Retorno1
            lblHorario.Caption = PL1.Retorno2
            fJornada = fBuscaJornada()

            If Not fJornada Then
                CR77Lib.oErr.CR_ExibeErros(956, "", 16, "Crítica", 1)
                CRTBAR1.CR_SetBarra("000220")
            End If
        End If
        ' The cursor is reset whether or not an entry was picked.
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

        ' Pick-list errors are passed on with their own code, description, location and type, and
        ' the return value is not used.
        Dim liRetorno As Short = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, OndeOcorreu, Tipo)
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
    End Sub

    Private Function fBuscaJornada() As Boolean
        On Error GoTo Trata_Erro

        Dim oHorario As New CtrPto.o77CadHorario
        Dim oJornada As o77Horario

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        ' The default False and the cleared labels remain the result when nothing is found or an
        ' error jumps to Trata_Erro.
        fBuscaJornada = False
        lblCHDia.Caption = ""
        lblDRSemanal.Caption = ""

        With oHorario
            .BDClasse = HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BDConexao)
        End With

        With oHorario
            ' The load is filtered by company P_EmpHorar and the code typed in txCodHorario.
            Call .Carrega(P_EmpHorar, txCodHorario.Text, "")
            If Not .Horarios Is Nothing Then
                If .Horarios.Count > 0 Then
                    ' Only the first loaded horario is used. Its daily hours and weekly rest go
                    ' through ConvInt2QH and are shown with two decimals.
                    oJornada = oHorario(1)
                    lblCHDia.Caption = Format6(oHorario.ConvInt2QH(oJornada.CHDiaria), "##0.00", 0, 0)
                    lblDRSemanal.Caption = Format6(oHorario.ConvInt2QH(oJornada.RepousoSemanal), "##0.00", 0, 0)
                    fBuscaJornada = True
                End If
            End If
        End With

' Both the normal path and the error path end here, so the hourglass set at the start is always
' cleared.
Trata_Err:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Function
Trata_Erro:
        Call CR77Lib.CR_s77ExibeMsg(Err, "Busca Jornada")
        Resume Trata_Err
        Resume
    End Function

    ''' <summary>
    ''' A user edit switches the toolbar to "000110", but fLoading blocks this while Exibe fills the
    ''' form.
    ''' </summary>
    Private Sub txCodHorario_Change() Handles txCodHorario.Change
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("000110")
        End If
    End Sub

    ''' <summary>
    ''' A date picked through CRDater1 also comes through here, because that handler writes into
    ''' this text box.
    ''' </summary>
    Private Sub txDataAlteracao_Change() Handles txDataAlteracao.Change
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("000110")
        End If
    End Sub

    ''' <summary>
    ''' An edit to the observation alone is enough to switch the toolbar to the save state.
    ''' </summary>
    Private Sub txObservacao_Change() Handles txObservacao.Change
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("000110")
        End If
    End Sub
End Class
