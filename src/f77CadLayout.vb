' Lists every layout in a two-column grid, loads a chosen layout into edit fields on a second tab,
' and saves new or changed layouts through oCadLayout. Exibe sets up the grid and calls
' sCarregaGrade, which loads all layouts, fills the grid and, in selection mode, preselects the
' layout whose code was passed in. Grid clicks load one layout through sCarregaObjeto, and toolbar
' clicks move the form between list, edit and include states. fLoading is raised while code fills
' the text boxes so their Change handlers leave the toolbar alone.
Option Strict Off
Option Explicit On

Imports VBLibrary
Imports VBLibrary.VBRUN.MousePointerConstants

Partial Friend Class f77CadLayout
    Inherits VB6Form
	
    ''' <summary>
    ''' Raised with the current oLayout by the SELECT toolbar action just before the form unloads;
    ''' it may be Nothing if no layout was loaded.
    ''' </summary>
    Public Event Selecao(ByVal oLayout As o77Layout)
	
    ''' <summary>
    ''' Form_Load gives this its BDClasse and connection, so it must run before any Carrega call.
    ''' </summary>
    Private oCadLayout As New o77CadLayout
    ''' <summary>
    ''' Shared between methods: sCarregaGrade uses it as its loop variable, sCarregaObjeto sets it
    ''' to the loaded layout, and SALVA replaces it with a new object built from the fields.
    ''' </summary>
    Private oLayout As o77Layout
	
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
	
    ''' <summary>
    ''' Privilege indicator set in Form_Load and passed to every privilege check.
    ''' </summary>
    Private sUsrPrivInd As String = ""
    ''' <summary>
    ''' True while code writes to the text boxes, so the Change handlers do not switch the toolbar
    ''' to its edited state.
    ''' </summary>
    Private fLoading As Boolean
    ''' <summary>
    ''' Chooses Inclui over Edita when saving; set by INCLUI and cleared by EDITA and CANCELA.
    ''' </summary>
    Private fInclusao As Boolean
    ''' <summary>
    ''' Selection-mode flag that sCarregaGrade uses once for the automatic preselection, then
    ''' clears.
    ''' </summary>
    Private fModoExibe As Boolean

    Private mTamReg As Short
    ''' <summary>
    ''' Code of the current layout: -1 after a click on an empty grid row, and the value from
    ''' Proximo during an include.
    ''' </summary>
    Private iCodigo As Short
	
    '------------------------------------------------------------------
    Sub MostraTituloTBar(ByVal Mostra As Boolean)
    '------------------------------------------------------------------
        CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub
	
    '------------------------------------------------------------------
    Sub Exibe(ByVal ModoSelecao As Boolean, ByVal pCodigo As Short)
    '------------------------------------------------------------------
		
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_PermiteSelecao = ModoSelecao
        ' Same toolbar string that CANCELA and an empty-row click restore, so this is the plain
        ' list state.
        CRTBAR1.CR_SetBarra("1222220")
		
        fModoExibe = ModoSelecao
        iCodigo = pCodigo
				
        With grGrid
            .Cols = 2
			
            .Row = 0
            .Col = 0
            .set_ColAlignment(0, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignRightCenter)
            .set_ColWidth(0, 950)
            .Text = "Cód."
			
            .Col = 1
            .set_ColAlignment(1, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom)
            ' Column 1 takes the grid width minus column 0's 950 plus a 315 margin, e.g. a width
            ' of 5000 gives 3735.
            .set_ColWidth(1, CInt(.Width - 1265))
            .Text = "Denominação"
        End With
		
        ' The grid is filled, and any preselection done, before the form is shown.
        sCarregaGrade()

        Me.Show()

    End Sub
	
    '---------------------------------------------------------------------
    Private Sub cmdRegistro_Click() Handles cmdRegistro.Click
    '---------------------------------------------------------------------

        VB6Methods.Load6(f77CadLayoutDetalhe)
        ' Hands the code and name currently in the edit fields to the detail form.
        f77CadLayoutDetalhe.CodLayout = CShort(txCodLayout.Text)
        f77CadLayoutDetalhe.NomeLayout = txDenominacao.Text
        f77CadLayoutDetalhe.Exibe(False, 0)

	End Sub

    '---------------------------------------------------------------------
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
    '---------------------------------------------------------------------

        On Error GoTo TrataErro

        Select Case Button.Key
            Case "SAI"
                VB6Methods.Unload6(Me)
                Exit Sub

            Case "SELECT"
                RaiseEvent Selecao(oLayout)
                VB6Methods.Unload6(Me)
                Exit Sub

            Case "EDITA"

                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.Privilegio_Alteracao, 0) Then Exit Sub

                fInclusao = False
                SSTab1.Tab = 1
                SSTab1.set_TabCaption(1, "Edição")
                SSTab1.set_TabEnabled(1, True)
                CRTBAR1.CR_SetBarra("2112110")

            Case "INCLUI"

                ' Include uses the same alteration privilege as edit and save.
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.Privilegio_Alteracao, 0) Then Exit Sub

                ' Clearing first matters because sLimpaTela blanks txCodLayout before the next
                ' code is written into it.
                sLimpaTela()
                fInclusao = True
                iCodigo = oCadLayout.Proximo
                ' This write happens outside fLoading, so the Change handler fires; the toolbar
                ' string on the next line then overrides the one it set.
                txCodLayout.Text = CStr(iCodigo)
                CRTBAR1.CR_SetBarra("2222120")
                SSTab1.Enabled = True
                SSTab1.Tab = 1
                SSTab1.set_TabEnabled(1, True)
                SSTab1.set_TabCaption(1, "Inclusão")

            Case "EXCLUI"
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.Privilegio_Exclusao, 0) Then Exit Sub

            Case "SALVA"

                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.Privilegio_Alteracao, 0) Then Exit Sub

                ' A name that is blank after trimming is rejected with message 980 before anything
                ' is saved.
                If Trim(txDenominacao.Text) = "" Then
                    oErr.CR_ExibeErros(980, "", 16, "Crítica", 1)
                    Exit Sub
                End If

                Me.MousePointer = vbHourglass

                oLayout = New o77Layout
		
                With oLayout
                    .CodLayout = CShort(txCodLayout.Text)
                    .NomeEquipamento = txDenominacao.Text
                End With
				
                If fInclusao Then
                    oCadLayout.Inclui(oLayout)
                Else
                    oCadLayout.Edita(oLayout)
                End If

                ' Audit text reads, for example, "Cad. Layouts/Inclui/Layout: 5" for an include of
                ' code 5.
                oAudit.CR_Registra("Cad. Layouts/" & If(fInclusao, "Inclui/", "Edita/") & "Layout: " & txCodLayout.Text)
					
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crToolBarBotaoSalvar)

            ' Cancel returns to the list tab, disables the detail tab and reloads the grid from
            ' the database.
            Case "CANCELA"
                CRTBAR1.CR_SetBarra("1222220")
                SSTab1.Tab = 0
                SSTab1.set_TabCaption(1, "...")
                SSTab1.set_TabEnabled(1, False)
                fInclusao = False

                sLimpaTela()
                sCarregaGrade()

            Case "IMPRIME"

                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.Privilegio_Impressao, 0) Then Exit Sub
                VB6Methods.DoEvents6()

        End Select
' Every path, including errors via Resume EXIT_SUB, ends here so the hourglass pointer is reset.
EXIT_SUB:
        Me.MousePointer = vbArrow
        Exit Sub
TrataErro:
        CR_s77ExibeMsg(Err, "Operação")
        Resume EXIT_SUB
        Resume
    End Sub
	
    '------------------------------------------------------------------
    Private Sub sCarregaObjeto()
    '------------------------------------------------------------------
        On Error GoTo TrataErro
		
        Me.MousePointer = vbHourglass
        fLoading = True

        With oCadLayout
            ' Val gives 0 for empty text, and Carrega(0) is the call sCarregaGrade uses to load
            ' every layout, so an empty code shows the first layout of the full list.
            .Carrega(CShort(Val(txCodLayout.Text)))

            If Not .LayOuts Is Nothing Then
                ' The default indexer is read from 1 for the first loaded layout.
                oLayout = oCadLayout(1)
				
                With oLayout
                    txDenominacao.Text = .NomeEquipamento
                    ' Record size is computed separately from the layout's code and shown in
                    ' lblTamReg.
                    mTamReg = oCadLayout.CalculaTamRegistro(.CodLayout)
                    lblTamReg.Caption = CStr(mTamReg)
                End With
				
            End If
        End With
EXIT_SUB:
        fLoading = False
        Me.MousePointer = vbArrow
        Exit Sub
TrataErro:
        CR_s77ExibeMsg(Err, "Busca Dados")
        Resume EXIT_SUB
		
    End Sub
	
    '------------------------------------------------------------------
    Private Sub sCarregaGrade()
    '------------------------------------------------------------------
        Dim iItem As Short
        On Error GoTo TrataErro
        Dim iCont As Short
		
        Me.MousePointer = vbHourglass
        fLoading = True
		
        With Me.grGrid
            ' Setting Rows to 1 first drops all old data rows, and the height over 230 then
            ' pre-creates blank rows, e.g. a height of 2300 gives 10 rows.
            .Rows = 1
            .Rows = .Height / 230
        End With


        iCont = 0
        With oCadLayout
						
            .Carrega(0)
            For Each oLayout In .LayOuts
                iCont = iCont + 1
											
                With grGrid
                    ' The grid grows one row at a time when there are more layouts than
                    ' pre-created rows.
                    If iCont > .Rows - 1 Then
                        .Rows = iCont + 1
                    End If
					
                    .Row = iCont
                    .Col = 0
                    ' The "000#" format pads codes to four digits, e.g. 7 becomes "0007".
                    .Text = VB6Methods.Format6(oLayout.CodLayout, "000#")
                    ' Remembers which row holds the requested code for the preselection below.
                    If iCodigo = oLayout.CodLayout Then
                        iItem = iCont
                    End If

                    .Col = 1
                    .Text = oLayout.NomeEquipamento

                End With
				
                VB6Methods.DoEvents6()
					
            Next oLayout
        End With
				
        If iCont > 0 Then
            SSTab1.Enabled = True
            ' Preselection runs only in selection mode with a positive code; if that code is not
            ' in the list, iItem stays 0 and the header row gets selected.
            If fModoExibe And iCodigo > 0 Then
                txCodLayout.Text = CStr(iCodigo)
                Call sCarregaObjeto()
                grGrid.Row = CInt(iItem)
                grGrid.Col = 0
                grGrid.ColSel = grGrid.Cols - 1
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crToolBarBotaoSelecionar)
                ' Cleared so later reloads, such as after CANCELA, do not preselect again.
                fModoExibe = False
            End If
        End If
EXIT_SUB:
        fLoading = False
        Me.MousePointer = vbArrow
        Exit Sub
TrataErro:
        CR_s77ExibeMsg(Err, "Carga da Tela")
        Resume EXIT_SUB
        Resume
		
    End Sub
	
    '------------------------------------------------------------------
    Private Sub sLimpaTela()
    '------------------------------------------------------------------
        On Error GoTo TrataErro
		
        Me.MousePointer = vbHourglass
        ' Clearing under fLoading keeps the Change handlers from marking the form as edited.
        fLoading = True
		
        txCodLayout.Text = ""
        txDenominacao.Text = ""
        lblTamReg.Caption = ""
        mTamReg = 0

EXIT_SUB:
        fLoading = False
        Me.MousePointer = vbArrow
        Exit Sub
TrataErro:
        CR_s77ExibeMsg(Err, "Limpeza da Tela")
        Resume EXIT_SUB
    End Sub

    Private Sub Form_Load() Handles MyBase.Load

        Call setaHelpContextID(Me)

        Me.Icon = FMDI.Icon
		
        Call CR_s77SetLeftPos(Me, 0)
        CR_s77SetRPreviewDim(Report1, lblTitulo.Caption)

        sUsrPrivInd = A_Priv.CONVNAOREP

        ' The detail tab stays disabled until EDITA or INCLUI enables it.
        SSTab1.Tab = 0
        SSTab1.set_TabCaption(1, "...")
        SSTab1.set_TabEnabled(1, False)
		
        With oCadLayout
            .BDClasse = HSIS.BDClasse
            Call SetaConexao(.BDConexao)
        End With
		
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        ' Errors are ignored so every cleanup step still runs, including unloading the detail
        ' form.
        On Error Resume Next
        Call CR_s77SetLeftPos(Me, 1)
        VB6Methods.Unload6(f77CadLayoutDetalhe)

        oCadLayout = Nothing
        oLayout = Nothing
    End Sub

    Private Sub grGrid_Click() Handles grGrid.Click
        With grGrid
            .Col = 0
            ' An empty code cell marks one of the blank filler rows, so there is nothing to load.
            If .Text = "" Then
                iCodigo = -1
                CRTBAR1.CR_SetBarra("1222220")
            Else
                ' CShort turns the padded text back into a number, e.g. "0007" gives 7.
                iCodigo = CShort(.Text)
                txCodLayout.Text = CStr(iCodigo)
                Call sCarregaObjeto()
                CRTBAR1.CR_SetBarra("2112110")
                .ColSel = .Cols - 1
            End If
        End With
    End Sub

    Private Sub grGrid_DblClick() Handles grGrid.DblClick
        With grGrid
            .Col = 0
            If .Text = "" Then
                iCodigo = -1
                CRTBAR1.CR_SetBarra("1222220")
            Else
                iCodigo = CShort(.Text)
                txCodLayout.Text = CStr(iCodigo)
                Call sCarregaObjeto()
                ' Unlike a single click, a double click goes on to the toolbar's select button
                ' instead of entering the edit state.
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crToolBarBotaoSelecionar)
                .ColSel = .Cols - 1
            End If
        End With
    End Sub

    Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
        ' Leaving the detail tab presses the toolbar's save button.
        If PreviousTab = 1 Then CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crToolBarBotaoSalvar)
    End Sub

    Private Sub txCodLayout_Change() Handles txCodLayout.Change
        ' Only user typing marks the form as edited; code-driven fills under fLoading do not.
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221120")
        End If
    End Sub

    Private Sub txDenominacao_Change() Handles txDenominacao.Change
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221120")
        End If
    End Sub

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

End Class
