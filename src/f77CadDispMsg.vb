' Maintains the display messages of one device, set through CodDispositivo and NomeDispositivo
' before Exibe is called. Exibe builds the grid and fills it with sCarregaGrade. A click on a grid
' row stores the message type in iCodigo and loads that record into the edit tab through
' sCarregaObjeto. The toolbar's Clicado handler then includes, edits, deletes or cancels through
' oCadDMsg, always with message group 1, and writes each change to the audit log. The fLoading
' flag is raised while code fills the controls, so their Change handlers only alter the toolbar
' state on user edits.
Option Strict Off
Option Explicit On

Friend Class f77CadDispMsg
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Holds the message list loaded by Carrega; sCarregaObjeto takes its first item with 1-based
    ''' indexing.
    ''' </summary>
    Dim oCadDMsg As New o77CadDispMsg
    ''' <summary>
    ''' Shared by every operation: the record being deleted or saved, and also the loop variable of
    ''' sCarregaGrade, so after a load it refers to the last message listed.
    ''' </summary>
    Dim oDMsg As New o77DispMsg

    ''' <summary>
    ''' Set up in Form_Load with the form's title caption.
    ''' </summary>
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios 'Gerenciador de Relatórios

    ''' <summary>
    ''' Filled in Form_Load and passed to every privilege check.
    ''' </summary>
    Dim sUsrPrivInd As String = ""

    ''' <summary>
    ''' True while code writes to the controls; the Change handlers test it, so programmatic fills
    ''' leave the toolbar unchanged.
    ''' </summary>
    Dim fLoading As Boolean
    ''' <summary>
    ''' Decides in SALVA whether oCadDMsg.Inclui or oCadDMsg.Edita runs, and which verb goes into
    ''' the audit text.
    ''' </summary>
    Dim fInclusao As Boolean
    Dim fModoExibe As Boolean
    ''' <summary>
    ''' Also used in the label, in every Carrega call, on each saved or deleted record and in the
    ''' audit text, so it must be set before Exibe runs.
    ''' </summary>
    Dim mCodDisp As Short
    Dim mNomeDisp As String = ""

    ''' <summary>
    ''' Message type of the selected grid row, or -1 when a header or blank row was clicked.
    ''' </summary>
    Dim iCodigo As Short

    Public WriteOnly Property CodDispositivo() As Short
        Set(ByVal Value As Short)
            mCodDisp = Value
        End Set
    End Property

    Public WriteOnly Property NomeDispositivo() As String
        Set(ByVal Value As String)
            mNomeDisp = Value
        End Set
    End Property

    Sub MostraTituloTBar(ByVal Mostra As Boolean)
        CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub

    Sub Exibe(ByVal ModoSelecao As Boolean, _
              ByVal pCodigo As Short)

        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_PermiteSelecao = ModoSelecao
        CRTBAR1.CR_SetBarra("1222221")

        fModoExibe = ModoSelecao
        iCodigo = pCodigo

        ' Depends on both write-only properties having been set first; otherwise it shows "0-".
        lblDispositivo.Caption = CStr(mCodDisp) & "-" & mNomeDisp

        'Incialização do Grid
        With grGrid
            .Cols = 3

            .Row = 0
            .Col = 0
            .ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
            .ColWidth(0) = 450
            .Text = "Cod"

            .Col = 1
            .ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
            .ColWidth(1) = 1100
            .Text = "Tipo"

            .Col = 2
            .ColAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
            ' The message column takes whatever width the first two columns leave, so the three
            ' columns together span the grid's width.
            .ColWidth(2) = .Width - (.ColWidth(0) + .ColWidth(1))
            .Text = "Mensagem (Linha 1)"

        End With

        ' The grid is filled before the form is shown.
        sCarregaGrade()
        Me.Show(0, Nothing)

    End Sub

    Private Sub cbEstilo_Change() Handles cbEstilo.Change
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221121")
        End If
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado

        On Error GoTo TrataErro
        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub

            Case "EDITA"

                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, _
                       CRSegMgr80.crEnumPrivilegios.priAlteracao, 0) Then
                    Exit Sub
                End If

                ' Editing keeps the type combo disabled, as sLimpaTela or an earlier load left it,
                ' so a record's type cannot change during an edit.
                fInclusao = False
                SSTab1.Tab = 1
                SSTab1.TabCaption(1) = "Edição"
                SSTab1.TabEnabled(1) = True
                CRTBAR1.CR_SetBarra("2112111")

            Case "INCLUI"

                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, _
                        CRSegMgr80.crEnumPrivilegios.priAlteracao, 0) Then
                    Exit Sub
                End If
                ' Called before cbTipoMsg is enabled, because sLimpaTela disables it and would
                ' otherwise undo the next line.
                sLimpaTela()

                fInclusao = True
                cbTipoMsg.Enabled = True
                CRTBAR1.CR_SetBarra("2222121")

                SSTab1.Enabled = True
                SSTab1.Tab = 1
                SSTab1.TabEnabled(1) = True
                SSTab1.TabCaption(1) = "Inclusão"
            Case "EXCLUI"
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, _
                        CRSegMgr80.crEnumPrivilegios.priExclusao, 0) Then
                    Exit Sub
                End If
                ' iCodigo is the type of the message clicked in the grid; -1 is an empty row.
                If iCodigo < 0 Then Exit Sub
                MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
                oDMsg.CodDispositivo = mCodDisp
                ' The delete key is device, group 1 and type, the same values Carrega uses in
                ' sCarregaObjeto.
                oDMsg.CodGrupoMensagem = 1
                oDMsg.TipoMensagem = iCodigo
                oCadDMsg.Exclui(oDMsg)
                oAudit.CR_Registra("Msg. Dispositivos/Exclui/Disp.:" & CStr(mCodDisp) & "/Código: " & CStr(iCodigo))
                ' Triggers the toolbar's re-query button once the change is done; SALVA finishes
                ' the same way.
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbReconsulta)
            Case "SALVA"

                'Checa Usuario
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, _
                        CRSegMgr80.crEnumPrivilegios.priAlteracao, 0) Then
                    Exit Sub
                End If

                'Critica campos não nulos
                If Not VBLibrary.VB6Methods.IsNumeric6(txTempoExibicao.Text) Then
                    ' A non-numeric display time becomes 5 before the range test below runs.
                    txTempoExibicao.Text = 5
                End If

                ' The valid range is 1 to 255. For example, "300" is reset to 5, error 953 is
                ' shown and nothing is saved; the user then sees 5 in the field.
                If Val(txTempoExibicao.Text) < 1 Or _
                   Val(txTempoExibicao.Text) > 255 Then
                    txTempoExibicao.Text = 5
                    Call oErr.CR_ExibeErros(953, "", 16, "Crítica", 1)
                    Exit Sub
                End If

                If Not VBLibrary.VB6Methods.IsNumeric6(txNroCaracteresUsados.Text) Then
                    txNroCaracteresUsados.Text = 16
                End If


                ' Values above 16 are capped at 16, so "20" is saved as 16. A non-numeric entry
                ' has already been set to 16 above.
                If Val(txNroCaracteresUsados.Text) > 16 Then
                    txNroCaracteresUsados.Text = 16
                End If

                MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

                With oDMsg
                    .CodDispositivo = mCodDisp
                    .CodGrupoMensagem = 1
                    ' The combo's index is the stored type code, in the order Form_Load adds the
                    ' items: 0 Padrão, 1 Entrada, 2 Saída. The grid uses the same mapping to show
                    ' the type name.
                    .TipoMensagem = cbTipoMsg.ListIndex
                    .MsgLinha1 = txMsgLinha1.Text
                    .MsgLinha2 = txMsgLinha2.Text
                    .NroCaracteresUsados = CShort(txNroCaracteresUsados.Text)
                    ' Like the type, the style is stored as the combo index, in the order set in
                    ' Form_Load.
                    .Estilo = cbEstilo.ListIndex
                    .TempoExibicao = CShort(txTempoExibicao.Text)

                    If fInclusao Then
                        oCadDMsg.Inclui(oDMsg)
                    Else
                        oCadDMsg.Edita(oDMsg)
                    End If

                    oAudit.CR_Registra("Msg. Dispositivos/" & _
                                        If(fInclusao, "Inclui/", "Edita/") & _
                                        "Disp.:" & CStr(mCodDisp) & "/" & _
                                        "Código: " & CStr(.TipoMensagem))


                End With

                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbReconsulta)

            Case "CANCELA"

                CRTBAR1.CR_SetBarra("1222221")
                SSTab1.Tab = 0

                SSTab1.TabCaption(1) = "..."
                SSTab1.TabEnabled(1) = False

                fInclusao = False
                sLimpaTela()

                sCarregaGrade()
              
            Case "IMPRIME"
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, _
                        CRSegMgr80.crEnumPrivilegios.priImprime, 0) Then
                    Exit Sub
                End If

                VBLibrary.VB6Methods.DoEvents6()

        End Select

' Normal flow also falls through to this label after the Select, so the arrow cursor is restored
' after every operation, including after an error.
Trata_Erro:

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub

TrataErro:
        CR_s77ExibeMsg(Err, "Operação")
        ' After the error is shown, control resumes at Trata_Erro, so the hourglass is always
        ' cleared.
        Resume Trata_Erro


    End Sub


    Private Sub sCarregaObjeto()
        On Error GoTo TrataErro

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        fLoading = True

        With oCadDMsg
            ' Asks only for the selected type, then copies the first returned message into the
            ' edit controls. The fields are left as they were when Mensagens is Nothing.
            .Carrega(mCodDisp, 1, iCodigo)

            If Not (.Mensagens Is Nothing) Then
                ' The collection is read with 1-based indexing here.
                oDMsg = oCadDMsg(1)

                With oDMsg
                    cbTipoMsg.ListIndex = .TipoMensagem
                    txMsgLinha1.Text = .MsgLinha1
                    txMsgLinha2.Text = .MsgLinha2
                    txNroCaracteresUsados.Text = CStr(.NroCaracteresUsados)

                    cbEstilo.ListIndex = .Estilo
                    txTempoExibicao.Text = CStr(.TempoExibicao)


                End With
            End If

        End With

' Reached by the success path and by the error path, so fLoading is always reset and the Change
' handlers work again.
Trata_Erro:
        fLoading = False

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub
TrataErro:
        CR_s77ExibeMsg(Err, "Busca Dados")
        Resume Trata_Erro

    End Sub

    Private Sub sCarregaGrade()

        On Error GoTo TrataErro

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        fLoading = True

        Dim Cont As Short

        With grGrid
            ' Setting Rows to 1 drops every data row and keeps only the header.
            .Rows = 1
            ' Pads the grid with blank rows to fill its visible height; for example, a height of
            ' 2300 gives 10 rows, the header plus 9 blank ones.
            .Rows = .Height / 230
        End With

        Cont = 0
        With oCadDMsg
            ' Loads every message of the device for the grid, where sCarregaObjeto asks for group
            ' 1 and a single type.
            .Carrega(mCodDisp, 0, 0)
            For Each oDMsg In .Mensagens
                Cont = Cont + 1
                With grGrid
                    ' Adds a row whenever there are more messages than padding rows.
                    If Cont > .Rows - 1 Then
                        .Rows = Cont + 1
                    End If
                    .Row = Cont
                    .Col = 0
                    .Text = oDMsg.TipoMensagem

                    .Col = 1
                    .Text = cbTipoMsg.List(oDMsg.TipoMensagem)

                    .Col = 2
                    .Text = oDMsg.MsgLinha1
                End With
                ' Lets the UI process events between rows while the grid fills.
                VBLibrary.VB6Methods.DoEvents6()
            Next
        End With

        ' The tab control is only enabled here when at least one message was listed.
        If Cont > 0 Then
            SSTab1.Enabled = True
        End If

Trata_Erro:
        fLoading = False

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub

TrataErro:
        CR_s77ExibeMsg(Err, "Carga da Tela")
        Resume Trata_Erro
        ' This line follows Resume Trata_Erro and is never reached.
        Resume

    End Sub

    Private Sub sLimpaTela()
        On Error GoTo TrataErro

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True

        ' Resetting the combos and text boxes would fire their Change handlers; fLoading keeps
        ' them from touching the toolbar.
        cbTipoMsg.ListIndex = 0
        cbTipoMsg.Enabled = False
        txMsgLinha1.Text = ""
        txMsgLinha2.Text = ""
        txNroCaracteresUsados.Text = ""

        cbEstilo.ListIndex = 0
        txTempoExibicao.Text = ""

Trata_Erro:
        fLoading = False

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub

TrataErro:
        CR_s77ExibeMsg(Err, "Limpeza da Tela")
        Resume Trata_Erro

    End Sub

    Private Sub Form_Load() Handles MyBase.Load

        setaHelpContextID(Me)

        Icon = FMDI.Icon

        'home Coordinates
        CR_s77SetLeftPos(Me, 0)

        'Inicialização do relatório
        CR_s77SetRPreviewDim(Report1, _
                             Me.lblTitulo.Caption)

        ' Selects the privilege set used by every CR_f76ChecaUsrPriv call on this form.
        sUsrPrivInd = L_LIB.A_Priv.CadDispositivos


        SSTab1.Tab = 0
        SSTab1.TabCaption(1) = "..."
        SSTab1.TabEnabled(1) = False

        ' The insertion order is significant, because each item's index is the stored type code
        ' and column 1 of the grid looks names up by that index.
        cbTipoMsg.AddItem("Padrão", -1)
        cbTipoMsg.AddItem("Entrada", -1)
        cbTipoMsg.AddItem("Saída", -1)
        cbTipoMsg.ListIndex = 0

        cbEstilo.AddItem("Desativado", -1)
        cbEstilo.AddItem("Matricula", -1)
        cbEstilo.AddItem("Data/Hora", -1)
        cbEstilo.AddItem("Personalizada", -1)
        cbEstilo.AddItem("Saudação", -1)
        cbEstilo.ListIndex = 0


        'Seta a Conexão dos objetos
        With oCadDMsg

            ' The data object must get its class and connection before the first Carrega, which
            ' happens in Exibe.
            .BDClasse = HSIS.BDClasse
            SetaConexao(.BDConexao)

        End With


    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        ' Errors are ignored so that closing the form always finishes.
        On Error Resume Next
        ' Restaura tamanho da página principal
        CR_s77SetLeftPos(Me, 1)

        oCadDMsg = Nothing
        oDMsg = Nothing

    End Sub

    Private Sub grGrid_Click() Handles grGrid.Click

        With grGrid
            .Col = 0
            ' Column 0 holds the type code, so the header row and blank padding rows both yield
            ' -1, which makes EXCLUI do nothing.
            If .Row = 0 OrElse .Text = "" Then
                iCodigo = -1
                CRTBAR1.CR_SetBarra("1222221")
            Else
                iCodigo = .Text
                sCarregaObjeto()
                CRTBAR1.CR_SetBarra("2112111")
                ' Extends the selection to the last column so that the whole row is highlighted.
                .ColSel = .Cols - 1
            End If
        End With
    End Sub

    Private Sub grGrid_DblClick() Handles grGrid.DblClick

        With grGrid
            .Col = 0
            If .Row = 0 OrElse .Text = "" Then
                iCodigo = -1
                CRTBAR1.CR_SetBarra("1222221")
            Else
                iCodigo = .Text
                sCarregaObjeto()
                ' Unlike a single click, this also triggers the toolbar's edit button, so the
                ' loaded record opens for editing.
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbEdicao)
                .ColSel = .Cols - 1
            End If
        End With

    End Sub

    Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
        ' Leaving the edit tab, which is index 1, triggers a re-query.
        If PreviousTab = 1 Then
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbReconsulta)
        End If
    End Sub

    ''' <summary>
    ''' A user edit to any field changes the toolbar state; the other field handlers below do the
    ''' same.
    ''' </summary>
    Private Sub txMsgLinha1_Change() Handles txMsgLinha1.Change
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221121")
        End If
    End Sub

    Private Sub txMsgLinha2_Change() Handles txMsgLinha2.Change
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221121")
        End If
    End Sub

    Private Sub txNroCaracteresUsados_Change() Handles txNroCaracteresUsados.Change
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221121")
        End If
    End Sub

    Private Sub txTempoExibicao_Change() Handles txTempoExibicao.Change
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221121")
        End If
    End Sub
End Class
