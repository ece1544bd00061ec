''' <summary>
''' Maintains a register of badges: a list showing each badge's code with its enabled and in-use
''' flags, and an edit frame to add, change or delete one. Exibe sets up the toolbar and the
''' database connection, fills the list through sCarregaGrade and shows the form. Picking a row
''' loads that badge into the editor through sCarregaObjeto. Toolbar buttons arrive in
''' CRTBAR1_Clicado, which checks privileges, writes through oCadCracha, records an audit entry and
''' then presses the cancel button, whose CANCELA case clears the editor and reloads the list. The
''' fLoading flag, shared by every loader, stops change events raised while filling the screen from
''' switching the toolbar state.
''' </summary>
Friend Class f77CadCracha
    Inherits VBLibrary.VB6Form

    Public Event Selecao(ByVal oCracha As CtrPto.o77Cracha)

    ''' <summary>
    ''' Loads and writes badges; its Crachas collection is replaced on every Carrega, by both the
    ''' list load and the single-badge load.
    ''' </summary>
    Private oCadCracha As New CtrPto.o77CadCracha
    ''' <summary>
    ''' The badge being edited, or the one handed to Selecao; the loop in sCarregaGrade also assigns
    ''' it on each pass.
    ''' </summary>
    Private oCracha As New CtrPto.o77Cracha

    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    Dim sUsrPrivInd As String = ""

    ''' <summary>
    ''' True while code fills controls, so the Change and Click handlers ignore events that the user
    ''' did not cause.
    ''' </summary>
    Dim fLoading As Boolean
    Dim fInclusao As Boolean
    ''' <summary>
    ''' When True, the next sCarregaGrade selects the row whose code equals iCodigo, then clears
    ''' this flag.
    ''' </summary>
    Dim fModoExibe As Boolean

    Dim iNumDigitos As Short
    Dim fUsaDV As Boolean
    Dim iDV As Short
    ''' <summary>
    ''' Code of the badge to select or load, kept as text; compared with each Codigo in
    ''' sCarregaGrade and passed to Carrega by sCarregaObjeto.
    ''' </summary>
    Dim iCodigo As String = ""

    ''' <summary>
    ''' A user edit sets the same toolbar string as the other edit controls; the fLoading test skips
    ''' it during sLimpaTela and sCarregaObjeto.
    ''' </summary>
    Private Sub cbVia_Change() Handles cbVia.Change
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221120")
        End If
    End Sub

    Private Sub chkEmUso_Click() Handles chkEmUso.Click
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221120")
        End If
    End Sub

    Private Sub chkHabilitado_Click() Handles chkHabilitado.Click
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221120")
        End If
    End Sub

    ''' <summary>
    ''' Forces one automatic selection of the searched code, then restores the caller's fModoExibe
    ''' so the search does not change selection mode.
    ''' </summary>
    Private Sub cmdBusca_Click() Handles cmdBusca.Click
        Dim fSave As Boolean

        fSave = fModoExibe

        CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBBotaoAtualizar)
        fModoExibe = True
        iCodigo = txCracha.Text
        sCarregaGrade()

        fModoExibe = fSave
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        ' *************************************************** 
        '
        '    Carrega as informacoes iniciais 
        '
        ' *************************************************** 
        CR77Lib.setaHelpContextID(Me)

        Me.Icon = CR77LibView.FMDI.Icon
        CR77Lib.CR_s77SetLeftPos(Me, 0)

        CR77LibRelats.CR_s77SetRPreviewDim(Report1, lblTitulo.Caption)

        ' Privilege key checked before every edit, insert and delete.
        sUsrPrivInd = L_LIB.A_Priv.CadCracha

        frEdicao.Enabled = False

        List2.Top = 1620

        cbVia.AddItem("1", -1)
        cbVia.AddItem("2", -1)
        cbVia.AddItem("3", -1)
        cbVia.ListIndex = 0

        With L_LIB.oRegParam
        End With

        ' A parameter of 0 falls back to a width of 20 digits.
        If L_LIB.oRegParam.CrachaNumDigitos = 0 Then
            lblNroDigitos.Caption = "Número de dígitos: 20"
        Else
            lblNroDigitos.Caption = "Número de dígitos:  " & L_LIB.oRegParam.CrachaNumDigitos
        End If

        ' Width is read back from the caption's last three characters, e.g. "Número de dígitos:
        ' 8" gives "  8" and a MaxLength of 8; " 20" gives 20.
        txCodigo.MaxLength = Val(Strings.Right(lblNroDigitos.Caption, 3))
        txCracha.MaxLength = Val(Strings.Right(lblNroDigitos.Caption, 3))
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        CR77Lib.CR_s77SetLeftPos(Me, 1)
    End Sub

    Private Sub List1_Click() Handles List1.Click
        Dim sDesc As String

        sDesc = ""
        If List1.ListCount > 0 Then
            sDesc = List1.List(List1.ListIndex)
            ' Each row starts with the code padded to that width, so cutting the first width
            ' characters and trimming the padding gives the code, e.g. "     123 [SIM]" with width
            ' 8 gives "123".
            iCodigo = Trim(Strings.Left(sDesc, Val(Strings.Right(lblNroDigitos.Caption, 3))))
            txCodigo.Text = iCodigo
            sCarregaObjeto()
            CRTBAR1.CR_SetBarra("2112110")
        End If
    End Sub

    ''' <summary>
    ''' Same as a single click, then presses the Open button.
    ''' </summary>
    Private Sub List1_DblClick() Handles List1.DblClick
        Dim sDesc As String

        sDesc = ""
        If List1.ListCount > 0 Then
            sDesc = List1.List(List1.ListIndex)
            iCodigo = Trim(Strings.Left(sDesc, Val(Strings.Right(lblNroDigitos.Caption, 3))))
            txCodigo.Text = iCodigo
            sCarregaObjeto()
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBBotaoAbrir)
        End If
    End Sub

    ''' <summary>
    ''' Mode and connection are set before the first load, since sCarregaGrade reads through
    ''' oCadCracha.
    ''' </summary>
    Sub Exibe(ByVal ModoSelecao As Boolean, ByVal pCodigo As Short)
        Me.CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        Me.CRTBAR1.CR_PermiteSelecao = ModoSelecao
        Me.CRTBAR1.CR_SetBarra("1222220")

        With Me.oCadCracha
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BDConexao)
        End With

        Me.fModoExibe = ModoSelecao
        ' The Short becomes text here, so the match in sCarregaGrade compares against its decimal
        ' digits.
        Me.iCodigo = pCodigo

        sCarregaGrade()

        Me.Show(0, Nothing)
    End Sub

    Sub MostraTituloTBar(ByVal Mostra As Boolean)
        CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As Object)
        On Error GoTo Trata_Erro

        ' Any error shows a message and resumes at SAIDA to restore the arrow cursor; cases that
        ' exit early leave before the hourglass is set.
        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub

            Case "SELECT"
                ' Hands the current badge to the caller's handler before the form closes.
                RaiseEvent Selecao(Me.oCracha)
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub

            Case "EDITA"
                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivEdita, 0) Then Exit Sub
                Me.fInclusao = False
                ' The code is the key of the badge, so only its flags change.
                Me.frEdicao.Enabled = True
                Me.txCodigo.Enabled = False
                CRTBAR1.CR_SetBarra("2112110")

            Case "INCLUI"
                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivEdita, 0) Then Exit Sub
                sLimpaTela()
                Me.fInclusao = True
                ' A fresh object keeps the previously loaded badge's values out of the new record;
                ' fInclusao routes SALVA to Inclui and to the duplicate check.
                Me.oCracha = New CtrPto.o77Cracha
                Me.frEdicao.Enabled = True
                Me.txCodigo.Enabled = True
                CRTBAR1.CR_SetBarra("2222120")

            Case "EXCLUI"
                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivExclui, 0) Then Exit Sub
                If Trim(txCodigo.Text) = "" Then Exit Sub

                ' A badge that a person holds stays in the register.
                If Me.oCracha.EmUso = 1 Then
                    CR77Lib.oErr.CR_ExibeErros(967, "", 16, "Cad Crachá", 1)
                    Exit Sub
                End If

                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
                Me.oCracha.Codigo = Trim(txCodigo.Text)
                Me.oCadCracha.Exclui(Me.oCracha)
                CR77Lib.oAudit.CR_Registra("Cad. Crachá/Exclusão Código: " & txCodigo.Text)
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crCancela)

            Case "SALVA"
                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivEdita, 0) Then Exit Sub

                If Trim(txCodigo.Text) = "" Then
                    CR77Lib.oErr.CR_ExibeErros(972, "", 16, "Crítica", 1)
                    Exit Sub
                End If
                ' Only an insert can collide with an existing key, since editing disables
                ' txCodigo.
                If Me.fInclusao And Me.oCadCracha.BuscaChave(txCodigo.Text) Then
                    CR77Lib.oErr.CR_ExibeErros(45, "", 16, "Crítica", 1)
                    Exit Sub
                End If

                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

                ' Checkbox values (0 or 1) are stored as the Habilitado and EmUso flags; Via is
                ' the chosen number 1 to 3.
                With Me.oCracha
                    .Codigo = Trim(txCodigo.Text)
                    .Habilitado = chkHabilitado.Value
                    .EmUso = chkEmUso.Value
                    .Via = Val(cbVia.Text)
                    .Digito = Val(lblDV.Caption)
                End With
                If Me.fInclusao Then
                    Me.oCadCracha.Inclui(Me.oCracha)
                Else
                    Me.oCadCracha.Edita(Me.oCracha)
                End If
                CR77Lib.oAudit.CR_Registra("Cad. Crachá/" & If(Me.fInclusao, "Inclui/", "Edita/") & "Código: " & txCodigo.Text)

                ' The saved badge is the one selected after the reload.
                Me.iCodigo = Trim(txCodigo.Text)
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crCancela)

            ' Returns to browse mode: disables the frame, clears the fields and reloads the list,
            ' which is how EXCLUI and SALVA finish.
            Case "CANCELA"
                CRTBAR1.CR_SetBarra("1222220")
                Me.frEdicao.Enabled = False
                Me.fInclusao = False
                sLimpaTela()
                sCarregaGrade()

        End Select

SAIDA:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub

Trata_Erro:
        CR77Lib.CR_s77ExibeMsg(Err, "Operação")
        Resume SAIDA
    End Sub

    ''' <summary>
    ''' Rebuilds List1 from Carrega with the search text, one row per badge as padded code plus
    ''' "[SIM" or "[NÃO", ", Em uso" when in use, and "]".
    ''' </summary>
    Private Sub sCarregaGrade()
        On Error GoTo Trata_Erro

        Dim sCodigo As String

        Dim sHabil As String
        Dim sDesc As String
        Dim sUso As String

        Dim i As Short = -1

        Dim sZeros As String

        sCodigo = ""

        sHabil = ""
        sDesc = ""
        sUso = ""

        ' Padding of width spaces taken from the caption's last two characters, e.g. " 8" gives 8
        ' spaces and "20" gives 20.
        sZeros = VBLibrary.VB6Methods.String6(Val(Strings.Right(lblNroDigitos.Caption, 2)), " ")

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        Me.fLoading = True
        List1.Clear()
        ' Lets the cleared list repaint before the load starts.
        VBLibrary.VB6Methods.DoEvents6()

        With Me.oCadCracha
            .Carrega(txCracha.Text)

            ' List2 stands in for List1 while rows are added, and the two are swapped back at
            ' SAIDA, including after errors.
            List1.Visible = False
            List2.Visible = True

            If .Crachas Is Nothing Then
                GoTo SAIDA
            End If
            For Each oCracha In .Crachas

                ' Pads on the left and keeps the rightmost width characters, e.g. width 8 and code
                ' "123" give "     123".
                sCodigo = Strings.Right(sZeros & oCracha.Codigo, Val(Strings.Right(lblNroDigitos.Caption, 2)))

                If oCracha.Habilitado = 1 Then
                    sHabil = "SIM"
                Else
                    sHabil = "NÃO"
                End If

                If oCracha.EmUso = 1 Then
                    sUso = ", Em uso"
                Else
                    sUso = ""
                End If

                List1.AddItem((sCodigo & " [" & sHabil & sUso & "]"), -1)

                ' i stays -1 when no listed badge matches iCodigo; then the edit frame stays
                ' disabled and nothing is selected.
                If oCracha.Codigo = Me.iCodigo Then
                    i = List1.NewIndex
                End If
            Next
        End With

        If Me.List1.ListCount > 0 Then

            ' The editor is filled before the row is selected; clearing fModoExibe limits the
            ' automatic selection to one reload.
            If Me.fModoExibe And i >= 0 Then
                Me.frEdicao.Enabled = True
                sCarregaObjeto()
                Me.List1.ListIndex = i
                Me.fModoExibe = False
            End If
        End If

SAIDA:

        Me.List1.Visible = True
        Me.List2.Visible = False

        Me.fLoading = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow

        Exit Sub

Trata_Erro:
        CR77Lib.CR_s77ExibeMsg(Err, "Carga da Tela")
        Resume SAIDA
        Resume
    End Sub

    ''' <summary>
    ''' Fills the editor with the badge whose code is iCodigo, by reloading oCadCracha with that
    ''' code and taking its first item.
    ''' </summary>
    Private Sub sCarregaObjeto()
        On Error GoTo Trata_Erro

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        Me.fLoading = True

        With Me.oCadCracha
            .Carrega(Me.iCodigo)

            If Not .Crachas Is Nothing Then
                ' The collection index starts at 1; when Crachas is Nothing the fields keep their
                ' old values.
                oCracha = Me.oCadCracha(1)
                With Me.oCracha

                    txCodigo.Text = .Codigo
                    chkHabilitado.Value = .Habilitado
                    chkEmUso.Value = .EmUso

                End With
            End If
        End With

SAIDA:
        Me.fLoading = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow

        Exit Sub

Trata_Erro:
        CR77Lib.CR_s77ExibeMsg(Err, "Busca Dados")
        Resume SAIDA
    End Sub

    ''' <summary>
    ''' Resets the editor to a new badge's defaults: empty code, enabled, not in use, first Via;
    ''' fLoading keeps these assignments from setting the toolbar.
    ''' </summary>
    Private Sub sLimpaTela()
        On Error GoTo Trata_Erro

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        Me.fLoading = True

        txCodigo.Text = ""
        chkHabilitado.Value = 1
        cbVia.ListIndex = 0
        lblDV.Caption = ""
        chkEmUso.Value = 0

SAIDA:
        Me.fLoading = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow

        Exit Sub

Trata_Erro:
        CR77Lib.CR_s77ExibeMsg(Err, "Limpeza da Tela")
        Resume SAIDA
    End Sub

    Private Sub txCodigo_Change() Handles txCodigo.Change
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221120")
        End If
    End Sub

End Class
