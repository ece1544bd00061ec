' Form for viewing and editing the field definitions (detail rows) of one record layout, whose
' code and name are set through CodLayout and NomeLayout before Exibe is called. Exibe sets up the
' grid headers, fills the grid through sCarregaGrade and shows the form. A grid click loads one
' field into the edit boxes through sCarregaObjeto. Toolbar clicks in CRTBAR1_Clicado then edit,
' include, delete, save or cancel that field. The fLoading flag is raised while code fills
' controls, so the Change and Click handlers leave the toolbar state alone during those fills.
Imports VBLibrary.VBRUN.MousePointerConstants
Imports CRSegMgr80.crEnumPrivilegios
Imports CRToolBar80.crEnumTBBotoes
Imports VBLibrary

Friend Class f77CadLayoutDetalhe
    Inherits VB6Form

    'Objetos privados da tela
    Private oCadLayout As New o77CadLayout
    ''' <summary>
    ''' Holds the field last loaded or being saved; sCarregaGrade also uses it as its loop variable,
    ''' so after a grid reload it refers to the last row fetched.
    ''' </summary>
    Private oLODet As New o77LayoutDetalhe
    ''' <summary>
    ''' Privilege index set in Form_Load and passed to every privilege check in CRTBAR1_Clicado.
    ''' </summary>
    Private sUsrPrivInd As String = ""

    'Variaveis de Controle
    Private fLoading As Boolean
    ''' <summary>
    ''' True from INCLUI until save or cancel; it only chooses the "Inclui/" or "Edita/" word in the
    ''' audit text.
    ''' </summary>
    Private fInclusao As Boolean
    Private fModoExibe As Boolean
    Private mCodDisp As Short
    ''' <summary>
    ''' Layout code used by every query, save and delete, so it must be set before Exibe.
    ''' </summary>
    Private mCodLOut As Short
    Private mNomeLOut As String = ""

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        Me.ObjectIsInitializing = False
    End Sub

    Public WriteOnly Property CodLayout() As Short
        Set(ByVal CodLOut As Short)
            mCodLOut = CodLOut
        End Set
    End Property

    Public WriteOnly Property NomeLayout() As String
        Set(ByVal NmLOut As String)
            mNomeLOut = NmLOut
        End Set
    End Property

    Public Sub MostraTituloTBar(ByVal Mostra As Boolean)

        CRTBAR1.CR_MostraTitulo(Mostra)

    End Sub

    ''' <summary>
    ''' Column 1 takes the grid width minus 2175, the other three columns use 950+450+450=1850 of
    ''' that, e.g. a width of 6000 gives column 1 a width of 3825.
    ''' </summary>
    Public Sub Exibe(ByVal ModoSelecao As Boolean, ByVal pCodigo As Short)

        'Exibe o tool bar com ou sem titulo
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_PermiteSelecao = ModoSelecao
        CRTBAR1.CR_SetBarra("1222220")
        'Monta a tela com o indicador do layout
        lblLayout.Caption = mCodLOut & "-" & mNomeLOut

        fModoExibe = ModoSelecao
        'Monta o Grid com os cabeçalhos
        With grGrid
            .Cols = 4
            .Row = 0
            .Col = 0
            .ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
            .ColWidth(0) = 950
            .Text = "Cód."
            .Col = 1
            .ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
            .ColWidth(1) = .Width - 2175
            .Text = "Denominação"
            .Col = 2
            .ColAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
            .ColWidth(2) = 450
            .Text = "Inicio"
            .Col = 3
            .ColAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
            .ColWidth(3) = 450
            .Text = "Tam"
        End With
        ' The grid is filled only after Cols is set to 4, because sCarregaGrade writes columns 0
        ' to 3.
        sCarregaGrade()

        Me.Show(0, Nothing)

    End Sub
    Private Sub cbSignificado_Click() Handles cbSignificado.Click

        If Not fLoading Then CRTBAR1.CR_SetBarra("2221120")

    End Sub

    ''' <summary>
    ''' Dispatches on the button Key. A failed privilege check leaves through Exit Sub and skips the
    ''' pointer reset at CRTBAR1_ClicadoSai. Any runtime error shows a message and resumes there,
    ''' restoring the arrow pointer.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado

        On Error GoTo CRTBAR1_ClicadoErr

        Select Case Button.Key

            '-------------------------------------------------------------------
            Case "SAI"
                '-------------------------------------------------------------------
                Unload6(Me)
                Exit Sub

                '-------------------------------------------------------------------
            Case "EDITA"
                '-------------------------------------------------------------------
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, criptoedita, 0) Then
                    Exit Sub
                End If
                ' Keeps the field already loaded from the grid; the grid is disabled so the
                ' selection cannot change during the edit.
                fInclusao = False
                'Habilita a tela para edição
                frEdicao.Enabled = True
                frEdicao.Caption = "Edição"
                'Altera os botões da tool bar
                CRTBAR1.CR_SetBarra("2112110")
                grGrid.Enabled = False

                '-------------------------------------------------------------------
            Case "INCLUI"
                '-------------------------------------------------------------------
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, criptoedita, 0) Then
                    Exit Sub
                End If
                ' Clearing runs with fLoading raised, so the emptied boxes do not trigger the
                ' Change handlers; the field number is then filled with the value DetalheProximo
                ' returns for this layout.
                sLimpaTela()
                fInclusao = True

                'Sugere um codigo para o novo
                txNroCampo.Text = oCadLayout.DetalheProximo(mCodLOut)

                'Altera os botões da TBAR
                CRTBAR1.CR_SetBarra("2222120")

                'Habilita a tela para edição
                frEdicao.Enabled = True
                frEdicao.Caption = "Inclusão"
                grGrid.Enabled = False
                '-------------------------------------------------------------------
            Case "EXCLUI"
                '-------------------------------------------------------------------
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, criptoexclui, 0) Then
                    Exit Sub
                End If
                ' The delete runs only when the confirmation returns 6 (vbYes). Button 7 is
                ' clicked afterwards whatever the answer, the same as after a save.
                If oErr.CR_Msg(12, 292, "Exclusão") = 6 Then
                    With oLODet
                        .CodLayout = mCodLOut
                        .NroCampo = Val(txNroCampo.Text)
                    End With
                    oCadLayout.DetalheExclui(oLODet)
                End If

                CRTBAR1.CR_ClicaBotao(7)
                '-------------------------------------------------------------------
            Case "SALVA"
                '-------------------------------------------------------------------
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, criptoedita, 0) Then
                    Exit Sub
                End If
                ' Only description, start position and length are checked; the field number is
                ' taken as typed.
                If Trim(txDescricao.Text) = "" Then
                    oErr.CR_ExibeErros(152, "", 16, "Crítica", 1)
                    Exit Sub
                ElseIf Not IsNumeric6(txPosicaoInicial.Text) Then
                    oErr.CR_ExibeErros(514, "", 16, "Crítica", 1)
                    Exit Sub
                ElseIf Not IsNumeric6(txNroPosicoes.Text) Then
                    oErr.CR_ExibeErros(514, "", 16, "Crítica", 1)
                    Exit Sub
                End If

                ' The hourglass is reset to the arrow at CRTBAR1_ClicadoSai, on both the normal
                ' path and the error path.
                Me.MousePointer = vbHourglass
                With oLODet
                    .CodLayout = mCodLOut
                    ' The text values are converted implicitly into the object's properties; a
                    ' conversion failure jumps to the error handler before anything is saved.
                    .NroCampo = txNroCampo.Text
                    .Descricao = txDescricao.Text
                    .PosicaoInicial = txPosicaoInicial.Text
                    .NroPosicoes = txNroPosicoes.Text
                    .Significado = cbSignificado.ListIndex
                End With
                oCadLayout.DetalheGrava(oLODet)

                ' The record size is recalculated from the stored fields after each save.
                lblTamReg.Caption = oCadLayout.CalculaTamRegistro(mCodLOut)

                ' For example, including field 5 in layout 3 records "Reg.
                ' Layout/Inclui/Layout.:3/Campo: 5".
                oAudit.CR_Registra("Reg. Layout/" & If(fInclusao, "Inclui/", "Edita/") & "Layout.:" & mCodLOut & "/Campo: " & txNroCampo.Text)
                CRTBAR1.CR_ClicaBotao(7)

                '-------------------------------------------------------------------
            Case "CANCELA"
                '-------------------------------------------------------------------
                CRTBAR1.CR_SetBarra("1222220")
                'Desabilita a tela para edição
                frEdicao.Enabled = False
                frEdicao.Caption = "<...>"
                fInclusao = False
                sLimpaTela()
                ' Reloading the grid here shows rows that were saved or deleted.
                sCarregaGrade()
                grGrid.Enabled = True
                '-------------------------------------------------------------------
            Case "IMPRIME"
                '-------------------------------------------------------------------
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, criptoimprime, 0) Then
                    Exit Sub
                End If
                ' After the privilege check, printing only yields to pending window messages.
                DoEvents6()

        End Select
CRTBAR1_ClicadoSai:

        Me.MousePointer = vbArrow

        Exit Sub

CRTBAR1_ClicadoErr:

        CR_s77ExibeMsg(Err(), "Operação")
        Resume CRTBAR1_ClicadoSai

    End Sub
    ''' <summary>
    ''' Fetches the field whose number is in txNroCampo and copies the first item of the result into
    ''' the edit boxes. An empty collection makes index 1 fail, which goes to the error handler and
    ''' leaves the boxes unchanged.
    ''' </summary>
    Private Sub sCarregaObjeto()
        On Error GoTo sCarregaObjetoErr

        Dim oLayDetCol As New Collection
        Me.MousePointer = vbHourglass
        fLoading = True

        ' Val of an empty box gives 0.
        oLayDetCol = oCadLayout.DetalhesBusca(mCodLOut, Val(txNroCampo.Text))

        If Not (oLayDetCol Is Nothing) Then
            oLODet = oLayDetCol(1)
            With oLODet
                txNroCampo.Text = .NroCampo
                txDescricao.Text = .Descricao
                txPosicaoInicial.Text = .PosicaoInicial
                txNroPosicoes.Text = .NroPosicoes
                cbSignificado.ListIndex = .Significado
            End With
        End If

sCarregaObjetoSai:

        fLoading = False
        oLayDetCol = Nothing
        Me.MousePointer = vbArrow

        Exit Sub

sCarregaObjetoErr:

        CR_s77ExibeMsg(Err(), "Busca Dados")
        Resume sCarregaObjetoSai

    End Sub
    ''' <summary>
    ''' Rebuilds the grid from the layout's fields, requested with field number 0. Rows = 1 removes
    ''' the old data and keeps the header, then the grid is padded to fill its height.
    ''' </summary>
    Private Sub sCarregaGrade()

        On Error GoTo sCarregaGradeErr

        Dim oLayDetCol As New Collection
        Me.MousePointer = vbHourglass
        fLoading = True

        With grGrid
            .Rows = 1
            ' Each row is assumed to be 230 high, so a height of 2300 gives 10 rows, the header
            ' plus 9 empty rows.
            .Rows = .Height / 230
            Dim sCont As Short = 0
            With oCadLayout
                lblTamReg.Caption = .CalculaTamRegistro(mCodLOut)
                For Each oLODet In .DetalhesBusca(mCodLOut, 0)
                    sCont = sCont + 1
                    With grGrid
                        ' Adds a row only when the fields outnumber the padded rows.
                        If sCont > .Rows - 1 Then
                            .Rows = sCont + 1
                        End If
                        .Row = sCont
                        .Col = 0
                        ' "000#" pads to four digits (7 becomes "0007"); "00#" below pads to three
                        ' (12 becomes "012").
                        .Text = Format6(oLODet.NroCampo, "000#", 0, 0)
                        .Col = 1
                        .Text = oLODet.Descricao
                        .Col = 2
                        .Text = Format6(oLODet.PosicaoInicial, "00#", 0, 0)
                        .Col = 3
                        .Text = Format6(oLODet.NroPosicoes, "00#", 0, 0)
                    End With
                    ' Yields to window messages after each row so the form keeps repainting during
                    ' long loads.
                    DoEvents6()
                Next oLODet
            End With
        End With
sCarregaGradeSai:
        fLoading = False
        Me.MousePointer = vbArrow
        Exit Sub

sCarregaGradeErr:

        CR_s77ExibeMsg(Err(), "Carga da Tela")
        Resume sCarregaGradeSai

    End Sub
    ''' <summary>
    ''' Only the four text boxes are cleared; cbSignificado keeps its selection.
    ''' </summary>
    Private Sub sLimpaTela()

        On Error GoTo sLimpaTelaErr
        Me.MousePointer = vbHourglass
        fLoading = True

        txNroCampo.Text = ""
        txDescricao.Text = ""
        txPosicaoInicial.Text = ""
        txNroPosicoes.Text = ""

sLimpaTelaSai:
        fLoading = False
        Me.MousePointer = vbArrow
        Exit Sub

sLimpaTelaErr:

        CR_s77ExibeMsg(Err(), "Limpeza da Tela")
        Resume sLimpaTelaSai

    End Sub
    Private Sub Form_Load() Handles MyBase.Load

        ' Inicializa o help
        setaHelpContextID(Me)

        ' inclui o icone
        Me.Icon = FMDI.Icon

        ' Posiciona a janela
        CR_s77SetLeftPos(Me, 0)

        'Obtem a permissão do usuário (consulta) para usar esta tela
        sUsrPrivInd = A_Priv.CONVNAOREP
        ' The database class and connection are set up here, before the first query.
        With oCadLayout
            .BDClasse = HSIS.BDClasse
            SetaConexao(.BDConexao)
        End With

        ' Significado is saved as the ListIndex and restored from it, so the position of each item
        ' here is what the stored number means; inserting or reordering items changes how existing
        ' data is shown.
        With cbSignificado
            .AddItem("Sem significado", -1)
            .AddItem("Código do equipamento", -1)
            .AddItem("Número do Crachá", -1)
            .AddItem("Número da Matrícula", -1)
            .AddItem("Número do PIS", -1)
            .AddItem("CPF", -1)
            .AddItem("Docum. de Identidade", -1)
            .AddItem("Data na forma DDMMAAAA", -1)
            .AddItem("Hora na forma HHMM", -1)
            .AddItem("Data na forma DD/MM/AAAA", -1)
            .AddItem("Hora na forma HH:MM[:SS]", -1)
            .AddItem("Direção (entrada/saída)", -1)
            .ListIndex = 0
        End With

    End Sub
    ''' <summary>
    ''' On Error Resume Next lets cleanup failures pass without blocking the close; argument 1
    ''' stores the window position that Form_Load reads with argument 0.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        'Atualiza as posições
        On Error Resume Next
        CR_s77SetLeftPos(Me, 1)
        oCadLayout = Nothing
        oLODet = Nothing
    End Sub
    ''' <summary>
    ''' Reads column 0 of the clicked row. A padding row has empty text and resets the number to 0;
    ''' otherwise "0007" becomes 7, the field is loaded and the selection is widened to the whole
    ''' row.
    ''' </summary>
    Private Sub grGrid_Click() Handles grGrid.Click
        With grGrid
            .Col = 0
            If .Text = "" Then
                txNroCampo.Text = 0
                CRTBAR1.CR_SetBarra("1222220")
            Else
                txNroCampo.Text = CShort(.Text)
                sCarregaObjeto()
                CRTBAR1.CR_SetBarra("2112110")
                .ColSel = .Cols - 1
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same as a single click, except that a loaded field then clicks toolbar button 4 instead of
    ''' only setting the bar state.
    ''' </summary>
    Private Sub grGrid_DblClick() Handles grGrid.DblClick
        With grGrid
            .Col = 0
            If .Text = "" Then
                txNroCampo.Text = 0
                CRTBAR1.CR_SetBarra("1222220")
            Else
                txNroCampo.Text = CShort(.Text)
                sCarregaObjeto()
                CRTBAR1.CR_ClicaBotao(4)
                .ColSel = .Cols - 1
            End If
        End With
    End Sub
    ''' <summary>
    ''' Any typing outside a code-driven load switches the toolbar to the changed-data state; the
    ''' two handlers below and cbSignificado_Click work the same way.
    ''' </summary>
    Private Sub txDescricao_Change() Handles txDescricao.Change

        If Not fLoading Then CRTBAR1.CR_SetBarra("2221120")

    End Sub
    Private Sub txNroPosicoes_Change() Handles txNroPosicoes.Change

        If Not fLoading Then CRTBAR1.CR_SetBarra("2221120")

    End Sub
    Private Sub txPosicaoInicial_Change() Handles txPosicaoInicial.Change

        If Not fLoading Then CRTBAR1.CR_SetBarra("2221120")

    End Sub
End Class
