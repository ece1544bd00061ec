''' <summary>
''' Maintains a register of devices: a grid on the first tab lists the devices returned by
''' oCadDisp.Carrega(0, False), and the second tab edits one record. Toolbar keys handled in
''' CRTBAR1_Clicado check privileges, switch tabs and call oCadDisp to add, update or delete;
''' afterwards they click Cancel, which clears the form and reloads the grid. The loaders share the
''' fLoading flag so that filling text boxes, combos and checkboxes from code does not put the
''' toolbar into its edited state. Callers must call Exibe to build the grid and show the form. In
''' selection mode the current odisp is returned through the Selecao event.
''' </summary>
Friend Class f77CadDispositivo

    Inherits VBLibrary.VB6Form
#Region "Componentes "

    ''' <summary>
    ''' Data object used for listing, loading by code, getting the next code, and saving or deleting
    ''' device records.
    ''' </summary>
    Private oCadDisp As New o77CadDispositivo
    ''' <summary>
    ''' The record being edited, added or returned on selection. sCarregaGrade also uses this field
    ''' as its For Each variable, so after a grid load it holds the last listed device until
    ''' sCarregaObjeto or INCLUI replaces it.
    ''' </summary>
    Private odisp As New o77Dispositivo
    Private WithEvents fCadLocAcc As f77CadLocalAcesso
    Private WithEvents fCadFabREP As f77CadFabricante
    Private WithEvents fCadDispMsg As f77CadDispMsg
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    ''' <summary>
    ''' Raised only by the SELECT toolbar key, with the current odisp, just before the form unloads.
    ''' </summary>
    Public Event Selecao(ByVal odisp As o77Dispositivo)
#End Region
#Region "Variáveis "
    Private oCadLocal As New o77CadLocalAcesso
    Private oCadFab As New o77CadFabricante
    ''' <summary>
    ''' Privilege key read in Form_Load and passed to every privilege check in CRTBAR1_Clicado.
    ''' </summary>
    Private sUsrPrivInd As String = ""
    ''' <summary>
    ''' While True, every Change/Click handler on the edit controls returns early, so loading or
    ''' clearing the form from code is not treated as a user edit.
    ''' </summary>
    Private fLoading As Boolean
    ''' <summary>
    ''' Chooses between Inclui and Edita in SALVA. INCLUI sets it to True; EDITA and CANCELA set it
    ''' to False.
    ''' </summary>
    Private fInclusao As Boolean
    ''' <summary>
    ''' Set by Exibe and consumed once by sCarregaGrade, which then resets it so later reloads do
    ''' not open the record again.
    ''' </summary>
    Private fModoExibe As Boolean
    ''' <summary>
    ''' Code of the current device: -1 after a header or empty-cell click, the next code during an
    ''' insert, otherwise the code read from the grid or passed to Exibe.
    ''' </summary>
    Private iCodigo As Short
#End Region

    Private Sub cbCOMVelocidade_Click() Handles cbCOMVelocidade.Click
        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBarra("2221121")
    End Sub

    Private Sub cbModoComunicacao_Click() Handles cbModoComunicacao.Click
        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBarra("2221121")
    End Sub

    Private Sub cbTipoComunicacao_Click() Handles cbTipoComunicacao.Click
        ' Serial (index 0) enables the COM fields. Every other type disables and clears them
        ' through sSetSerial before the index range is checked.
        If Not fLoading Then

            If cbTipoComunicacao.ListIndex = 0 Then
                sSetSerial(True)
            Else
                sSetSerial(False)
                ' Indices 2 to 5 (USB, Modem, S485, GPRS) show error 954 and return before the
                ' toolbar update; the combo keeps the chosen index.
                If cbTipoComunicacao.ListIndex > 1 Then
                    CR77Lib.oErr.CR_ExibeErros(954, "", 16, "Crítica", 1)
                    Exit Sub
                End If
            End If

            CRTBAR1.CR_SetBarra("2221121")
        End If

    End Sub

    Private Sub chkCatraca_Click() Handles chkCatraca.Click
        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBarra("2221121")
    End Sub

    Private Sub chkSituacao_Click() Handles chkSituacao.Click
        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBarra("2221121")
    End Sub

    Private Sub cmdFabricante_Click() Handles cmdFabricante.Click
        ' Assigning a new instance to the WithEvents field moves the Handles binding to it, so
        ' fCadFabREP_Selecao receives the pick. Val of an empty code box passes 0.
        fCadFabREP = New f77CadFabricante
        VBLibrary.VB6Methods.Load6(fCadFabREP)
        fCadFabREP.Exibe(True, Val(txCodFabricante.Text))

    End Sub

    Private Sub cmdLotacao_Click() Handles cmdLotacao.Click

        With PL1
            .Indice = 0
            .Tipo = CRPLst80.crEnumTipoPickList.cr_PLTipoTabela
            .Titulo = "Lotações"
            .Campo1 = "lotCodLotacao"
            .Campo2 = "lotDenominacao"
            ' The company code has its single quotes doubled before being placed inside the SQL
            ' literal. The list is limited to lotações with lotTipoLotacao = 0 and lotHabilitado =
            ' 0.
            .Sql = "LOTACAO" & " WHERE " & "lotCodEmpresa='" & Replace(CR77Lib.P_EmpLotac, "'", "''") & "' AND lotTipoLotacao = 0 AND " & "lotHabilitado=0"
            .SqlOrdCod = "ORDER BY " & "lotCodLotacao ASC"
            .SqlOrdAlfa = "ORDER BY " & "lotDenominacao ASC"
            .Ativa()
        End With
    End Sub

    Private Sub cmdMsg_Click() Handles cmdMsg.Click

        ' The message form gets the device code and name as typed, so an unsaved code is passed as
        ' is.
        fCadDispMsg = New f77CadDispMsg
        VBLibrary.VB6Methods.Load6(fCadDispMsg)

        fCadDispMsg.CodDispositivo = txCodigo.Text
        fCadDispMsg.NomeDispositivo = txDenominacao.Text

        fCadDispMsg.Exibe(False, 0)

    End Sub

    Private Sub fCadFabREP_Selecao(ByVal FabREP As o77Fabricante) Handles fCadFabREP.Selecao
        txCodFabricante.Text = FabREP.Codigo
        lblFabricante.Caption = FabREP.RazaoSocial
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        ' Connects the three data objects and the pick list to the login's connection and class
        ' before any load runs; sCarregaGrade and sCarregaObjeto depend on this.
        CR77Lib.setaHelpContextID(Me)

        fCadLocAcc = New f77CadLocalAcesso
        fCadFabREP = New f77CadFabricante

        Me.Icon = CR77LibView.FMDI.Icon

        CR77Lib.CR_s77SetLeftPos(Me, 0)

        CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.lblTitulo.Caption)

        sUsrPrivInd = L_LIB.A_Priv.CadDispositivos

        oCadDisp.BDClasse = CR77LibLogin.HSIS.BDClasse
        CR77LibLogin.SetaConexao(oCadDisp.BDConexao)
        oCadLocal.BDClasse = CR77LibLogin.HSIS.BDClasse
        CR77LibLogin.SetaConexao(oCadLocal.BDConexao)
        oCadFab.BDClasse = CR77LibLogin.HSIS.BDClasse
        CR77LibLogin.SetaConexao(oCadFab.BDConexao)
        CR77LibLogin.SetaConexao(PL1.DBConexao)
        PL1.DBClasse = CR77LibLogin.HSIS.BDClasse

        Me.SSTab1.Tab = 0

        Me.SSTab1.TabCaption(1) = "..."

        Me.SSTab1.TabEnabled(1) = False

        Me.lblFabricante.Caption = ""
        Me.lblLocal.Caption = ""

        ' Set before the combos are filled because setting ListIndex fires their Click handlers,
        ' which would otherwise mark the form as edited.
        fLoading = True

        Me.cbTipoComunicacao.AddItem("Serial", -1)       ' Index 0
        Me.cbTipoComunicacao.AddItem("Tcpip", -1)        ' Index 1
        Me.cbTipoComunicacao.AddItem("USB", -1)          ' Index 2
        Me.cbTipoComunicacao.AddItem("Modem", -1)        ' Index 3
        Me.cbTipoComunicacao.AddItem("S485", -1)         ' Index 4
        Me.cbTipoComunicacao.AddItem("GPRS", -1)         ' Index 5

        ' The list order is the stored code order that SALVA writes and sCarregaObjeto reads back,
        ' so new items must be appended, not inserted.
        Me.cbTipoComunicacao.ListIndex = 1

        Me.cbModoComunicacao.AddItem("Offline", -1)       ' Index 0
        Me.cbModoComunicacao.AddItem("Online", -1)        ' Index 1
        Me.cbModoComunicacao.AddItem("OnOff", -1)         ' Index 2
        Me.cbModoComunicacao.AddItem("OnOffCtrl", -1)     ' Index 3

        Me.cbModoComunicacao.ListIndex = 1

        Me.cbCOMVelocidade.AddItem("9600", -1)       ' Index 0
        Me.cbCOMVelocidade.AddItem("19200", -1)      ' Index 1
        Me.cbCOMVelocidade.AddItem("57600", -1)      ' Index 2
        Me.cbCOMVelocidade.AddItem("115200", -1)     ' Index 3


        Me.cbCOMVelocidade.ListIndex = 2

        ' Matches the Tcpip default chosen above: the serial fields start disabled, and the speed
        ' combo is reset to index 2 (57600).
        sSetSerial(False)

        fLoading = False
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next

        CR77Lib.CR_s77SetLeftPos(Me, 1)

        VBLibrary.VB6Methods.Unload6(f77CadDispMsg)
        ' The default instance is unloaded by type name, while the picker fields are only
        ' released.
        fCadLocAcc = Nothing
        fCadFabREP = Nothing
        oCadDisp = Nothing
        oCadFab = Nothing

        odisp = Nothing

    End Sub

    Private Sub cmdCodLocal_Click() Handles cmdCodLocal.Click
        fCadLocAcc = New f77CadLocalAcesso
        VBLibrary.VB6Methods.Load6(fCadLocAcc)
        fCadLocAcc.Exibe(True, Val(txCodLocal.Text))
    End Sub

    Private Sub fCadLocAcc_Selecao(ByVal LocalAcesso As o77LocalAcesso) Handles fCadLocAcc.Selecao
        Me.txCodLocal.Text = LocalAcesso.Codigo
        Me.lblLocal.Caption = LocalAcesso.Denominacao
    End Sub

    Private Sub grGrid_Click() Handles grGrid.Click

        Dim grg As VBLibrary.VB6MSFlexGrid

        grg = grGrid
        With grg
            ' Reads column 0, the zero-padded code; assigning it to the Short iCodigo converts it,
            ' so "0007" becomes 7.
            .Col = 0

            ' Row 0 is the header and an empty code cell is a padding row. Both clear the
            ' selection to -1 and restore the browse toolbar.
            If .Row = 0 OrElse Me.grGrid.Text = "" Then
                iCodigo = -1
                CRTBAR1.CR_SetBarra("1222220")
            Else
                iCodigo = .Text
                txCodigo.Text = iCodigo
                Call sCarregaObjeto()
                CRTBAR1.CR_SetBarra("2112110")
                ' Extends the selection to the last column so the whole row is highlighted.
                .ColSel = .Cols - 1
            End If
        End With
    End Sub

    ''' <summary>
    ''' Only pick list 0 (lotações) is handled: Retorno1 and Retorno2 are copied into the code box
    ''' and the name label.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        Select Case Indice
            Case 0
                Me.txCodLotacao.Text = PL1.Retorno1
                Me.lblLotacao.Caption = PL1.Retorno2
        End Select
    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, OndeOcorreu, Tipo)
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
    End Sub

    Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
        ' Leaving the edit tab (index 1) by clicking a tab acts as pressing Voltar on the toolbar.
        Select Case PreviousTab
            Case 1
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.cr_tbVoltar)
        End Select
    End Sub

    Private Sub txCodFabricante_Change() Handles txCodFabricante.Change
        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBarra("2221121")
    End Sub

    Private Sub txCodLocal_Change() Handles txCodLocal.Change
        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBarra("2221121")
    End Sub

    Private Sub txCodLotacao_Change() Handles txCodLotacao.Change
        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBarra("2221121")
    End Sub

    Private Sub txCOMNroDispositivo_Change() Handles txCOMNroDispositivo.Change
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221121")
        End If
    End Sub

    Private Sub txCOMPorta_Change() Handles txCOMPorta.Change
        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBarra("2221121")
    End Sub

    Private Sub txDenominacao_Change() Handles txDenominacao.Change
        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBarra("2221121")
    End Sub

    Private Sub txEnderIP_Change() Handles txEnderIP.Change
        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBarra("2221121")
    End Sub

    Private Sub txNroFabricacao_Change() Handles txNroFabricacao.Change
        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBarra("2221121")
    End Sub

    Private Sub txPortaTCP_Change() Handles txPortaTCP.Change
        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBarra("2221121")
    End Sub

    ''' <summary>
    ''' ModoSelecao enables the select button and, with pCodigo above 0, makes the first grid load
    ''' open that record. The grid is set up before sCarregaGrade fills it.
    ''' </summary>
    Public Sub Exibe(ByVal ModoSelecao As Boolean, ByVal pCodigo As Short)

        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)

        CRTBAR1.CR_PermiteSelecao = ModoSelecao
        CRTBAR1.CR_SetBarra("1222220")

        fModoExibe = ModoSelecao
        iCodigo = pCodigo
        ' Configuar o grid
        With grGrid
            .Cols = 2
            .Row = 0
            .Col = 0
            .ColAlignment(0) = 7
            .ColWidth(0) = 950
            .Text = "Cód."
            .Col = 1
            .ColAlignment(1) = 2
            ' Column 1 takes the remaining width: the 950 of the code column plus 315 are
            ' subtracted from the grid width.
            .ColWidth(1) = (grGrid.Width - 1265)
            .Text = "Denominação"
        End With
        sCarregaGrade()
        Me.Show(0, Nothing)

    End Sub

    Public Sub MostraTituloTBar(ByVal Mostra As Boolean)
        CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As Object)
        On Error GoTo LTrata

        ' Save and delete finish by clicking Cancel, so after either the form returns to the list
        ' tab with cleared fields and a freshly loaded grid.
        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub

            Case "SELECT"
                RaiseEvent Selecao(odisp)
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub

            Case "EDITA"
                ' EDITA changes only the tab and toolbar. The fields keep what sCarregaObjeto
                ' loaded from the grid click.
                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivEdita, 0) Then Exit Sub
                fInclusao = False
                SSTab1.Tab = 1
                SSTab1.TabCaption(1) = "Edição"
                SSTab1.TabEnabled(1) = True
                CRTBAR1.CR_SetBarra("2112110")

            Case "INCLUI"
                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivEdita, 0) Then Exit Sub
                sLimpaTela()
                fInclusao = True
                ' The next code comes from the data object and is shown at once. The record is
                ' written only on SALVA.
                iCodigo = oCadDisp.Proximo()
                txCodigo.Text = iCodigo
                odisp = New o77Dispositivo
                CRTBAR1.CR_SetBarra("2222120")
                SSTab1.Enabled = True
                SSTab1.Tab = 1
                SSTab1.TabEnabled(1) = True
                SSTab1.TabCaption(1) = "Inclusão"

            Case "EXCLUI"
                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivExclui, 0) Then Exit Sub
                If txCodigo.Text = "" Then Exit Sub
                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
                ' Reuses the current odisp object and only sets its code; an empty code box was
                ' already rejected above.
                odisp.Codigo = CShort(txCodigo.Text)
                oCadDisp.Exclui(odisp)
                CR77Lib.oAudit.CR_Registra("Cad. Dispositivo/Exclusão Código: " & txCodigo.Text)
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crCancela)

            Case "SALVA"
                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivEdita, 0) Then Exit Sub
                ' A blank or all-space name shows error 980 and stops before any field is copied
                ' or saved.
                If Trim(txDenominacao.Text) = "" Then
                    CR77Lib.oErr.CR_ExibeErros(980, "", 16, "Crítica", 1)
                    Exit Sub
                End If

                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

                ' The list positions are the stored codes (see Form_Load).
                With odisp
                    .Codigo = CShort(txCodigo.Text)
                    .Denominacao = txDenominacao.Text
                    .TipoComunicacao = cbTipoComunicacao.ListIndex
                    .ModoComunicacao = cbModoComunicacao.ListIndex
                    .Catraca = chkCatraca.Value
                    .COMNroDispositivo = txCOMNroDispositivo.Text
                    .COMPorta = txCOMPorta.Text
                    .COMVelocidade = cbCOMVelocidade.ListIndex
                    .Situacao = chkSituacao.Value
                    ' Val turns an empty box into 0, which sCarregaObjeto later treats as "no
                    ' access location". The same applies to CodFabricante below.
                    .CodLocal = Val(txCodLocal.Text)
                    .EndIP = txEnderIP.Text
                    .PortaTCP = txPortaTCP.Text
                    .NroFabREP = txNroFabricacao.Text
                    .CodLotacao = txCodLotacao.Text
                    .CodFabricante = Val(txCodFabricante.Text)
                End With
                If fInclusao Then
                    oCadDisp.Inclui(odisp)
                Else
                    oCadDisp.Edita(odisp)
                End If
                ' The audit text records the action and code, e.g. "Cad.
                ' Dispositivo/Inclui/Código: 12".
                CR77Lib.oAudit.CR_Registra("Cad. Dispositivo/" & If(fInclusao, "Inclui/", "Edita/") & "Código: " & txCodigo.Text)
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crCancela)

            Case "CANCELA"
                CRTBAR1.CR_SetBarra("1222220")
                SSTab1.Tab = 0
                SSTab1.TabCaption(1) = "..."
                SSTab1.TabEnabled(1) = False
                fInclusao = False
                sLimpaTela()
                sCarregaGrade()

            Case "IMPRIME"
                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivImprime, 0) Then Exit Sub
                ' Only checks the print privilege and yields to pending events. No report is
                ' produced here.
                VBLibrary.VB6Methods.DoEvents6()

        End Select

LFim:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub
' Any runtime error in a branch is shown to the user, and execution resumes at LFim so the cursor
' is always restored.
LTrata:
        CR77Lib.CR_s77ExibeMsg(Err, "Operação")
        Resume LFim
    End Sub

    Private Sub sCarregaGrade()
        Dim Registros As Short, iLinhaAux As Short
        Dim grg As VBLibrary.VB6MSFlexGrid

        On Error GoTo LTrata

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        ' limpa os dados da grade
        With grGrid
            ' Setting Rows to 1 first removes every old data row. The second assignment then adds
            ' empty rows to fill the visible height.
            .Rows = 1

            ' redimensiona a grade de acordo com a janela
            .Rows = (grGrid.Height / 230)
        End With

        Registros = 0

        With oCadDisp
            .Carrega(0, False)

            For Each odisp In .Dispositivos

                Registros = Registros + 1

                grg = grGrid
                With grg
                    ' The grid grows by one row only when the records outnumber the visible rows:
                    ' with 10 rows, the 10th record raises Rows to 11.
                    If (Registros > grg.Rows - 1) Then .Rows = Registros + 1

                    .Row = Registros
                    .Col = 0
                    ' Pads the code to at least four digits, so code 7 appears as 0007.
                    .Text = VBLibrary.VB6Methods.Format6(odisp.Codigo, "000#", 0, 0)

                    ' Remembers the grid row of the requested code for the Exibe opening below. If
                    ' the code is not listed, iLinhaAux stays 0 and the header row is selected.
                    If iCodigo = odisp.Codigo Then iLinhaAux = Registros

                    .Col = 1
                    .Text = odisp.Denominacao

                End With

                VBLibrary.VB6Methods.DoEvents6()
            Next
        End With

        If Registros > 0 Then
            Me.SSTab1.Enabled = True

            ' Runs only on the first load after Exibe with a positive code: it loads that record,
            ' highlights its row and presses toolbar button 4.
            If fModoExibe = True And iCodigo > 0 Then
                sCarregaObjeto()
                grGrid.Row = iLinhaAux
                grGrid.Col = 0
                grGrid.ColSel = grGrid.Cols - 1
                CRTBAR1.CR_ClicaBotao(4)
                fModoExibe = False
            End If

        End If

LFim:
        fLoading = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub
LTrata:
        CR77Lib.CR_s77ExibeMsg(Err, "Carga da Tela")
        Resume LFim
    End Sub

    Private Sub sCarregaObjeto()

        On Error GoTo LTrata

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        fLoading = True

        Dim oCodLocal As o77LocalAcesso
        Dim oCodFab As o77Fabricante

        With oCadDisp
            ' Reloads the data object for just iCodigo. The first item of its collection becomes
            ' the edited record.
            .Carrega(iCodigo, False)
            If Not .Dispositivos Is Nothing Then
                odisp = oCadDisp(1)
                With odisp
                    txCodigo.Text = .Codigo
                    txDenominacao.Text = .Denominacao
                    cbTipoComunicacao.ListIndex = .TipoComunicacao
                    ' sSetSerial must run before the COM fields are filled, because disabling the
                    ' serial frame clears those fields.
                    sSetSerial(.TipoComunicacao = 0)
                    cbModoComunicacao.ListIndex = .ModoComunicacao
                    chkCatraca.Value = .Catraca
                    txCOMNroDispositivo.Text = .COMNroDispositivo
                    txCOMPorta.Text = .COMPorta
                    cbCOMVelocidade.ListIndex = .COMVelocidade
                    chkSituacao.Value = .Situacao
                    txCodLocal.Text = ""
                    ' A location code of 0 means none. A positive code is looked up for the label,
                    ' and the label is left unchanged if the lookup returns no collection.
                    If .CodLocal > 0 Then
                        txCodLocal.Text = .CodLocal

                        oCadLocal.Carrega(CR77LibLogin.HSIS.CodEmpresa, .CodLocal)
                        If Not oCadLocal.LocaisAcesso Is Nothing Then
                            oCodLocal = oCadLocal(1)
                            lblLocal.Caption = oCodLocal.Denominacao
                        End If
                    Else
                        txCodLocal.Text = ""
                        lblLocal.Caption = ""
                    End If

                    txEnderIP.Text = .EndIP

                    txPortaTCP.Text = .PortaTCP

                    txNroFabricacao.Text = .NroFabREP

                    txCodLotacao.Text = .CodLotacao
                    ' The lotação name is looked up from the code just placed in the text box,
                    ' using the same company code as the pick list.
                    lblLotacao.Caption = CR77Lib.oModObj.CR_fGetNomeLotacao(CR77Lib.P_EmpLotac, Me.txCodLotacao.Text)

                    If .CodFabricante > 0 Then
                        txCodFabricante.Text = .CodFabricante

                        oCadFab.Carrega(Val(txCodFabricante.Text))
                        If Not oCadFab.Fabricantes Is Nothing Then
                            oCodFab = oCadFab(1)
                            lblFabricante.Caption = oCodFab.RazaoSocial
                        End If
                    Else
                        txCodFabricante.Text = ""
                        lblFabricante.Caption = ""
                    End If

                End With
            End If
        End With

LFim:
        fLoading = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub
LTrata:
        CR77Lib.CR_s77ExibeMsg(Err, "Busca Dados")
        Resume LFim
    End Sub

    Private Sub sLimpaTela()

        On Error GoTo LTrata

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        ' Guards the handlers while defaults are written, so clearing the form does not mark it as
        ' edited.
        fLoading = True

        txCodigo.Text = ""
        txDenominacao.Text = ""
        ' Restores the same defaults as Form_Load: Tcpip, Online and 57600.
        cbTipoComunicacao.ListIndex = 1
        cbModoComunicacao.ListIndex = 1
        txEnderIP.Text = ""
        txPortaTCP.Text = ""
        chkCatraca.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        txCOMNroDispositivo.Text = ""
        txCOMPorta.Text = ""
        cbCOMVelocidade.ListIndex = 2
        chkSituacao.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        txCodLocal.Text = ""
        lblLocal.Caption = ""
        txCodFabricante.Text = ""
        lblFabricante.Caption = ""
        txNroFabricacao.Text = ""
        sSetSerial(False)

        txCodLotacao.Text = ""
        lblLotacao.Caption = ""

LFim:
        fLoading = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub

LTrata:
        CR77Lib.CR_s77ExibeMsg(Err, "Limpeza da Tela")
        Resume LFim

    End Sub

    ''' <summary>
    ''' Enables the serial frame, its labels and the COM controls together. Disabling also clears
    ''' the port fields and resets the speed to index 2.
    ''' </summary>
    Private Sub sSetSerial(ByVal pModo As Boolean)

        Me.frSerial.Enabled = pModo
        Me.Label5.Enabled = pModo
        Me.Label6.Enabled = pModo
        Me.Label7.Enabled = pModo
        Me.txCOMNroDispositivo.Enabled = pModo
        Me.txCOMPorta.Enabled = pModo
        Me.cbCOMVelocidade.Enabled = pModo

        If pModo = False Then
            txCOMNroDispositivo.Text = ""
            txCOMPorta.Text = ""
            cbCOMVelocidade.ListIndex = 2
        End If

    End Sub
End Class
