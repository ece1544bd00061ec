' Lists the time-bank dates from oCadoDPnte in grGrid and, when a date row is clicked, loads the
' people for that date into gridColab. Toolbar clicks go through CRTBAR1_Clicado, which checks
' privileges, switches the edit tab, deletes through oCadoDPnte.Exclui, or raises Selecao before
' unloading. Shared state links the handlers: sData carries the chosen date into sCarregaObjeto,
' lCodPessoa holds the person clicked in gridColab, and oDPnte is reused as the loop variable of
' both loaders. Form_Load must give oCadoDPnte, oAudit and oCadHor their database class and
' connection before any load, and Form_Activate clicks Listar to refresh the form.
Option Strict Off
Option Explicit On

Friend Class f77CadDiaPonte
	Inherits VBLibrary.VB6Form
	
	Event Selecao(ByVal oDPnte As o77DiaPonte)
	
	'Objetos utilizados
	Private oCadoDPnte As New o77CadDiaPonte
	''' <summary>
	''' Both loaders use this field as their For Each variable, so afterwards it holds the last item
	''' loaded, not the clicked row; SELECT and EXCLUI use it as it stands.
	''' </summary>
	Private oDPnte As New o77DiaPonte
	Private oCadHor As New o77CadHorario
	Private oAudit As New CRAudit80.CRTrilhaAuditoria
	
	'controle do privilegio do usuario na manipulacao de registros
	Private sUsrPrivInd As String = ""
	
	'variaveis de apoio
	Private fLoading As Boolean
	Private fInclusao As Boolean
	Private fModoExibe As Boolean
	''' <summary>
	''' Set from the clicked row and passed to Carrega; sCarregaGrade also overwrites it on every
	''' row, so after a reload it holds the last row's date.
	''' </summary>
	Private sData As String = ""
	''' <summary>
	''' Zero means no person chosen; it is reset on every grGrid click so a person picked under an
	''' earlier date is not carried over.
	''' </summary>
	Private lCodPessoa As Integer
	Public Sub MostraTituloTBar(ByVal Mostra As Boolean)
		
		CRTBAR1.CR_MostraTitulo((Mostra))
		
	End Sub
	''' <summary>
	''' Sets up the grGrid headers, fills the grid, then shows the form modelessly; ModoSelecao
	''' decides whether SELECT is offered.
	''' </summary>
	Public Sub Exibe(ByVal ModoSelecao As Boolean)
		
		CRTBAR1.CR_MostraTitulo((CR77LibLogin.HSIS.MostraTituloTBar))
		CRTBAR1.CR_PermiteSelecao = ModoSelecao
		
		CRTBAR1.CR_SetBarra("1222220")
		fModoExibe = ModoSelecao
		
		With grGrid
			.Cols = 3
			.Row = 0
			.Col = 0
			.ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
			.ColWidth(0) = 1250
			.Text = "Data"
			
			.Col = 1
			.ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
			' Column 1 takes the grid width less 1665 twips, which leaves room for column 0's 1250
			' and 415 to spare.
			.ColWidth(1) = .Width - 1665
			.Text = "Período de Compensação"
			
			.Col = 2
			' Zero width hides the hours column, whose text the click handlers copy into txHoras.
			.ColWidth(2) = 0
			
		End With 
		
		Call sCarregaGrade()

        Me.Show(0, Nothing)
		
	End Sub
	
	Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
		
		On Error GoTo ErrorHandler
		
		Select Case Button.Key
			
			'SAIR
			Case "SAI"
				
				VBLibrary.VB6Methods.Unload6(Me)
				Exit Sub
				
				'SELECIONAR
			Case "SELECT"
				
				RaiseEvent Selecao(oDPnte)
				
				VBLibrary.VB6Methods.Unload6(Me)
				Exit Sub
				
				'EDITA
			Case "EDITA"
				
				' When the privilege check fails, the handler exits and nothing changes.
				If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.cracesso_alteracao, 0) Then Exit Sub
				
				fInclusao = False
				
				SSTab1.Tab = 1
				SSTab1.TabCaption(1) = "Edição"
				SSTab1.TabEnabled(1) = True
				
				CRTBAR1.CR_SetBarra("2112110")
				
				'INCLUI
			Case "INCLUI"
				
				If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.cracesso_alteracao, 0) Then Exit Sub
				
				fInclusao = True
				
                CRTBAR1.CR_SetBarra("2222120")
                My.Forms.F77DiaPonte.Show(0, Nothing)
                
				'EXCLUI
			Case "EXCLUI"
				
				If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.cracesso_exclusao, 0) Then Exit Sub
				
				' The key for the delete is the date shown in txData plus lCodPessoa, which stays
				' 0 if no gridColab row was clicked.
				oDPnte.DataPte = txData.Text
                oDPnte.CodPessoa = lCodPessoa
				oCadoDPnte.Exclui(oDPnte)
				
				' The same programmatic Listar click that Form_Activate uses to refresh the form.
				CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crtbListar)
				
				'CANCELA
			Case "CANCELA"
				
				CRTBAR1.CR_SetBarra("1222220")
				
				SSTab1.Tab = 0
				SSTab1.TabCaption(1) = "..."
				SSTab1.TabEnabled(1) = False
				
				fInclusao = False
				
				Call sLimpaTela()
				Call sCarregaGrade()
				
			Case "IMPRIME"
				
				If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.cracesso_consulta, 0) Then Exit Sub
				
				VBLibrary.VB6Methods.DoEvents6()
				
		End Select 
		
ErrorHandlerExit: 
		
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
' Shows the error with a caption and resumes at the exit label, so the mouse pointer is still
' reset.
ErrorHandler: 
		Call CR77Lib.CR_s77ExibeMsg(Err(), "Operação")
		Resume ErrorHandlerExit
		
	End Sub
	''' <summary>
	''' Fills gridColab with the entries that Carrega returns for the date in sData.
	''' </summary>
	Private Sub sCarregaObjeto()
		
		On Error GoTo ErrorHandler
		
		Dim iRows As Short
		
        iRows = 0
		
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		
		fLoading = True
		
        With gridColab
            .Rows = 1
            ' Pre-sizes rows to the visible height at 255 twips per row. For example, a height of
            ' 2550 gives 10 rows, so empty padding rows fill the grid.
            .Rows = .Height / 255
            .Clear()

            .Cols = 4
            .Row = 0
            .Col = 0
            .ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
            .ColWidth(0) = 1150
            .Text = "Matrícula"
            .Col = 1
            .ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
            .ColWidth(1) = 4000
            .Text = "Nome"

            .Col = 2
            .ColWidth(2) = 800
            .Text = "CH"

            .Col = 3
            .ColWidth(3) = 0
            .Text = "Cod Pessoa"

        End With

        With oCadoDPnte

            .Carrega(sData, 0)

            For Each oDPnte In .DiasPonte
                With oDPnte
                    iRows = iRows + 1
                    ' Row 0 is the header, so the grid needs iRows + 1 rows. The grid grows one
                    ' row at a time once the data passes the pre-sized count.
                    If iRows > gridColab.Rows - 1 Then gridColab.Rows = iRows + 1
                    gridColab.Row = iRows
                    gridColab.Col = 0
                    gridColab.Text = .Matricula
                    gridColab.Col = 1
                    gridColab.Text = .Nome
                    gridColab.Col = 2
                    gridColab.Text = oCadHor.ConvInt2Hora(.HorasDebito, ":")
                    gridColab.Col = 3
                    ' Hidden column 3 holds CodPessoa, which gridColab_Click reads back through
                    ' TextMatrix.
                    gridColab.Text = .CodPessoa
                End With
            Next

        End With
		
ErrorHandlerExit: 
		
		fLoading = False
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
ErrorHandler: 
		Call CR77Lib.CR_s77ExibeMsg(Err(), "Busca Dados")
		Resume ErrorHandlerExit
		
	End Sub
	Private Sub sCarregaGrade()
		
		On Error GoTo ErrorHandler
		
		Dim iRows As Short
		
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		
		fLoading = True
		
		With grGrid
			
			' Dropping to one row discards the old data rows and keeps the header before the grid
			' is resized.
			.Rows = 1

            .Rows = .Height / 255
			
            iRows = 0
			
            With oCadoDPnte
                .CarregaDatas()
                
                For Each oDPnte In .DiasPonte
                    iRows = iRows + 1
                    If iRows > grGrid.Rows - 1 Then grGrid.Rows = iRows + 1
                    
                    grGrid.Row = iRows
                    grGrid.Col = 0
                    ' The dd/mm/yyyy format is always 10 characters, and the click handlers depend
                    ' on that width.
                    grGrid.Text = VBLibrary.VB6Methods.Format6(oDPnte.DataPte, "dd/mm/yyyy", 0, 0)
                    sData = grGrid.Text                     
                    grGrid.Col = 1
                    ' Produces "dd/mm/yyyy a dd/mm/yyyy" (23 characters). The click handlers split
                    ' it with Left 10 and Right 10 into the start and end dates.
                    grGrid.Text = VBLibrary.VB6Methods.Format6(oDPnte.inicio, "dd/mm/yyyy", 0, 0) & " a " & VBLibrary.VB6Methods.Format6(oDPnte.FIM, "dd/mm/yyyy", 0, 0)
                    grGrid.Col = 2
                    grGrid.Text = oCadHor.ConvInt2Hora(oDPnte.Horas, ":")
                     
                    ' Yields to the message loop after each row, so clicks and other events can
                    ' run while the grid is still filling.
                    VBLibrary.VB6Methods.DoEvents6()
                Next

            End With
			
		End With 
		
ErrorHandlerExit: 
		
		fLoading = False
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
ErrorHandler: 
		Call CR77Lib.CR_s77ExibeMsg(Err(), "Carga da Tela")
		Resume ErrorHandlerExit
		
	End Sub
	Private Sub sLimpaTela()
		
		On Error GoTo ErrorHandler
		
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		
		fLoading = True
		
ErrorHandlerExit: 
		
		fLoading = False
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
ErrorHandler: 
		Call CR77Lib.CR_s77ExibeMsg(Err(), "Limpeza da Tela")
		Resume ErrorHandlerExit
		
	End Sub
	
	''' <summary>
	''' Runs every time the form is activated, for example on returning from the F77DiaPonte window
	''' opened by INCLUI.
	''' </summary>
	Private Sub Form_Activate() Handles MyBase.Activate
		
		'atualiza o grid depois de fazer qquer coisa
		CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crtbListar)
		
	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load

        CR77Lib.setaHelpContextID(Me)
		'Icone da MDI
		Me.Icon = CR77LibView.FMDI.Icon
		
		'esta tela deve ficar permanentemente aberta no Shell
		CR77Lib.CR_s77SetLeftPos(Me, 0)
		
		' This indicator is passed to every privilege check in CRTBAR1_Clicado.
		sUsrPrivInd = L_LIB.A_Priv.CadDiaPonte
		
		'esconde as abas
		SSTab1.Tab = 0
		SSTab1.TabCaption(1) = "..."
		SSTab1.TabEnabled(1) = False
		
		'nao esquecer de passar as variaveis de conexao para as bibliotecas
		With oCadoDPnte
			.BDClasse = CR77LibLogin.HSIS.BDClasse
			CR77LibLogin.SetaConexao(.BDConexao)
		End With 
		
		'trilha de Auditoria
		With oAudit
			.CR_iClasseBD = CR77LibLogin.HSIS.BDClasse
			CR77LibLogin.SetaConexao(.CR_iConexao)
		End With 
		
		With oCadHor			
			.BDClasse = CR77LibLogin.HSIS.BDClasse
			CR77LibLogin.SetaConexao(.BDConexao)
		End With
		
	End Sub
	''' <summary>
	''' On Error Resume Next lets the release of the shell position and the object references go
	''' ahead even if one step fails.
	''' </summary>
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		
		On Error Resume Next
		'libera a MDI de volta
		CR77Lib.CR_s77SetLeftPos(Me, 1)
		oCadoDPnte = Nothing
		oDPnte = Nothing
		
	End Sub
	
	Private Sub grGrid_Click() Handles grGrid.Click
		
		With grGrid
			
			.Col = 0
			lCodPessoa = 0
			' An empty first cell means the header or a padding row, so the selection is cleared
			' instead.
			If .Text = "" Then
				sData = ""
				CRTBAR1.CR_SetBarra("1222220")
			Else ' dados preenchidos
				
				sData = .Text
				txData.Text = sData
				
				.Col = 1
				
                txInicio.Text = Strings.Left(.Text, 10)
                ' These are the start and end halves of the column 1 text written by
                ' sCarregaGrade.
                txFim.Text = Strings.Right(.Text, 10)
				
				.Col = 2
				
				txHoras.Text = .Text
				
                sCarregaObjeto()

				CRTBAR1.CR_SetBarra("2112110")
                .Col = 0
                ' Extends the selection from column 0 to the last column, so the whole row is
                ' highlighted.
                .ColSel = .Cols - 1
            End If
			
		End With 
		
	End Sub
	
	''' <summary>
	''' Does the same as grGrid_Click, but finishes by pressing the toolbar's edit button, which
	''' opens the Edição tab.
	''' </summary>
	Private Sub grGrid_DblClick() Handles grGrid.DblClick

		With grGrid
			
			.Col = 0
            lCodPessoa = 0
            If .Text = "" Then
                sData = ""
                CRTBAR1.CR_SetBarra("1222220")
            Else ' dados preenchidos

                sData = .Text
                txData.Text = sData

                .Col = 1

                txInicio.Text = Strings.Left(.Text, 10)
                txFim.Text = Strings.Right(.Text, 10)

                .Col = 2

                txHoras.Text = .Text

                sCarregaObjeto()

                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crtbEdita)
                .Col = 0
                .ColSel = .Cols - 1
            End If
			
		End With 
	End Sub

    Private Sub gridColab_Click() Handles gridColab.Click

        lCodPessoa = 0
        ' Row 0 is the header, so selecting it leaves lCodPessoa at 0.
        If gridColab.RowSel = 0 Then
        Else
            ' Prefixing "0" makes an empty cell convert to 0 under Option Strict Off; for example,
            ' "123" becomes "0123", which converts to 123.
            lCodPessoa = 0 & gridColab.TextMatrix(gridColab.RowSel, 3)
        End If

    End Sub

    Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click

        ' Leaving tab 1 (the edit tab) triggers a refresh of the list.
        If PreviousTab = 1 Then
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crtbListar)
        End If

    End Sub
	Private Sub txDenominacao_Change()
		
		' fLoading stops programmatic text changes during a load from changing the toolbar state.
		If Not fLoading Then
			CRTBAR1.CR_SetBarra("2221120")
		End If
		
	End Sub
	Private Sub txData_GotFocus() Handles txData.GotFocus
		' Selects the whole text on focus; errors from the selection calls are ignored.
		On Error Resume Next
		txData.SelStart = 0
		txData.SelLength = VBLibrary.VB6Methods.Len6(txData.Text)
	End Sub
    Private Sub txInicio_GotFocus() Handles txInicio.GotFocus
        On Error Resume Next
        txInicio.SelStart = 0
        txInicio.SelLength = VBLibrary.VB6Methods.Len6(txInicio.Text)
    End Sub
    Private Sub txFim_GotFocus() Handles txFim.GotFocus
        On Error Resume Next
        txFim.SelStart = 0
        txFim.SelLength = VBLibrary.VB6Methods.Len6(txFim.Text)
    End Sub
    Private Sub txHoras_GotFocus() Handles txHoras.GotFocus
        On Error Resume Next
        txHoras.SelStart = 0
        txHoras.SelLength = VBLibrary.VB6Methods.Len6(txHoras.Text)
    End Sub
End Class
