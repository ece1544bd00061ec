' Implements the detail screen of a work schedule for one competence period: a grid of employees
' with scheduled days, plus a row of day check boxes, each with a schedule legend label, for
' editing one employee at a time. The caller sets the write-only properties and then calls Exibe,
' which formats the headers and fills the grid from oCadEscDet. Clicking a grid row stores the
' badge in lCracha, which the toolbar actions then act on: edit reloads the days from the
' database, save deletes and re-inserts the period's days, and delete removes them. The flag
' fLoading is raised while code fills controls, so check box events raised by the loading are
' ignored. On unload, a changed schedule can trigger reprocessing of that employee's clock
' records.
Imports ADODB
Imports CRLib80.CRLibConst
Imports CRErro80.ErrorSet
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6VariantMethods

Partial Friend Class f77CadEscDetalheNew
    Inherits VBLibrary.VB6Form

    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents lblPessoa As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents lblTitulo As VBLibrary.VB6Label
    ''' <summary>
    ''' People grid: column 0 holds the badge, which grGrid_Click reads, and column 1 holds the
    ''' name.
    ''' </summary>
    Public WithEvents grGrid As VBLibrary.VB6MSFlexGrid

    ''' <summary>
    ''' Badge the form was opened for; when set, sCarregaGrade preselects it and Form_Unload may
    ''' offer reprocessing for it.
    ''' </summary>
    WriteOnly Property Cracha() As String
        Set(ByVal Value As String)
            mCracha = Value
        End Set
    End Property

    WriteOnly Property Competencia() As Integer
        Set(ByVal Value As Integer)
            mCompetencia = Value
        End Set
    End Property

    ''' <summary>
    ''' A non-empty value makes sCarregaGrade load by this scale and take names from the details
    ''' instead of looking each one up.
    ''' </summary>
    WriteOnly Property CodEscala() As String
        Set(ByVal Value As String)
            mCodEscala = Value
        End Set
    End Property

    WriteOnly Property Descricao() As String
        Set(ByVal Value As String)
            mDescricao = Value
        End Set
    End Property


    ''' <summary>
    ''' Stored already formatted as dd/mm/yyyy so it can be concatenated straight into the period
    ''' label; DataTermino does the same.
    ''' </summary>
    WriteOnly Property DataInicio() As String
        Set(ByVal Value As String)
            mDataInicio = Format6(Value, "dd/mm/yyyy", 0, 0)
        End Set
    End Property


    WriteOnly Property DataTermino() As String
        Set(ByVal Value As String)
            mDataTermino = Format6(Value, "dd/mm/yyyy", 0, 0)
        End Set
    End Property

    WriteOnly Property CodGrupo() As String
        Set(ByVal Value As String)
            mCodGrupo = Value
        End Set
    End Property

    WriteOnly Property CodHorario() As String
        Set(ByVal Value As String)
            mCodHorario = Value
        End Set
    End Property

    Sub MostraTituloTBar(ByVal Mostra As Boolean)
        CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub

    ''' <summary>
    ''' Must run after the properties are set, since every label and the grid load read the m-fields
    ''' filled by them.
    ''' </summary>
    Sub Exibe()
        'Exibe Form

        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("1222221")

        ' The integer competence is split by the mask, so 200703 would show as 2007/03.
        lblEscala.Caption = Format6(mCompetencia, "####\/0#", 0, 0)

        ' If returns an empty string when the description was never set.
        lblLotacao.Caption = If(mDescricao, "")

        lblPeriodo.Caption = "Período: " & mDataInicio & " a " & mDataTermino

        sMarcaEscala()
        sBuscaCores()

        'Configura Grid Pessoas
        With grGrid
            .Cols = 2
            .Row = 0

            .Col = 0
            .ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(0) = 1500
            .Text = "Crachá"

            .Col = 1
            .ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            ' Column 1 takes the rest of the grid width, leaving 500 units beyond the 1500 already
            ' used by column 0.
            .ColWidth(1) = .Width - 2000
            .Text = "Nome"

        End With

        ' Runs only after the header row exists, because it starts filling at row 1 and keeps row
        ' 0.
        sCarregaGrade()

        Me.Show(0, Nothing)
    End Sub


    ''' <summary>
    ''' Raised for both user clicks and programmatic value changes, hence the fLoading guard.
    ''' </summary>
    Private Sub chkDia_Click(ByRef Index As Short)
        'Para o primeiro click do usuário, habilita edição

        If fLoading = True Then
            Exit Sub
        End If

        ' Any real change by the user puts the toolbar into its editing state.
        CRTBAR1.CR_SetBarra("2221120")


        ' Unchecking a day drops its schedule legend, so a day without a check never keeps a
        ' schedule on screen.
        If chkDia(Index).Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then
            lblHorario(Index).Caption = ""
        End If


    End Sub


    Private Sub cmdCracha_Click() Handles cmdCracha.Click
        Dim sSql As String

        ' Only the FROM and WHERE part is built here; the picklist adds its own column list and
        ' one of the two ORDER BY clauses. Single quotes in the company code are doubled so the
        ' value stays inside its literal.
        sSql = "CPA_PESSOA,PESSOA_FUNC,PESSOA_FIS_FUNC,MATRICULA_EXTERNA " & _
            " WHERE CodPessoa=pfuCodPessoa AND CodPessoa=pffCodPessoa AND CodPessoa=mteCodPessoa" & _
            " AND TipoHorario=1 AND mteultsituacao<>'3' AND cracha <>'0' AND mteCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"

        With PL1
            .Indice = 0
            .Tipo = L_PickListChar
            .Titulo = "Crachás"
            .Campo1 = "Cracha"
            .Campo2 = "mteNomeExtenso"

            .Sql = sSql
            .SqlOrdCod = "ORDER BY Cracha ASC"
            .SqlOrdAlfa = "ORDER BY mteNomeExtenso ASC"

        End With

        PL1.Ativa()

    End Sub
  
    ''' <summary>
    ''' Dispatches on the button key; every branch either exits early or falls to TB_Saida, which
    ''' restores the normal mouse pointer.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado 'ToolbarClicked
        Dim lAux As Integer
        Dim i As Short
        Dim sHorario As String
        Dim fHorarioOK As Boolean
        Dim sDataEscala As String


        ' Any runtime error in a branch shows a message and ends at TB_Saida, so the hourglass set
        ' by SALVA is always reset.
        On Error GoTo TB_Error

        sHorario = ""
        sDataEscala = ""

        Select Case Button.Key

            Case "SAI" 'Sair

                Unload6(Me)
                Exit Sub

            Case "EDITA" 'Permite edição

                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, PrivEdita, 0) Then
                    Exit Sub
                End If

                ' Clearing fInclusao marks the frame as editing an existing employee rather than
                ' adding one.
                fInclusao = False

                frEscala.Enabled = True
                frEscala.Caption = "Edição"

                cmdCracha.Enabled = False

                ' Fills the day boxes from the database for the badge currently in lCracha.
                sCarregaObjeto()

                CRTBAR1.CR_SetBarra("2112110")


            Case "INCLUI" 'Inclusão de um item

                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, PrivEdita, 0) Then
                    Exit Sub
                End If

                ' Clears the days first so a new inclusion does not inherit the previously shown
                ' employee's schedule.
                sLimpaTela()

                fInclusao = True


                CRTBAR1.CR_SetBarra("2222120")

                frEscala.Enabled = True
                frEscala.Caption = "Inclusão"

                cmdCracha.Enabled = True

                ' Opens the badge picklist right away, since an inclusion cannot proceed without
                ' choosing an employee.
                cmdCracha_Click()


            Case "EXCLUI"
                'Exclui a escala atual

                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, PrivExclui, 0) Then
                    Exit Sub
                End If

                ' lCracha is only filled by a grid click, a picklist or grid load, so an empty
                ' value means no employee is selected.
                If Trim(lCracha) = "" Then
                    MsgBox6("Selecione um colaborador", MsgBoxStyle.OkOnly, Nothing)
                    Exit Sub
                End If

                If MsgBox6("Deseja excluir o colaborador selecionado da escala ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Confirma") = MsgBoxResult.No Then
                    Exit Sub
                End If

                'Excluir as escalas programadas para o colaborador clicado na grid 
                With oEscDet
                    .CodEmpresa = HSIS.CodEmpresa
                    .Competencia = mCompetencia
                    .Cracha = lCracha
                End With

                ' Removes only the current competence's schedule for the selected badge; later
                ' periods are kept unless the next question is answered Yes.
                oCadEscDet.LimpaEscalaAtual(oEscDet)

                'Auditoria
                oAudit.CR_Registra("Det. Escalas/Exclui/Compet: " & mCompetencia & "/Crachá:" & lCracha)


                'Excluir as escalas futuras programadas para o colaborador atual
                If MsgBox6("Deseja excluir TODAS as escalas futuras programadas para esse colaborador ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Confirma") = MsgBoxResult.Yes Then

                    oCadEscDet.LimpaEscalaFutura(oEscDet)

                    'Auditoria
                    oAudit.CR_Registra("Det. Escalas/Exclui futuras/Compet: " & mCompetencia & "/Crachá:" & lCracha)

                End If

                ' Returns the toolbar to its idle state after the deletion.
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CR_oeajuda)

                ' Read by Form_Unload to decide whether to offer reprocessing.
                bEscalaAlterada = True

                MsgBox6("Exclusão realizada com sucesso", MsgBoxStyle.Information, "Aviso")

            Case "SALVA" 'Grava item

                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, PrivEdita, 0) Then
                    Exit Sub
                End If

                ' Error codes 959, 960 and 961 are shown through oErr; 961 is a confirmation whose
                ' No answer cancels the save.
                If lCracha = "" Then
                    lAux = oErr.CR_ExibeErros(959, "", 16, "Crítica", 1)
                    Exit Sub
                End If


                fHorarioOK = False

                ' At least one checked day must have a legend; otherwise nothing would be inserted
                ' after the delete below.
                For i = 1 To chkDia.UBound
                    'Verifica se há ao menos um dia selecionado com horário escolhido
                    If chkDia(i).Value = 1 Then
                        If lblHorario(i).Text <> "" Then
                            fHorarioOK = True
                            Exit For
                        End If
                    End If
                Next i
              
                If Not fHorarioOK Then
                    lAux = oErr.CR_ExibeErros(960, "", 16, "Crítica", 1)
                    Exit Sub
                End If

                If oErr.CR_ExibeErros(961, "", 292, "Confirmação", 1) = MsgBoxResult.No Then
                    Exit Sub
                End If

                MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

                With oEscDet 'Deleta os horários de programação atual (caso existam) para o colaborador
                    .CodEmpresa = HSIS.CodEmpresa
                    .Competencia = mCompetencia
                    .Cracha = lCracha
                End With

                ' Saving is delete-then-insert: all of the period's days for the badge are
                ' removed, then each checked day is added again, so unchecked days end up removed.
                oCadEscDet.LimpaEscalaAtual(oEscDet)

'INCLUSÃO DE HORÁRIOS PARA OS DIAS COM CHECK-BOX MARCADO
                For i = 1 To chkDia.UBound

                    If chkDia(i).Value = 1 Then
                        'Dia selecionado

                        'Obter o proxima data de acordo com o dia que vem sido seleciondo
                        If CShort(lblDia(i).Caption) > i Or PTO.P2DiaI = 0 Then
                            sDataEscala = Format6(lblDia(i).Caption & "/" & PTO.P1Mes & "/" & PTO.P1Ano, "dd/mm/yyyy", 0, 0)
                        Else
                            sDataEscala = Format6(lblDia(i).Caption & "/" & PTO.P2Mes & "/" & PTO.P2Ano, "dd/mm/yyyy", 0, 0)
                        End If

                        'A exibição do horário (lblHorário(I) será feita usando a grid de horarios. a coluna 1 possui o codHorario chave.

                        sHorario = ""
                        'carrega o codigo do horario na seleção da grid
                        For lAux = 1 To GridHorario.Rows - 1
                            GridHorario.Col = 0
                            GridHorario.Row = lAux
                            ' The day label holds the legend letters from column 0 of GridHorario,
                            ' and the stored value is the schedule code from column 1 of the same
                            ' row.
                            If GridHorario.Text = lblHorario(i).Caption Then
                                sHorario = CStr(GridHorario.TextMatrix(lAux, 1))
                                Exit For
                            End If
                        Next lAux

                        ' A checked day whose legend matches no GridHorario row is skipped rather
                        ' than saved with an empty schedule.
                        If sHorario = "" Then Continue For

                        With oEscDet
                            .CodEmpresa = HSIS.CodEmpresa
                            .Competencia = mCompetencia
                            .CodHorario = sHorario
                            .Cracha = lCracha
                            .DataEscalada = sDataEscala
                            .Cumprida = 0
                        End With

                        ' Each checked day becomes one row, inserted as not yet fulfilled
                        ' (Cumprida = 0).
                        oCadEscDet.Inclui(oEscDet)

                    End If

                Next i

                'Auditoria
                oAudit.CR_Registra("Det. Escalas/Grava/Compet: " & mCompetencia & "/Crachá:" & lCracha)

                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CR_oeajuda)

                bEscalaAlterada = True

            Case "CANCELA" 'Cancela operação

                ' Restores the browsing state: toolbar, locked frame, cleared days and a freshly
                ' reloaded grid.
                CRTBAR1.CR_SetBarra("1222221")


                cmdCracha.Enabled = False
                frEscala.Enabled = False

                frEscala.Caption = "<...>"

                fInclusao = False

                sLimpaTela()
                sCarregaGrade()

            Case "IMPRIME" 'Relatório

                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, PrivImprime, 0) Then
                    Exit Sub
                End If

                'Verifica se é para imprimir os detalhes ou grid

                If OpRelat(0).Value Then
                    sImprimeDet()
                Else
                    sImprime()
                End If


                DoEvents6()

                ' Jumps over Case Else straight to the cleanup label.
                GoTo TB_Saida

            Case Else

        End Select

TB_Saida:
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow


        Exit Sub

' The error is reported under the label Operação and control continues at TB_Saida.
TB_Error:
        Call CR_s77ExibeMsg(Err(), "Operação")
        Resume TB_Saida
        Resume

    End Sub

    ''' <summary>
    ''' Does the reverse of SALVA's date mapping: each stored date is turned back into a check box
    ''' index, and its schedule code becomes a legend label with the description as tooltip.
    ''' </summary>
    Private Sub sCarregaObjeto()
        'Carrega os dados da tela com os dados do objeto

        Dim oD As o77EscDetalheNew

        Dim i As Short
        Dim u As Short
        Dim dia As Short

        On Error GoTo L_Erro

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        ' Suppresses chkDia_Click while the boxes are set from code.
        fLoading = True


        txCracha.Text = lCracha
        lblPessoa.Caption = oCadPes.GetNomePessoa(lCracha)

        With oCadEscDet

            .CodEmpresa = HSIS.CodEmpresa
            .Carrega(mCompetencia, lCracha, "")

            ' With no detail collection the boxes are left as they are and the method goes
            ' straight to cleanup.
            If .Detalhes Is Nothing Then GoTo TrataResult

            ' Clears every day first so days not present in the database end up unchecked.
            For i = 1 To chkDia.UBound
                chkDia(i).Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
                lblHorario(i).Caption = ""
            Next i

            For Each oD In .Detalhes

                ' A date in the first month gives index day - P1DiaI + 1, and a date in the next
                ' month gives day + P1NDias. With P1DiaI = 21 and P1NDias = 11, the 25th of the
                ' first month gives index 5 and the 1st of the next month gives index 12.
                If Month(CDate(oD.DataEscalada)) = PTO.P1Mes Then
                    chkDia(Microsoft.VisualBasic.DateAndTime.Day(CDate(oD.DataEscalada)) - PTO.P1DiaI + 1).Value = 1
                    dia = Microsoft.VisualBasic.DateAndTime.Day(CDate(oD.DataEscalada)) - PTO.P1DiaI + 1
                Else
                    chkDia(Microsoft.VisualBasic.DateAndTime.Day(CDate(oD.DataEscalada)) + PTO.P1NDias).Value = 1
                    dia = Microsoft.VisualBasic.DateAndTime.Day(CDate(oD.DataEscalada)) + PTO.P1NDias
                End If


                For u = 1 To GridHorario.Rows - 1
                    GridHorario.Col = 1
                    GridHorario.Row = u

                    ' Looks up the schedule code in column 1; if no row matches, the day stays
                    ' checked with an empty legend.
                    If GridHorario.Text = CStr(oD.CodHorario) Then
                        lblHorario(dia).Caption = GridHorario.TextMatrix(u, 0)
                        lblHorario(dia).ToolTipText = GridHorario.TextMatrix(u, 2)
                        Exit For
                    End If
                Next u

            Next oD
        End With

' Reached both normally and from the error handler, so fLoading is always lowered again.
TrataResult:

        fLoading = False
ExibeResult:

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow


        Exit Sub

L_Erro:

        Call CR_s77ExibeMsg(Err(), "Busca Dados")
        Resume TrataResult
    End Sub

    ''' <summary>
    ''' Rebuilds the people grid with one row per run of consecutive details sharing a badge, so a
    ''' badge appears once when the details come grouped by badge.
    ''' </summary>
    Private Sub sCarregaGrade()

        Dim lLinhas As Short
        Dim PessoaAtual As String

        On Error GoTo L_Erro

        PessoaAtual = ""

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        fLoading = True

        'Configuração da Grid de Pessoas
        With grGrid

            .Rows = 1
            ' Resetting to one row drops the old rows; the grid is then padded with blank rows to
            ' fill its height, so a height of 4600 gives 20 rows.
            .Rows = .Height / 230

        End With

        lLinhas = 0

        PessoaAtual = ""

        With oCadEscDet

            .CodEmpresa = HSIS.CodEmpresa
            ' With a scale code the load is filtered by that scale and by the mCracha badge;
            ' otherwise every detail of the competence is loaded.
            If mCodEscala <> "" Then
                .CarregaPorEscala(mCompetencia, mCracha, "", mCodEscala)
            Else
                .Carrega(mCompetencia, "", "")
            End If

            ' Uses the form-level oEscDet as the loop variable, so after the load it holds the
            ' last detail read.
            For Each oEscDet In .Detalhes

                If oEscDet.Cracha <> PessoaAtual Then

                    lLinhas = lLinhas + 1

                    With grGrid

                        ' Grows the grid only once the blank padding rows are used up.
                        If lLinhas > .Rows - 1 Then
                            .Rows = lLinhas + 1
                        End If

                        lCracha = oEscDet.Cracha

                        .Row = lLinhas
                        .Col = 0
                        .ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .Text = lCracha

                        .Col = 1
                        .ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom

                        ' In scale mode the name comes with each detail; otherwise it is fetched
                        ' through oCadPes for every new badge.
                        If mCodEscala <> "" Then
                            .Text = oEscDet.NomeColaborador
                        Else
                            .Text = oCadPes.GetNomePessoa(lCracha)
                        End If

                    End With

                    PessoaAtual = lCracha

                End If

                DoEvents6()

            Next oEscDet
        End With

        ' 26/03/2007 - Ao carregar a tela em uma escala, efetua o posicionamento na grid no crachá escolhido
        If mCracha <> "" Then
            ' Replaces the last badge loaded with the badge the form was opened for and fires the
            ' toolbar action used for a selected row.
            lCracha = mCracha
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CR_oeantes)
        End If

TrataResult:

        fLoading = False

ExibeResult:

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow


        Exit Sub

L_Erro:

        Call CR_s77ExibeMsg(Err(), "Carga da Tela")

        Resume TrataResult
        Resume

    End Sub

    ''' <summary>
    ''' Blanks the badge, name and all day boxes and legends under the fLoading guard.
    ''' </summary>
    Private Sub sLimpaTela()
        Dim i As Short

        On Error GoTo L_Erro

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        fLoading = True

        'Detalhes
        'horarios por dia
        txCracha.Text = ""
        lblPessoa.Caption = ""

        With chkDia
            For i = 1 To .UBound
                chkDia(i).Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
                lblHorario(i).Caption = ""
            Next
        End With

TrataResult:

        fLoading = False

ExibeResult:

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow


        Exit Sub

L_Erro:

        Call CR_s77ExibeMsg(Err(), "Limpeza da Tela")

        Resume TrataResult
    End Sub

    ''' <summary>
    ''' Prepares the database connections and builds GridHorario, the legend table used to translate
    ''' between the letters shown on the days and the schedule codes.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load

        Dim sSql As String
        Dim RsAux As Recordset
        Dim i As Short
        Dim prIndChar As Short
        Dim flCodChar As Short

        Call setaHelpContextID(Me)
        sSql = ""
        Dim LetraCod As String = ""

        Me.Icon = FMDI.Icon

        CR_s76CenterForm(Me)

        Me.Top = 10

        CR_s77SetRPreviewDim(Report1, lblTitulo.Caption)

        ' Sets the privilege index that every CR_f76ChecaUsrPriv check in the toolbar handler
        ' uses.
        sUsrPrivInd = A_Priv.EscServ

        'habilita frame direito para inclusao / edição
        frEscala.Enabled = False
        frEscala.Caption = "<...>"

        'Inicializa classe de escala e detalhes

        With PL1
            ' Each data object receives the shared connection and database class before Exibe
            ' loads anything.
            SetaConexao(.DBConexao)
            .DBClasse = HSIS.BDClasse
        End With

        With oCadEscDet
            .BDClasse = HSIS.BDClasse
            SetaConexao(.BDConexao)
        End With

        With oHorarCal
            SetaConexao(.BDConexao)
            .BDClasse = HSIS.BDClasse
        End With

        With oCadPes
            .BDClasse = HSIS.BDClasse
            SetaConexao(.BDConexao)
        End With

        ' Lists only enabled schedules (Habilitado 0 or null) with TipoCiclo 0.
        sSql = "select RGL_HORARIO.CodHorario, RGL_HORARIO.Descricao, RGL_HORARIO.CodGrupo"

        sSql = sSql & " from RGL_HORARIO, CPA_HORARIO where"
        sSql = sSql & " RGL_HORARIO.CodHorario = CPA_HORARIO.CodHorario"
        sSql = sSql & " and (RGL_HORARIO.Habilitado = 0 OR RGL_HORARIO.Habilitado Is Null)"
        sSql = sSql & " and CPA_HORARIO.TipoCiclo = 0"

        RsAux = HSIS.BDConexao.Execute(sSql, , 0)

        ' With no matching schedules the grid keeps its design-time contents.
        If Not RsAux.EOF Then

            'Configuração da Grid
            With GridHorario
                .Clear()

                .TextMatrix(0, 0) = "Legenda"
                .TextMatrix(0, 1) = "Código"
                .TextMatrix(0, 2) = "Descrição"

                .ColWidth(0) = 800
                .ColWidth(1) = 1500
                .ColWidth(2) = 3400
                ' Column 3 holds the group code with zero width, so it is stored but hidden.
                .ColWidth(3) = 0

                .ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterTop
                .ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftTop
                .ColAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftTop

                i = 0

                ' prIndChar starts one below A, so the first legend is AA.
                flCodChar = Asc("A")
                prIndChar = Asc("@")

                Do While Not RsAux.EOF

                    .Rows = .Rows + 1
                    i = i + 1

                    prIndChar = prIndChar + 1
                    LetraCod = Chr6(flCodChar) & Chr6(prIndChar)

                    ' After Z the first letter advances and the second restarts at A: row 26 gets
                    ' AZ and row 27 gets BA.
                    If prIndChar = 91 Then
                        flCodChar = flCodChar + 1
                        prIndChar = Asc("A")
                        LetraCod = Chr6(flCodChar) & Chr6(prIndChar)
                    End If

                    .TextMatrix(i, 0) = LetraCod

                    .TextMatrix(i, 1) = CStr(RsAux.Fields("CodHorario").Value)
                    .TextMatrix(i, 2) = CStr(RsAux.Fields("Descricao").Value)
                    .TextMatrix(i, 3) = CStr(RsAux.Fields("CodGrupo").Value)

                    RsAux.MoveNext()

                Loop

            End With

        End If

        ' The recordset is closed whether or not any row was read.
        RsAux.Close()

    End Sub

    ''' <summary>
    ''' Errors are ignored so that unloading always completes and releases the objects.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload
        On Error Resume Next

        ' Reprocessing is offered only after a save or delete and only when the form was opened
        ' for a specific badge.
        If bEscalaAlterada AndAlso (mCracha <> "") Then

            ' Alteração, efetuar o reprocessamento da apuração do colaborador escolhido 

            If MsgBox("Escala alterada, deseja reprocessar as marcações do colaborador?", _
                      MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Reprocessar?") = MsgBoxResult.Yes Then
                ' Preset values read elsewhere before the processing form is driven below.
                DataDesconsiderada = "1"
                HoraDesconsiderada = ""
                MotivoDesconsiderada = ""
                f77ProcessaMarcacaoNew.FrameProcessamento.Enabled = False
                f77ProcessaMarcacaoNew.txCompetencia.Text = mCompetencia
                f77ProcessaMarcacaoNew.txCompetencia_LostFocus()
                f77ProcessaMarcacaoNew.txCrachaI.Text = mCracha
                f77ProcessaMarcacaoNew.txCrachaF.Text = mCracha
                f77ProcessaMarcacaoNew.chkDesconsideradas.Value = False
                f77ProcessaMarcacaoNew.chkDesfazerAbonos.Value = False
                f77ProcessaMarcacaoNew.chkDesfazerDigitadas.Value = False
                ' Drives the processing form by filling its fields for this competence, using the
                ' same badge as both ends of the range, and calling its handlers directly.
                f77ProcessaMarcacaoNew.cmdProcessa_Click()
                f77ProcessaMarcacaoNew.FrameProcessamento.Enabled = True
                Unload6(f77ProcessaMarcacaoNew)
                ' Refreshes the time card screen so it shows the reprocessed records.
                f77ImgCartaoPonto.cmdBusca_Click()
            End If

        End If

        ' Releases the shared data objects used by the grid load and the toolbar actions.
        oCadEscDet = Nothing
        oEscDet = Nothing

    End Sub

    ''' <summary>
    ''' Reads the badge in column 0 of the clicked row; blank padding rows clear the selection and
    ''' return the toolbar to idle.
    ''' </summary>
    Private Sub grGrid_Click() Handles grGrid.Click
        With grGrid

            .Col = 0

            If .Text = "" Then
                lCracha = ""
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CR_oeajuda)
            Else
                lCracha = Trim(.Text)
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CR_oeantes)
                ' Extends the selection to the last column so the whole row shows as selected.
                .ColSel = .Cols - 1
            End If
      
        End With

    End Sub

End Class
