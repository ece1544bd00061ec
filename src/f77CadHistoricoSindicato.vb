' Maintains the sindicato history records of one person: CRMATR1 picks the person, sCarregaGrade
' lists that person's records in grGrid, and clicking a row or a toolbar button moves work to the
' second tab for editing or inclusion. lCodPessoa is the shared key; -1 means no person is chosen,
' and the grid then stays empty. oCadHistSind loads and persists records, while oHistSind carries
' the record being edited, saved or deleted. Save and delete both end by clicking the toolbar's
' cancel button, which resets the tab and reloads the grid. fLoading mutes the change handlers
' while code fills the controls.
Imports VBLibrary

Friend Class f77CadHistoricoSindicato
    Public Event Selecao(ByVal oHistSind As o77HistoricoSindicato)

    Dim oCadHistSind As New o77CadHistoricoSindicato
    Dim oHistSind As New o77HistoricoSindicato
    ''' <summary>
    ''' Privilege key checked before every edit, include, delete, save or print; it is empty until
    ''' Form_Load assigns it.
    ''' </summary>
    Dim sUsrPrivInd As String = ""
    ''' <summary>
    ''' fLoading is true only while code fills or clears controls, so the change handlers do not
    ''' treat that as a user edit. fInclusao chooses between Inclui and Edita when saving.
    ''' </summary>
    Dim fLoading As Boolean, fInclusao As Boolean, fModoExibe As Boolean
    ''' <summary>
    ''' -1 means no person is selected; CRMATR1_Resposta and Form_Load reset it to that value.
    ''' </summary>
    Dim lCodPessoa As Integer
    ''' <summary>
    ''' Used only in the audit texts, so the log shows the person's matricula rather than
    ''' lCodPessoa.
    ''' </summary>
    Dim lMatricula As Integer
    Dim fJornada As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        MyBase.ObjectIsInitializing = False
    End Sub

    Public Sub MostraTituloTBar(ByVal Mostra As Boolean)
        CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub

    ''' <summary>
    ''' Builds the four grid headers before loading rows, so sCarregaGrade can write data from row 1
    ''' on. ModoSelecao only sets the toolbar's selection option and fModoExibe.
    ''' </summary>
    Public Sub Exibe(ByVal ModoSelecao As Boolean)

        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        CRTBAR1.CR_PermiteSelecao = ModoSelecao
        CRTBAR1.CR_SetBarra("0202200")

        fModoExibe = ModoSelecao

        With grGrid
            .Cols = 4
            .Row = 0
            .Col = 0
            .ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
            .ColWidth(0) = 1000
            .Text = "Data"

            .Col = 1
            .ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
            .ColWidth(1) = 650
            .Text = "Cód."

            .Col = 2
            .ColAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
            .ColWidth(2) = 3520
            .Text = "Sindicato"

            .Col = 3
            .ColAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
            .ColWidth(3) = 2400
            .Text = "Observação"
        End With

        ' If lCodPessoa is still -1 this only clears the grid to its blank rows.
        sCarregaGrade()

        Me.Show(0, Nothing)

    End Sub

    ''' <summary>
    ''' Opens the picklist over the Sindicato source, ordered by code. The chosen values arrive
    ''' later in PL1_Change, not here.
    ''' </summary>
    Private Sub cmdPlist_Click() Handles cmdPlist.Click

        '------------------------------------------------------------------------------------------------------
        'PickList
        '
        ' PL1 é a lista de seleção do código de sindicato
        '-------------------------------------------------------------------------------------------------------

        With PL1
            .Indice = 1
            .Tipo = CRPLst80.crEnumTipoPickList.TPFixo
            .Titulo = "Sindicatos"
            .TituloCol1 = "Código"
            .TituloCol2 = "Descrição Sindicato"
            .Campo1 = "sinCodSindicato"
            .Campo2 = "sinNomeSindicato"
            .Sql = "Sindicato"
            .SqlOrdCod = "ORDER BY sinCodSindicato ASC"
            .Ativa()
        End With

    End Sub

    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro

        CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)

    End Sub
    ''' <summary>
    ''' Clears the screen and locks the tab before reading the status. A failed or cancelled
    ''' selection therefore leaves no person, an empty grid and SSTab1 disabled.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta

        CRTBAR1.CR_SetBarra("020220")
        lCodPessoa = -1
        lMatricula = -1
        sLimpaTela()
        With grGrid
            .Rows = 1
            ' Resizes the grid to blank rows from its height. For example, a height of 2300 gives
            ' 10 rows: the header and 9 empty data rows.
            .Rows = .Height / 230
        End With
        SSTab1.Tab = 0
        SSTab1.TabCaption(1) = "..."
        SSTab1.TabEnabled(1) = False
        SSTab1.Enabled = False

        If Status Then
            lCodPessoa = CRMATR1.CR_oCodPessoa
            lMatricula = CRMATR1.CR_oMatricula
            SSTab1.Enabled = True
            sCarregaGrade()
        End If

    End Sub
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado

        ' Any error shows a message and resumes at TrataFim, which restores the arrow pointer set
        ' to hourglass by SALVA.
        On Error GoTo TrataErro

        Select Case Button.Key

            Case "SAI"
                ' Leaves at once, skipping TrataFim, since the form is being unloaded.
                VB6Methods.Unload6(Me)
                Exit Sub

            Case "EDITA"

                If CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.PrivAlterar, 0) = False Then
                    Exit Sub
                End If

                fInclusao = False
                SSTab1.Tab = 1
                SSTab1.TabCaption(1) = "Edição"
                SSTab1.TabEnabled(1) = True
                CRTBAR1.CR_SetBarra("020210")
                ' Reloads the record by the date and code already in the text boxes, normally
                ' placed there by grGrid_Click.
                sCarregaObjeto()

            Case "INCLUI"

                If CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.PrivAlterar, 0) = False Then
                    Exit Sub
                End If

                ' Fields are cleared before fInclusao is set, and the key fields are enabled so a
                ' new date and code can be typed.
                sLimpaTela()
                fInclusao = True
                txDataAlteracao.Enabled = True
                txCodSindicato.Enabled = True

                SSTab1.Tab = 1
                SSTab1.TabCaption(1) = "Inclusão"
                SSTab1.TabEnabled(1) = True
                CRTBAR1.CR_SetBarra("020210")

            Case "EXCLUI"

                If CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.PrivExcluir, 0) = False Then
                    Exit Sub
                End If

                ' The record to delete is identified only by person, date and code from the
                ' screen; Observacao is not set here.
                With oHistSind
                    .CodPessoa = lCodPessoa
                    .DataAlteracao = txDataAlteracao.FormattedText
                    .CodSindicato = txCodSindicato.Text
                End With

                oCadHistSind.Exclui(oHistSind)
                CR77Lib.oAudit.CR_Registra("Hist.Sindicato/Exclui/Matricula/Data/CodHor. " & CStr(lMatricula) & "-" & txDataAlteracao.FormattedText & "-" & txCodSindicato.Text)
                ' Clicking cancel reuses its branch to reset the tab, clear the fields and reload
                ' the grid, so the deleted row disappears.
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.TBCancela)

            Case "SALVA"

                If CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.PrivAlterar, 0) = False Then
                    Exit Sub
                End If

                ' Both key fields are checked before anything is written; a date that is not valid
                ' or a blank code stops the save with a notice.
                If VB6Methods.IsDate6(txDataAlteracao.FormattedText) = False Then
                    VB6Methods.MsgBox6("Informe a data do histórico", MsgBoxStyle.Information, "AVISO")
                    Exit Sub
                End If
                If txCodSindicato.Text = "" Then
                    VB6Methods.MsgBox6("Informe o código do Sindicato do histórico", MsgBoxStyle.Information, "AVISO")
                    Exit Sub
                End If

                Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
                With oHistSind
                    .CodPessoa = lCodPessoa
                    .DataAlteracao = txDataAlteracao.FormattedText
                    .CodSindicato = txCodSindicato.Text
                    .Observacao = txObservacao.Text
                End With

                ' fInclusao is true only after INCLUI and becomes false again on EDITA or CANCELA,
                ' so a save after clicking a row edits rather than inserts.
                If fInclusao Then
                    oCadHistSind.Inclui(oHistSind)
                    CR77Lib.oAudit.CR_Registra("Hist.Sindicato/Inclui/Matricula: " & CStr(lMatricula) & " Data: " & txDataAlteracao.FormattedText & " Sind: " & txCodSindicato.Text)
                Else
                    oCadHistSind.Edita(oHistSind)
                    CR77Lib.oAudit.CR_Registra("Hist.Sindicato/Edita/Matricula: " & CStr(lMatricula) & " Data: " & txDataAlteracao.FormattedText & " Sind: " & txCodSindicato.Text)
                End If
                ' Same reset as after a delete, so the grid shows the saved record.
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.TBCancela)

            Case "CANCELA"

                CRTBAR1.CR_SetBarra("120220")
                SSTab1.Tab = 0
                SSTab1.TabCaption(1) = "..."
                SSTab1.TabEnabled(1) = False
                ' Key fields are locked again, so in edit mode the date and code that identify the
                ' record cannot be changed.
                txDataAlteracao.Enabled = False
                txCodSindicato.Enabled = False

                fInclusao = False
                sLimpaTela()
                sCarregaGrade()

            Case "IMPRIME"

                If CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.PrivImprimir, 0) = False Then
                    Exit Sub
                End If
                ' After the privilege check this only yields to pending events.
                VB6Methods.DoEvents6()

        End Select

TrataFim:

        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow

        Exit Sub

TrataErro:

        CR_s77ExibeMsg(Err, "Operação")
        Resume TrataFim

    End Sub
    ''' <summary>
    ''' Fills the edit tab from the record whose key is in txDataAlteracao and txCodSindicato, so
    ''' callers must set those boxes first. If nothing matches, the fields keep what they had.
    ''' </summary>
    Private Sub sCarregaObjeto()

        On Error GoTo TrataErro

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        fLoading = True

        With oCadHistSind
            .Carrega(lCodPessoa, txDataAlteracao.FormattedText, txCodSindicato.Text)
            If .HistSindicatos.Count > 0 Then
                ' The collection's first item is taken as the match.
                oHistSind = oCadHistSind(1)
                With oHistSind
                    txDataAlteracao.Text = .DataAlteracao
                    txCodSindicato.Text = .CodSindicato
                    lblSindicato.Caption = oModObj.CR_fGetNomeSind(VB6SpecialMethods.ByVal6(Of String)(.CodSindicato))
                    txObservacao.Text = .Observacao
                End With
            End If
        End With

TrataFim:

        fLoading = False

        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow

        Exit Sub

TrataErro:

        CR_s77ExibeMsg(Err, "Busca Dados")
        Resume TrataFim

    End Sub
    ''' <summary>
    ''' Fills grid rows from 1 on with the person's records. Carrega receives empty strings for date
    ''' and code, unlike sCarregaObjeto, which passes the selected key.
    ''' </summary>
    Private Sub sCarregaGrade()

        On Error GoTo TrataErro

        Dim it As Short

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        fLoading = True

        With grGrid
            .Rows = 1
            .Rows = .Height / 230
        End With

        it = 0

        If lCodPessoa <> -1 Then

            With oCadHistSind
                .Carrega(lCodPessoa, "", "")
                ' The loop variable is the oHistSind field itself, so after the loop it refers to
                ' the last listed record until sCarregaObjeto or a toolbar branch assigns it
                ' again.
                For Each oHistSind In .HistSindicatos
                    it = it + 1
                    With grGrid
                        ' Rows are added only when the blank rows run out. With 10 rows, records 1
                        ' to 9 fit, and the tenth raises Rows to 11.
                        If it > .Rows - 1 Then
                            .Rows = it + 1
                        End If
                        .Row = it
                        .Col = 0
                        .Text = VB6Methods.Format6(oHistSind.DataAlteracao, "dd/mm/yyyy", 0, 0)
                        .Col = 1
                        .Text = oHistSind.CodSindicato
                        .Col = 2
                        .Text = oModObj.CR_fGetNomeSind(VB6SpecialMethods.ByVal6(Of String)(oHistSind.CodSindicato))
                        .Col = 3
                        .Text = oHistSind.Observacao
                    End With
                    VB6Methods.DoEvents6()
                Next
                CRTBAR1.CR_SetBarra("1000000")
            End With

        End If

TrataFim:

        fLoading = False

        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow

        Exit Sub

TrataErro:

        CR_s77ExibeMsg(Err, "Carga da Tela")
        Resume TrataFim

    End Sub
    ''' <summary>
    ''' Clears only the edit fields and the name label; grid and tab state are left to the callers.
    ''' </summary>
    Private Sub sLimpaTela()

        On Error GoTo TrataErro

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        fLoading = True

        txDataAlteracao.Text = ""
        txCodSindicato.Text = ""
        txObservacao.Text = ""
        lblSindicato.Caption = ""

TrataFim:
        fLoading = False

        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow

        Exit Sub

TrataErro:

        CR_s77ExibeMsg(Err, "Limpeza da Tela")
        Resume TrataFim

    End Sub

    Private Sub Form_Load() Handles MyBase.Load

        setaHelpContextID(Me)
        Me.Icon = CR77LibView.FMDI.Icon
        CR_s77SetLeftPos(Me, 0)

        ' Privilege key used by every CR_f76ChecaUsrPriv call in this form.
        sUsrPrivInd = L_LIB.A_Priv.HISTHORAR
        SSTab1.Tab = 0
        SSTab1.TabCaption(1) = "..."
        SSTab1.TabEnabled(1) = False

        lblSindicato.Caption = ""
        lCodPessoa = -1

        With PL1
            ' The picklist and oCadHistSind get the same connection helper and database class.
            CR77LibLogin.SetaConexao(.DBConexao)
            .DBClasse = CR77LibLogin.HSIS.BDClasse
        End With

        With oCadHistSind
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BDConexao)
        End With

        With MATRIC
            .Cadastro = CRSelMat80.crEnumTipoCadastro.CadEFP
            .Pessoa = CRSelMat80.crEnumTipoPessoa.PES_Fisica
            .Situacao = CRSelMat80.crEnumUltimaSituacao.SitTodas
            .PermiteSelecao = True
        End With
        ' If the person selector cannot start, the form unloads at once.
        If CR_fStartMATRIC(CRMATR1) = False Then
            VB6Methods.Unload6(Me)
        End If

    End Sub
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

        ' Errors are ignored so the remaining cleanup still runs while unloading.
        On Error Resume Next

        CR_s77SetLeftPos(Me, 1)

        lCodPessoa = -1

        oCadHistSind = Nothing
        oHistSind = Nothing

    End Sub

    ''' <summary>
    ''' An empty first cell means a blank row was clicked, which clears the fields. Otherwise the
    ''' row's date and code go into the text boxes before sCarregaObjeto, which reads them as its
    ''' key.
    ''' </summary>
    Private Sub grGrid_Click() Handles grGrid.Click

        With grGrid
            .Col = 0
            If .Text = "" Then
                sLimpaTela()
                CRTBAR1.CR_SetBarra("1000000")
                Exit Sub
            End If

            txDataAlteracao.Text = .Text
            .Col = 1
            txCodSindicato.Text = .Text
            SSTab1.Tab = 1
            SSTab1.TabCaption(1) = "Edição"
            SSTab1.TabEnabled(1) = True

            sCarregaObjeto()
            CRTBAR1.CR_SetBarra("001210")

            .Col = 0
            ' Selects the whole clicked row from the first to the last column.
            .ColSel = .Cols - 1

        End With

    End Sub
    Private Sub optSindicato_Click(ByRef Index As Short)

        ' Code-driven changes are ignored; only user clicks update the toolbar.
        If fLoading Then
            Exit Sub
        End If

        CRTBAR1.CR_SetBarra("020110")

    End Sub
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        ' On a successful pick the code and its description fill the field and label; in both
        ' cases the hourglass pointer is reset.
        If Status Then
            CRTBAR1.CR_SetBarra("000110")
            txCodSindicato.Text = CStr(PL1.Retorno1)
            lblSindicato.Caption = CStr(PL1.Retorno2)
        End If

        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow

    End Sub
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

        Dim Retorno As Short

        Retorno = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, OndeOcorreu, Tipo)

        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow

    End Sub
    ''' <summary>
    ''' Leaving the edit tab works like the cancel button, so unsaved edits are discarded and the
    ''' grid reloads.
    ''' </summary>
    Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click

        If PreviousTab = 1 Then
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.TBCancela)
        End If

    End Sub
    Private Sub txObservacao_Change() Handles txObservacao.Change

        ' Skipped while code fills or clears the fields, so loading a record does not mark it as
        ' changed.
        If fLoading Then
            Exit Sub
        End If

        CRTBAR1.CR_SetBarra("020110")

    End Sub
End Class
