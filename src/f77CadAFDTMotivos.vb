' Maintains a list of AFDT motivos (a code and a description) in a two-column grid, with an edit
' frame for adding, editing and deleting them, and can hand one back to the caller through the
' Selecao event when opened in selection mode. Form_Load points the oAFDMgr manager at the
' database, and Exibe sets up the toolbar and grid and then shows the form. A grid click loads the
' chosen record into lblCodigo and txDescricao. Every toolbar action goes through CRTBAR1_Clicado,
' and save and delete finish by firing Cancel, which clears the frame and reloads the grid. The
' fLoading flag keeps text written by code from counting as a user edit.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports CRLib80
Imports CRRegMgr80.CRRegistroMgr
Friend Class f77CadAFDTMotivos

    ''' <summary>
    ''' Source of the motivo list, the next free code, and saving and removal; it gets its BDClasse
    ''' and connection in Form_Load.
    ''' </summary>
    Private oAFDMgr As New o77AFDGerenciador
    ''' <summary>
    ''' Current motivo: filled by sCarregaObjeto on a grid click or replaced on save, and this
    ''' object is what SELECT raises.
    ''' </summary>
    Private oAFDTMot As New o77AFDTMotivo

    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios 'Gerenciador de relatórios

    ''' <summary>
    ''' Raised with oAFDTMot just before the form unloads on the select button.
    ''' </summary>
    Public Event Selecao(ByVal oAFDTMot As o77AFDTMotivo)

    Private sUsrPrivInd As String = ""

    ''' <summary>
    ''' True while code writes to the edit controls, so txDescricao_Change ignores those writes.
    ''' </summary>
    Private fLoading As Boolean 'flag para trabalhar no carregamento/manipulação de informações
    ''' <summary>
    ''' Picks "Inclui/" or "Edita/" in the audit text written on save.
    ''' </summary>
    Private fInclusao As Boolean 'flag para alterações ou inclusão de Classes
    Private fModoExibe As Boolean 'flag para tela de seleção/cadastro

    'controles de referência externa
    Private iCodigo As Short

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        MyBase.ObjectIsInitializing = False
    End Sub

    Public Sub MostraTituloTBar(ByVal Mostra As Boolean)
        CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub

    Public Sub Exibe(Optional ByVal ModoSelecao As Boolean = False, Optional ByVal pCodigo As Short = 0)
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_PermiteSelecao = ModoSelecao
        CRTBAR1.CR_SetBarra("1222220")
        fModoExibe = ModoSelecao

        iCodigo = pCodigo

        'configuração do grid
        With grGrid
            .Cols = 2

            .Row = 0
            .Col = 0
            .ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
            .ColWidth(0) = 950
            .Text = "Cód."

            .Col = 1
            .ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
            ' Column 1 gets the grid width less 1275, which is column 0's 950 plus 325 more; a
            ' 5000-wide grid gives 3725.
            .ColWidth(1) = .Width - 1275
            .Text = "Descrição"
        End With
        sCarregaGrade()

        'exibe form/artefatos/informações para controle
        Me.Show(0, Nothing)
    End Sub

    ''' <summary>
    ''' Dispatches on the button key; any error shows a message and exits through Trata_Sai, which
    ''' restores the arrow pointer.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error GoTo Trata_Erro

        Select Case Button.key
            Case "SAI"
                VB6Methods.Unload6(Me)
                Exit Sub

            Case "SELECT"
                RaiseEvent Selecao(oAFDTMot)
                VB6Methods.Unload6(Me)
                Exit Sub

            Case "EDITA"
                ' A failed privilege check just ends the handler with no change.
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivEdicao, 0) Then Exit Sub
                fInclusao = False

                frEdicao.Enabled = True
                frEdicao.Caption = "Edição"
                CRTBAR1.CR_SetBarra("2202120")

            Case "INCLUI"
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivEdicao, 0) Then Exit Sub

                sLimpaTela()
                fInclusao = True

                ' The code for the new record comes from the manager and lives only on the label
                ' until SALVA reads it back.
                lblCodigo.Text = CStr(oAFDMgr.AFDTProximoMotivo)

                CRTBAR1.CR_SetBarra("2222120")
                frEdicao.Enabled = True
                frEdicao.Caption = "Inclusão"

            Case "EXCLUI"
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivExclusao, 0) Then Exit Sub

                If oErr.CR_Msg(12, 292, "Exclusão") = vbYes Then
                    ' Removes by the code on the label; confirmed or not, Cancel then fires to
                    ' clear the frame and reload the grid.
                    oAFDMgr.AFDTRemoveMotivo(CShort(lblCodigo.Text))
                End If

                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)

            Case "SALVA"
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivEdicao, 0) Then Exit Sub

                'VALIDA OS DADOS DA TELA
                If Trim(txDescricao.Text) = "" Then
                    VB6Methods.MsgBox6("Falta descrição do motivo!", vbCritical, "Crítica")
                    Exit Sub
                End If

                Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
                ' A fresh object is built from the label and text box, so inclusion and edit both
                ' save through AFDTGravaMotivo; the audit entry records the mode and the code.
                oAFDTMot = New o77AFDTMotivo
                With oAFDTMot
                    .Codigo = CShort(lblCodigo.Text)
                    .Descricao = txDescricao.Text

                    oAFDMgr.AFDTGravaMotivo(oAFDTMot)

                    oAudit.CR_Registra("Cad. Mot AFDT/" & If(fInclusao, "Inclui/", "Edita/") & "Código: " & lblCodigo.Text)
                End With

                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)

            Case "CANCELA"
                CRTBAR1.CR_SetBarra("1202220")
                frEdicao.Enabled = False
                frEdicao.Caption = "<...>"
                fInclusao = False
                sLimpaTela()

                ' Reloading here is how saves and deletions show up in the list.
                sCarregaGrade()

            Case "IMPRIME"
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivImpressao, 0) Then Exit Sub

                VB6Methods.DoEvents6()
        End Select


Trata_Sai:
        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
        Exit Sub

Trata_Erro:
        Call CR_s77ExibeMsg(Err(), "Operação")
        Resume Trata_Sai
    End Sub

    ''' <summary>
    ''' Clears and relabels the grid, then writes one row per motivo from AFDTMotivos(0); codes are
    ''' formatted "000#", so 7 shows as "0007".
    ''' </summary>
    Private Sub sCarregaGrade()
        On Error GoTo Trata_Erro
        Dim colMotivos As New Collection
        Dim oMotivo As o77AFDTMotivo
        Dim i As Short

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        fLoading = True

        grGrid.Clear()

        'configuração do grid
        With grGrid
            .Cols = 2

            .Row = 0
            .Col = 0
            .ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
            .ColWidth(0) = 950
            .Text = "Cód."

            .Col = 1
            .ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
            .ColWidth(1) = .Width - 1275
            .Text = "Descrição"
        End With


        'vaza informações para edição do grid
        i = 0
        With oAFDMgr
            colMotivos = .AFDTMotivos(0)
            For Each oMotivo In colMotivos
                i = i + 1

                With grGrid
                    ' Rows are added only when the current count runs short; for example, i = 3
                    ' with Rows = 3 sets Rows to 4, and extra rows from a longer earlier load stay
                    ' as blank rows.
                    If i > .Rows - 1 Then
                        .Rows = i + 1
                    End If
                    .Row = CInt(i)

                    .Col = 0
                    .Text = VB6Methods.Format6(oMotivo.Codigo, "000#", 0, 0)

                    .Col = 1
                    .Text = oMotivo.Descricao
                End With

                ' Yields once per row so the form stays responsive during a long load.
                VB6Methods.DoEvents6()
            Next
        End With

Trata_Sai:
        fLoading = False
        colMotivos = Nothing

        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
        Exit Sub

Trata_Erro:
        Call CR_s77ExibeMsg(Err(), "Carga da Tela")
        Resume Trata_Sai
        Resume
    End Sub

    ''' <summary>
    ''' Asks the manager for the code on lblCodigo and shows the first match; a Nothing result
    ''' leaves the fields as they are.
    ''' </summary>
    Private Sub sCarregaObjeto()
        On Error GoTo Trata_Erro
        Dim colMotivos As New Collection

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        fLoading = True

        ' lblCodigo must hold a number here; an empty or non-numeric label raises an error that
        ' goes to the handler.
        colMotivos = oAFDMgr.AFDTMotivos(CShort(lblCodigo.Text))
        If Not colMotivos Is Nothing Then
            'vaza informações para objeto e tela
            oAFDTMot = colMotivos.Item(1)
            txDescricao.Text = oAFDTMot.Descricao
        End If

Trata_Sai:
        fLoading = False
        colMotivos = Nothing

        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
        Exit Sub

Trata_Erro:
        Call CR_s77ExibeMsg(Err(), "Busca Dados")
        Resume Trata_Sai
    End Sub

    ''' <summary>
    ''' Runs under fLoading so clearing the text box does not switch the toolbar to its edited
    ''' state.
    ''' </summary>
    Private Sub sLimpaTela()
        On Error GoTo Trata_Erro

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        fLoading = True

        lblCodigo.Text = ""
        txDescricao.Text = ""

Trata_Sai:
        fLoading = False
        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
        Exit Sub

Trata_Erro:
        Call CR_s77ExibeMsg(Err(), "Limpeza da Tela")
        Resume Trata_Sai
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)
        Me.Icon = FMDI.Icon
        CR_s77SetLeftPos(Me, 0)

        CR_s77SetRPreviewDim(Report1, lblTitulo.Caption)
        ' Privilege key checked by every action in CRTBAR1_Clicado.
        sUsrPrivInd = A_Priv.CadAFDTMotivo
        lblCodigo.Text = ""

        With oAFDMgr
            .BDClasse = HSIS.BDClasse
            SetaConexao(.BDConexao)
        End With
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        ' Errors are ignored so the unload always completes.
        On Error Resume Next
        CR_s77SetLeftPos(Me, 1)
        bExec = False
    End Sub

    Private Sub grGrid_Click() Handles grGrid.Click
        Dim g As VB6MSFlexGrid

        g = grGrid

        g.Col = 0
        ' The header row, or an empty code cell such as a row left over from an earlier load,
        ' counts as no selection.
        If g.Row = 0 OrElse g.Text = "" Then
            lblCodigo.Text = ""
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)
        Else
            ' Converting through CShort drops the padding, so "0007" becomes "7" on the label.
            lblCodigo.Text = CStr(CShort(g.Text))
            sCarregaObjeto()

            CRTBAR1.CR_SetBarra("2112110")

            ' Extends the selection across the whole row.
            g.ColSel = g.Cols - 1
        End If
    End Sub

    Private Sub grGrid_DblClick() Handles grGrid.DblClick
        Dim g As VB6MSFlexGrid

        g = grGrid

        g.Col = 0
        If g.Row = 0 OrElse g.Text = "" Then
            lblCodigo.Text = ""
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)
        Else
            lblCodigo.Text = CStr(CShort(g.Text))
            sCarregaObjeto()
            ' After loading the record, fires Edit, which runs the same privilege check as the
            ' Edit button.
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBEdita)

            g.ColSel = g.Cols - 1
        End If
    End Sub

    Private Sub txDescricao_Change() Handles txDescricao.Change
        ' Only user typing reaches this line and changes the toolbar state.
        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBarra("2201120")
    End Sub

End Class
